' Manages the order lines of a table's order, both in the local SQL Server Compact database and in
' the form's listaPietanze list. The data methods build SQL text on the shared connection
' cnTalrenia. On failure they show the error and return False instead of raising. CompattaComanda
' merges duplicate lines, while the Update methods change one line found by order code, dish code
' and prog. The click handlers read the focused list row, whose columns hold prog (0), dish code
' (6), state (8), price (9) and quantity (10), then change the stored line, the list and the
' lblTotaleConto total together.
Imports System.Data.SqlServerCe

Partial Public Class frmComanda
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Merges the lines of one order at one table that share handheld, waiter, course, dish, table,
	''' variant text, state and order code into one line with summed quantity and price. Half
	''' portions ('0,5') and rows marked variante 'Si' are kept out of both the grouping and the
	''' later delete, so they stay as they are. Example: two lines of dish 12 at quantity 1 and
	''' price 5.00 become one line at quantity 2 and price 10.00. Returns True on success, or False
	''' after showing the error.
	''' </summary>
	Private Function CompattaComanda(ByVal cod_comanda As Integer, ByVal cod_tavolo As Integer) As Boolean
		Dim prog, nuovo_prog As Integer
		Dim comunque As Boolean = False
		Dim cmdTalrenia, cmdTalreniaIns As SqlCeCommand
		Dim drComanda As SqlCeDataReader
		Dim sb As String

		nuovo_prog = 0
		prog = 0

		cmdTalrenia = Nothing
		cmdTalreniaIns = Nothing
		drComanda = Nothing
		Try
			sb = "Select c.cod_palmare, c.cod_cameriere, c.cod_portata, c.cod_piatto, "
			' Quantity is stored as text, so it is converted to int before summing. Quantity and
			' price are not grouped on, so each group yields one total of each.
			sb += " c.cod_tavolo, c.variante, sum(convert(int,c.quantita)), sum(c.prezzo), c.stato, c.codice  "
			sb += " from comande c "
			sb += " where c.codice = " & cod_comanda
			sb += " and c.cod_tavolo = " & cod_tavolo & ""
			sb += " and c.quantita <> '0,5'"
			sb += " and variante <> 'Si'"
			sb += " group by "
			sb += " c.cod_palmare, c.cod_cameriere, c.cod_portata, c.cod_piatto, "
			sb += " c.cod_tavolo, c.variante, c.stato, c.codice"

			cmdTalrenia = New SqlCeCommand(sb, cnTalrenia)
			' The reader is the form-level drTalrenia, and it stays open on cnTalrenia while the
			' inserts below run on the same connection.
			drTalrenia = cmdTalrenia.ExecuteReader

			' New lines are numbered upward from this prog, and nuovo_prog keeps the first one so
			' the delete below can tell the old rows from the new.
			prog = GetNewProg(cod_tavolo, cod_comanda)
			nuovo_prog = prog

			While drTalrenia.Read
				' Text values are quoted and numeric ones are not. Commas in the summed price
				' become dots, so a comma decimal separator in the current culture still gives a
				' valid SQL number; for example, 10,5 is written as 10.5. The time is built
				' without padding, so 9:05:03 is written as 9:5:3, and the date follows the
				' current culture's format.
				sb = "INSERT into comande values ('" & drTalrenia.GetValue(0).ToString & "', '" & drTalrenia.GetValue(1).ToString & "', " & drTalrenia.GetValue(2).ToString & ", " & drTalrenia.GetValue(3).ToString & ", " & drTalrenia.GetValue(4).ToString & ", '" & drTalrenia.GetValue(5).ToString & "', '" & drTalrenia.GetValue(6).ToString & "'," & drTalrenia.GetValue(7).ToString.Replace(",", ".") & "," & prog & ",'" & Now.Date & "','" & Now.Hour & ":" & Now.Minute & ":" & Now.Second & "'," & drTalrenia.GetValue(8).ToString & "," & cod_comanda & "," & 0 & ",Null)"
				cmdTalreniaIns = New SqlCeCommand(sb, cnTalrenia)
				cmdTalreniaIns.CommandText = sb
				cmdTalreniaIns.ExecuteNonQuery()
				cmdTalreniaIns.Dispose()
				' Each inserted group gets its own prog, one above the previous group's.
				prog = prog + 1
				comunque = True
			End While
			drTalrenia.Dispose()
			cmdTalrenia.Dispose()

			' comunque is set only when at least one group was re-inserted. When no rows match,
			' nothing is deleted, so an empty order is left untouched.
			If comunque Then
				sb = "delete from comande "
				sb += " where codice = " & cod_comanda & " and cod_tavolo = " & cod_tavolo
                sb += " and quantita <> '0,5'"
                sb += " and variante <> 'Si'"
				' Rows with prog from nuovo_prog upward, which include every row just inserted,
				' are kept. The filters match the select, so half portions and variant rows
				' survive.
				sb += " and prog < " & nuovo_prog

				cmdTalrenia = New SqlCeCommand(sb, cnTalrenia)
				cmdTalrenia.CommandText = sb
				cmdTalrenia.ExecuteNonQuery()
			End If
			drTalrenia.Dispose()
			cmdTalrenia.Dispose()

			Return True

		Catch er As SqlCeException
			ShowErrors(er)
			Return False
		Catch ex As Exception
			MessageBox.Show(ex.Message, "TalreniaData")
			Return False
		Finally
			' The reader is closed on the error paths too, as it holds the shared connection.
			If drTalrenia IsNot Nothing Then drTalrenia.Dispose()
		End Try
	End Function

	''' <summary>
	''' Returns True as soon as any list row has state ATTESA or RAGRUPPA in column 8, and False for
	''' an empty list or no match. If an exception is raised, the function ends without a Return and
	''' yields False, the Boolean default.
	''' </summary>
	Private Function TrovaAttesa() As Boolean
		Dim i As Integer
		Try
			For i = 0 To listaPietanze.Items.Count - 1
				If listaPietanze.Items(i).SubItems(8).Text = ATTESA Or listaPietanze.Items(i).SubItems(8).Text = RAGRUPPA Then
					Return True
				End If
			Next
			Return False
		Catch ex As Exception

		End Try
	End Function

	''' <summary>
	''' Deletes every stored line with this order code, whatever its table. A code with no lines
	''' still returns True.
	''' </summary>
	Private Function DeleteComanda(ByVal cod_comanda As Integer) As Boolean
		Dim sTalrenia As String
		Dim cmdTalrenia As SqlCeCommand = Nothing

		Try
			sTalrenia = "delete from comande "
			sTalrenia += "where codice = " & cod_comanda

			cmdTalrenia = New SqlCeCommand(sTalrenia, cnTalrenia)
			cmdTalrenia.CommandText = sTalrenia
			cmdTalrenia.ExecuteNonQuery()

			drTalrenia.Dispose()
			cmdTalrenia.Dispose()

			Return True

		Catch ec As SqlCeException
			ShowErrors(ec)
			Return False
		Catch ex As Exception
			MessageBox.Show(ex.Message, "TalreniaData")
			Return False
		Finally

		End Try
	End Function

	''' <summary>
	''' Rewrites quantity, price, attesa and ordine of the single line keyed by order code, dish
	''' code and prog. Quantity goes in as a parameter, with Nothing turned into an empty string,
	''' and the price is inlined with a dot decimal separator. A missing row is not an error, and
	''' the call still returns True.
	''' </summary>
	Public Function UpdatePiatto(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, ByVal prog As Integer, ByVal quantita As String, ByVal prezzo As Decimal, ByVal attesa As Integer, ByVal ordine As Integer) As Boolean
		Dim sTalrenia As String
		Dim cmdTalrenia As SqlCeCommand = Nothing

		Try
			sTalrenia = "update comande set quantita = @quantita,"
			sTalrenia += " prezzo = " & prezzo.ToString.Replace(",", ".")
			sTalrenia += ", attesa = " & attesa
			sTalrenia += ", ordine = " & ordine
			sTalrenia += " where codice = " & cod_comanda
			sTalrenia += " and cod_piatto = " & cod_piatto
			sTalrenia += " and prog = " & prog

			cmdTalrenia = New SqlCeCommand(sTalrenia, cnTalrenia)
			cmdTalrenia.CommandText = sTalrenia
			cmdTalrenia.Parameters.Add(New SqlCeParameter("@quantita", If(quantita, String.Empty)))
			cmdTalrenia.ExecuteNonQuery()
			cmdTalrenia.Dispose()

			Return True

		Catch er As SqlCeException
			ShowErrors(er)
			Return False
		Catch ex As Exception
			MessageBox.Show(ex.Message, "TalreniaData")
			Return False
		Finally

		End Try
	End Function

	''' <summary>
	''' Changes only the ordine column of the line keyed by order code, dish code and prog. It
	''' returns False only when the command raises.
	''' </summary>
	Public Function UpdateOrdinePiatto(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, ByVal prog As Integer, ByVal ordine As Integer) As Boolean
		Dim sTalrenia As String
		Dim cmdTalrenia As SqlCeCommand = Nothing

		Try
			sTalrenia = "update comande set ordine = " & ordine
			sTalrenia += " where codice = " & cod_comanda
			sTalrenia += " and cod_piatto = " & cod_piatto
			sTalrenia += " and prog = " & prog

			cmdTalrenia = New SqlCeCommand(sTalrenia, cnTalrenia)
			cmdTalrenia.CommandText = sTalrenia
			cmdTalrenia.ExecuteNonQuery()
			cmdTalrenia.Dispose()

			Return True

		Catch er As SqlCeException
			ShowErrors(er)
			Return False
		Catch ex As Exception
			MessageBox.Show(ex.Message, "TalreniaData")
			Return False
		Finally

		End Try
	End Function

	''' <summary>
	''' Sets the price and variant text of the line keyed by order code, dish code and prog. The
	''' variant goes in as a parameter, with Nothing becoming an empty string, and the price is
	''' inlined with a dot, so 4,50 is written as 4.50.
	''' </summary>
	Public Function UpdatePrezzoPiatto(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, ByVal prog As Integer, ByVal prezzo As Decimal, ByVal variante As String) As Boolean
		Dim sTalrenia As String
		Dim cmdTalrenia As SqlCeCommand = Nothing

		Try
			sTalrenia = "update comande set prezzo = " & prezzo.ToString.Replace(",", ".") & ","
			sTalrenia += " variante = @variante"
			sTalrenia += " where codice = " & cod_comanda
			sTalrenia += " and cod_piatto = " & cod_piatto
			sTalrenia += " and prog = " & prog

			cmdTalrenia = New SqlCeCommand(sTalrenia, cnTalrenia)
			cmdTalrenia.CommandText = sTalrenia
			cmdTalrenia.Parameters.Add(New SqlCeParameter("@variante", If(variante, String.Empty)))
			cmdTalrenia.ExecuteNonQuery()
			cmdTalrenia.Dispose()

			Return True

		Catch er As SqlCeException
			ShowErrors(er)
			Return False
		Catch ex As Exception
			MessageBox.Show(ex.Message, "TalreniaData")
			Return False
		Finally

		End Try
	End Function

	''' <summary>
	''' Each course button stores its Tag as the current course and reloads the dish list for it.
	''' The Tag must hold an integer, since CInt raises otherwise and these handlers have no Try.
	''' </summary>
	Private Sub btnPiattoCucina_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_1.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_1.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_2.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_2.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	''' <summary>
	''' Opens the variant panel for the focused row unless its state is ATTESA. With no focused row,
	''' FocusedItem is Nothing, so the access raises and the catch asks the user to pick a dish.
	''' </summary>
	Private Sub btnVariante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVariante.Click
		Dim codice_piatto, prog As Integer
		Try
			If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(8).Text = ATTESA Then Exit Sub
			prog = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(0).Text)
			codice_piatto = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(6).Text)
			' activeItem keeps the row index so that code run from the panel can find the row
			' again.
			activeItem = listaPietanze.FocusedItem.Index
			CreateMyListVarianti(codice_piatto, prog)
			If ListaVariantiDisp.Items.Count <= 0 Then
			End If

			pnlVarianti.Show()
			pnlVarianti.BringToFront()
			AbilitaVariante()

		Catch ex As Exception
			MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
		End Try
	End Sub

	''' <summary>
	''' Rows in ATTESA state are only removed from the list. Any other row is first deleted from the
	''' database through DeletePiatto and then removed from the list.
	''' </summary>
	Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
		Dim cod_piatto As Integer
		Dim prog As Integer
		Dim prezzo As String
		Dim tempItem As ListViewItem

		Try
			If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(8).Text = ATTESA Then
				listaPietanze.Items.Remove(listaPietanze.Items(listaPietanze.FocusedItem.Index))
			Else
				prog = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(0).Text)
				cod_piatto = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(6).Text)
				prezzo = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text
				DeletePiatto(CODICE_COMANDA, cod_piatto, prog)
				' Price and prog are read into locals and the row into tempItem before Remove, so
				' nothing has to be read from the list after the row is gone.
				tempItem = listaPietanze.Items(listaPietanze.FocusedItem.Index)
				listaPietanze.Items.Remove(tempItem)
				listaPietanze.Focus()

				' The removed row's price from column 9 comes off the total, formatted with two
				' decimals; for example, 25,00 − 7,50 = 17,50.
				lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - CDbl(prezzo)), "0.00"))
			End If

		Catch ex As Exception
			MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
		End Try
	End Sub

	''' <summary>
	''' Turns the focused order line into a half portion. InsertPiatto runs first with the dish
	''' focused in ListaPiatti, the current course and quantity "1/2". It therefore runs even when
	''' the focused line is already a half portion and the select below exits.
	''' </summary>
	Private Sub btnDimezza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dimezza.Click
		Dim sPrezzo As Decimal
		Dim prog As Integer
		Dim cod_piatto As Integer
		Dim coefficiente As String
		Try

			InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, CInt(ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text), "1/2", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)

			coefficiente = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
			prog = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(0).Text)
			sPrezzo = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text)
			' A line already at "1/2" leaves the total and the list unchanged. For any other
			' quantity, the line price is split into a unit price and the full line price is taken
			' off the total.
			Select Case coefficiente
				Case "1/2"
					Exit Sub
				Case "1"
					sPrezzo = sPrezzo / 1
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 1)), "0.00"))
				Case "2"
					sPrezzo = sPrezzo / 2
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 2)), "0.00"))
				Case "3"
					sPrezzo = sPrezzo / 3
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 3)), "0.00"))
				Case "4"
					sPrezzo = sPrezzo / 4
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 4)), "0.00"))
				Case "5"
					sPrezzo = sPrezzo / 5
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 5)), "0.00"))
				Case "6"
					sPrezzo = sPrezzo / 6
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 6)), "0.00"))
				Case "7"
					sPrezzo = sPrezzo / 7
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * 7)), "0.00"))
				Case Else
					' Any other quantity, such as 8 or the "0,5" of the line InsertPiatto has just
					' added, is split in the same way.
					sPrezzo = sPrezzo / CDec(coefficiente)
					lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) - (sPrezzo * CDec(coefficiente))), "0.00"))
			End Select

			' The half price is the unit price less COSTO_PERC_MEZZA_PORZIONE percent. Example:
			' price 12,00 at quantity 2 gives a unit price of 6,00. With a 20 percent setting, the
			' total loses 12,00 and gains 6,00 − 1,20 = 4,80, and the row then shows 1/2 and 4,80.
			lblTotaleConto.Text = (Format((CType(lblTotaleConto.Text, Double) + (sPrezzo - ((sPrezzo * COSTO_PERC_MEZZA_PORZIONE) / 100))), "0.00"))
			sPrezzo = (sPrezzo - ((sPrezzo * COSTO_PERC_MEZZA_PORZIONE) / 100))
			' The column 6 text is converted implicitly to Integer. A non-numeric value raises and
			' ends in the catch.
			cod_piatto = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(6).Text
			listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2"
			listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = sPrezzo
			' The stored line becomes the same half portion.
			UpdatePiatto(CODICE_COMANDA, cod_piatto, prog, "0,5", sPrezzo, 0, 0)
		Catch ex As Exception
			' Any failure, such as no focused row in either list or an unparsable price, ends here
			' with the same prompt.
			MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
		End Try
	End Sub

	Private Sub btnPiattoCucina_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_3.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_3.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_4.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_4.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_5.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_5.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_6.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_6.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_7.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_7.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_8.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_8.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_9.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_9.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_10.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_10.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnPiattoCucina_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_11.Click
		CODICE_PORTATA = CInt(btnPiattoCucina_11.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	''' <summary>
	''' Menu bar buttons work like the kitchen course buttons. CODICE_PORTATA stays set afterwards
	''' and is the course that btnDimezza passes to InsertPiatto.
	''' </summary>
	Private Sub btnMenuBar_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_1.Click
		CODICE_PORTATA = CInt(btnMenuBar_1.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_2.Click
		CODICE_PORTATA = CInt(btnMenuBar_2.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_3.Click
		CODICE_PORTATA = CInt(btnMenuBar_3.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_4.Click
		CODICE_PORTATA = CInt(btnMenuBar_4.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_5.Click
		CODICE_PORTATA = CInt(btnMenuBar_5.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_6.Click
		CODICE_PORTATA = CInt(btnMenuBar_6.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_7.Click
		CODICE_PORTATA = CInt(btnMenuBar_7.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_8.Click
		CODICE_PORTATA = CInt(btnMenuBar_8.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar_9.Click
		CODICE_PORTATA = CInt(btnMenuBar_9.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar10.Click
		CODICE_PORTATA = CInt(btnMenuBar10.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub

	Private Sub btnMenuBar11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar11.Click
		CODICE_PORTATA = CInt(btnMenuBar11.Tag)
		LoadPiatti(CODICE_PORTATA)
	End Sub
End Class
