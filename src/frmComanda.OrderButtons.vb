' Handles the order form's buttons, all working on the focused row of listaPietanze, whose columns
' are read by fixed position (6 category code, 8 marker kind, 9 row total, 10 quantity text, 12
' the price read into currPrezzoOri). The x2 to x5 buttons first pass the dish focused in
' ListaPiatti to InsertPiatto, then reprice the focused order row and keep lblTotaleConto as the
' running bill. Other buttons move rows, insert ATTESA or RAGRUPPA marker rows, compact the order,
' or send or discard it. Sending runs InsertAttese and SaveComandaToFile in that order before the
' table is marked occupied. Send and close always set TIMER_ENABLED, but close hides the form only
' if there are no rows or the user confirms the discard.
Imports System.Data.SqlServerCe
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Sets the focused order row to quantity 2: the old row total is taken out of the bill, a unit
    ''' price is derived from it, and twice that is added back. Example: quantity "3", total 12.00,
    ''' bill 20.00 gives unit 4, bill 20 - 12 = 8, then 8 + 8 = 16, with the row total set to 8 and
    ''' its quantity to "2".
    ''' </summary>
    Private Sub btn_2X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2X.Click
        Try
            ' InsertPiatto runs before listaPietanze is read, so an exception later in the Try
            ' leaves that insertion in place and shows only the message. Such an exception comes
            ' from no focused row, or from blank columns 9 or 12 as on marker rows.
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "2", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)
            Dim xQuantita As String = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Dim currTotale As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text)
            Dim currPrezzoOri As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text)
            ' A quantity text matching no case leaves nothing subtracted, and currTotale stays the
            ' whole row total when it is multiplied below.
            Select Case xQuantita
                ' A half portion's total is not divided; its unit price is the value taken from
                ' column 12.
                Case "1/2"
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                    currTotale = currPrezzoOri
                Case "1"
                    currTotale = currTotale / 1
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                ' The row already holds 2, so the bill and row stay as they are, though
                ' InsertPiatto has already run.
                Case "2"
                    Exit Sub
                Case "3"
                    currTotale = currTotale / 3
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 3)), "0.00")
                Case "4"
                    currTotale = currTotale / 4
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 4)), "0.00")
                Case "5"
                    currTotale = currTotale / 5
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 5)), "0.00")
                Case "6"
                    currTotale = currTotale / 6
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 6)), "0.00")
                Case "7"
                    currTotale = currTotale / 7
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 7)), "0.00")
            End Select
            ' The bill label is parsed back as Double on every press, so it must always hold a
            ' number. Format keeps it at two decimals.
            lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) + (CDec(currTotale * 2)), "0.00")
            ' Decimal division is not always exact. For example, a total of 10.00 at quantity "3"
            ' gives a unit of 3.3333…, so the row total becomes 6.6666… while the bill shows 6.67.
            currTotale = currTotale * 2

            ' The quantity stays as text because the next press matches it against the cases
            ' above.
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "2"
            ' The Decimal is converted implicitly to text, so the column gets its default string
            ' form, not the label's two-decimal format.
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = currTotale
        Catch ex As Exception
            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same repricing with factor 3. Quantities 5, 6 and 7 share one branch that divides by CInt of
    ''' the quantity text.
    ''' </summary>
    Private Sub btn_3X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3X.Click
        Try
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "3", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)
            Dim xQuantita As String = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Dim currTotale As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text)
            Dim currPrezzoOri As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text)
            Select Case xQuantita
                Case "1/2"
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                    currTotale = currPrezzoOri
                Case "1"
                    currTotale = currTotale / 1
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                Case "2"
                    currTotale = currTotale / 2
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 2)), "0.00")
                Case "3"
                    ' The row already holds 3, so nothing past InsertPiatto changes.
                    Exit Sub
                Case "4"
                    currTotale = currTotale / 4
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 4)), "0.00")
                Case "5", "6", "7"
                    currTotale = currTotale / CInt(xQuantita)
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * CInt(xQuantita))), "0.00")
            End Select
            lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) + (CDec(currTotale * 3)), "0.00")
            currTotale = currTotale * 3

            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "3"
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = currTotale
        Catch ex As Exception
            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Same repricing with factor 4. Case "4" exits and 5 to 7 share the CInt branch.
    ''' </summary>
    Private Sub btn_4X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4X.Click
        Try
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "4", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)
            Dim xQuantita As String = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Dim currTotale As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text)
            Dim currPrezzoOri As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text)
            Select Case xQuantita
                Case "1/2"
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                    currTotale = currPrezzoOri
                Case "1"
                    currTotale = currTotale / 1
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                Case "2"
                    currTotale = currTotale / 2
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 2)), "0.00")
                Case "3"
                    currTotale = currTotale / 3
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 3)), "0.00")
                Case "4"
                    ' The row already holds 4, so nothing past InsertPiatto changes.
                    Exit Sub
                Case "5", "6", "7"
                    currTotale = currTotale / CInt(xQuantita)
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * CInt(xQuantita))), "0.00")
            End Select
            lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) + (CDec(currTotale * 4)), "0.00")
            currTotale = currTotale * 4

            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "4"
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = currTotale
        Catch ex As Exception
            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the focused dish with quantity "5" and reprices the focused order row as "5", as the
    ''' x2 button does.
    ''' </summary>
    Private Sub btn_5X_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5X.Click
        Try
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "5", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)
            Dim xQuantita As String = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Dim currTotale As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text)
            Dim currPrezzoOri As Decimal = CDec(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text)
            Select Case xQuantita
                Case "1/2"
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                    currTotale = currPrezzoOri
                Case "1"
                    currTotale = currTotale / 1
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 1)), "0.00")
                Case "2"
                    currTotale = currTotale / 2
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 2)), "0.00")
                Case "3"
                    currTotale = currTotale / 3
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 3)), "0.00")
                Case "4"
                    currTotale = currTotale / 4
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 4)), "0.00")
                ' Unlike the other buttons, quantity "5" does not exit. Its total is subtracted,
                ' the same amount is added back below, and the row is rewritten.
                Case "5"
                    currTotale = currTotale / 5
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 5)), "0.00")
                Case "6"
                    currTotale = currTotale / 6
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 6)), "0.00")
                Case "7"
                    currTotale = currTotale / 7
                    lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) - (CDec(currTotale * 7)), "0.00")
            End Select
            lblTotaleConto.Text = Format(CType(lblTotaleConto.Text, Double) + (CDec(currTotale * 5)), "0.00")
            currTotale = currTotale * 5

            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "5"
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = currTotale
        Catch ex As Exception
            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the order list from CODICE_TAVOLO after CompattaComanda and resets btnAttesa to its
    ''' marker mode.
    ''' </summary>
    Private Sub btnCompatta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompatta.Click
        CompattaComanda(CODICE_COMANDA, CODICE_TAVOLO)

        CreateMyListaPietanze(CODICE_TAVOLO)
        ' btnAttesa_Click branches on this text, so resetting it makes the next press insert a
        ' wait marker.
        btnAttesa.Text = "Attesa"
        btnAttesa.Font = New Font(System.Drawing.FontFamily.GenericSansSerif, 9, FontStyle.Regular)
        btnRaggruppa.Enabled = True
        btnSU.Enabled = True
        btnGiu.Enabled = True
    End Sub

    ''' <summary>
    ''' The button has two modes, chosen by its text: "Invia" sends the order, and any other text
    ''' switches back from the dish panel to the order panel.
    ''' </summary>
    Private Sub btnInvia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvia.Click
        If btnInvia.Text = "Invia" Then    'formComanda --> piatti
            ' An empty list skips all saving and table changes; the form is still hidden and the
            ' timer flag set.
            If listaPietanze.Items.Count > 0 Then
                ' Each step must succeed in order. A False from InsertAttese or SaveComandaToFile
                ' exits with the list kept and the form still visible.
                If InsertAttese() Then
                    mTavoli.SetNumeroCoperti(CODICE_TAVOLO, CType(txtNumCoperti.Value, Int32))
                    If mTavoli.SaveComandaToFile(CODICE_COMANDA) Then
                        ' The table is marked occupied, and its counters and colour change only
                        ' after the order file was saved.
                        mTavoli.SetStatoTavolo(CODICE_TAVOLO, ModVar.OCCUPATO)
                        SetMaxCodComanda(CODICE_COMANDA)
                        listaPietanze.Items.Clear()
                        ' arrayTavoli is indexed by the table code converted to Int32.
                        Dim myButton As Button = arrayTavoli.GetValue(CType(CODICE_TAVOLO, Int32))
                        myButton.BackColor = System.Drawing.Color.Red
                        ' The free and occupied counters move together, one table at a time, on
                        ' each successful send.
                        TAVOLI_LIBERI = TAVOLI_LIBERI - 1
                        TAVOLI_OCCUPATI = TAVOLI_OCCUPATI + 1
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If
            ' Reached after a successful send or with an empty list.
            lblTotaleConto.Text = "0,00"

            Me.Visible = False
            TIMER_ENABLED = True
        Else 'formComanda --> comanda
            btnInvia.Text = "Invia"
            ' The text is restored before AbilitaInvia, and the panels are swapped so the order
            ' panel is in front.
            AbilitaInvia()

            pnlPiatti.SendToBack()
            pnlComanda.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Moves the focused row one place up by removing it and reinserting it one index lower. The
    ''' first row cannot move.
    ''' </summary>
    Private Sub btnSU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSU.Click
        Try
            ' The index is saved first because FocusedItem no longer points to this row once it is
            ' removed.
            Dim curr_index As Integer = listaPietanze.FocusedItem.Index
            If curr_index = 0 Then Exit Sub
            Dim curr_piatto As ListViewItem = listaPietanze.Items(listaPietanze.FocusedItem.Index)
            listaPietanze.Items.Remove(listaPietanze.Items(listaPietanze.FocusedItem.Index))
            listaPietanze.Items.Insert(curr_index - 1, curr_piatto)
            ' Selecting and focusing the moved row lets repeated presses keep moving the same row.
            listaPietanze.Items(curr_index - 1).Selected = True
            listaPietanze.Items(curr_index - 1).Focused = True
        Catch ex As Exception
            MsgBox("Operazione non consentita!", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the focused row one place down; the last row cannot move.
    ''' </summary>
    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        Try
            Dim curr_index As Integer = listaPietanze.FocusedItem.Index
            If curr_index = listaPietanze.Items.Count - 1 Then Exit Sub
            Dim curr_piatto As ListViewItem = listaPietanze.Items(listaPietanze.FocusedItem.Index)
            listaPietanze.Items.Remove(listaPietanze.Items(listaPietanze.FocusedItem.Index))
            ' After removal the list has one fewer row, and curr_index + 1 is still a valid
            ' position because the last row was excluded. Example: 4 rows with focus at 1 gives 3
            ' rows, and insertion at 2 puts the row at index 2.
            listaPietanze.Items.Insert(curr_index + 1, curr_piatto)
            listaPietanze.Items(curr_index + 1).Selected = True
            listaPietanze.Items(curr_index + 1).Focused = True
        Catch ex As Exception
            MsgBox("Operazione non consentita!", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' In "Attesa" mode it inserts a wait marker above the focused row. In any other mode it adds
    ''' the focused dish with quantity "1".
    ''' </summary>
    Private Sub btnAttesa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttesa.Click
        Try
            If btnAttesa.Text = "Attesa" Then
                Dim elemento As New ListViewItem
                Dim xCodiceCategoria As Integer
                ' A marker is refused on the first row, on a marker row, or right below one, so no
                ' marker is first and no two ATTESA markers are adjacent.
                If listaPietanze.FocusedItem.Index = 0 Then Exit Sub
                If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(8).Text = ATTESA Then Exit Sub
                If listaPietanze.Items(listaPietanze.FocusedItem.Index - 1).SubItems(8).Text = ATTESA Then Exit Sub

                ' The marker copies the focused row's category code from column 6.
                xCodiceCategoria = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(6).Text)
                ' Text plus twelve subitems fill columns 0 to 12, the same positions the quantity
                ' buttons read. Columns 9, 10 and 12 stay blank.
                elemento.Text = 0
                elemento.SubItems.Add(CODICE_TAVOLO)
                elemento.SubItems.Add(CODICE_PALMARE)
                elemento.SubItems.Add(CODICE_COMANDA.ToString)
                elemento.SubItems.Add(CAMERIERE)
                elemento.SubItems.Add(0)
                elemento.SubItems.Add(xCodiceCategoria)
                elemento.SubItems.Add(0)
                elemento.SubItems.Add(ATTESA)
                elemento.SubItems.Add("")
                elemento.SubItems.Add("")
                elemento.SubItems.Add("")
                elemento.SubItems.Add("")
                elemento.ForeColor = System.Drawing.Color.Red
                ' Inserting at the focused index places the marker above the focused row and
                ' pushes that row down one place.
                listaPietanze.Items.Insert(listaPietanze.FocusedItem.Index, elemento)
            Else
                InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "1", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)
            End If
        Catch ex As Exception
            ' The message depends on which mode raised the exception.
            If btnAttesa.Text = "Attesa" Then
                MsgBox("Operazione non consentita!", MsgBoxStyle.Information)
            Else
                MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes the order form, asking first if rows exist.
    ''' </summary>
    Private Sub btnChiusura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiusura.Click
        If listaPietanze.Items.Count > 0 Then
            ' Yes deletes the stored order and empties the list before hiding. No keeps the form
            ' visible with its rows.
            If MsgBox("Ci sono delle ordinazioni. Cancellarle?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DeleteComanda(CODICE_COMANDA)
                listaPietanze.Items.Clear()
                lblTotaleConto.Text = "0,00"

                Me.Visible = False
            End If
        Else
            Me.Visible = False
        End If
        ' Set on every path, including when the user answers No.
        TIMER_ENABLED = True
    End Sub

    ''' <summary>
    ''' Inserts a RAGRUPPA marker above the focused row. The checks and column layout match the wait
    ''' marker in btnAttesa_Click, but there is no second mode.
    ''' </summary>
    Private Sub btnRaggruppa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaggruppa.Click
        Try
            Dim elemento As New ListViewItem
            Dim xCodiceCategoria As Integer
            ' The same three refusals apply, checked against RAGRUPPA, so no marker is first and
            ' no two group markers are adjacent.
            If listaPietanze.FocusedItem.Index = 0 Then Exit Sub
            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(8).Text = RAGRUPPA Then Exit Sub
            If listaPietanze.Items(listaPietanze.FocusedItem.Index - 1).SubItems(8).Text = RAGRUPPA Then Exit Sub

            xCodiceCategoria = CInt(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(6).Text)
            elemento.Text = 0
            elemento.SubItems.Add(CODICE_TAVOLO)
            elemento.SubItems.Add(CODICE_PALMARE)
            elemento.SubItems.Add(CODICE_COMANDA.ToString)
            elemento.SubItems.Add(CAMERIERE)
            elemento.SubItems.Add(0)
            elemento.SubItems.Add(xCodiceCategoria)
            elemento.SubItems.Add(0)
            elemento.SubItems.Add(RAGRUPPA)
            elemento.SubItems.Add("")
            elemento.SubItems.Add("")
            elemento.SubItems.Add("")
            elemento.SubItems.Add("")
            elemento.ForeColor = System.Drawing.Color.Red
            listaPietanze.Items.Insert(listaPietanze.FocusedItem.Index, elemento)
        Catch ex As Exception
            MsgBox("Operazione non consentita!", MsgBoxStyle.Information)
        End Try
    End Sub
End Class
