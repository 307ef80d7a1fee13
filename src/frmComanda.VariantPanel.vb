' Handlers for the order form's variant panel, which edit the variants of the focused dish and let
' a new variant be added. The Poco and Molto buttons record a quantity on the focused variant and,
' when it was previously "Senza" or "Con", move both the dish's price column and the bill total
' label by the same amount. The new-variant flow brings pnlNewVariante to the front and turns the
' variant buttons off. Confirming stores the name through AddNewVariante and appends a row to
' ListaVariantiDisp, while Annulla leaves the panel; every exit from that flow turns the buttons
' back on.
Option Strict On
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the focused variant as "Poco". Any exception on the way, such as having no focused
    ''' variant or a cell that does not convert to a number, is shown only as the "select a variant"
    ''' message.
    ''' </summary>
    Private Sub btnVariantePoco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVariantePoco.Click
        Try
            Dim tmpPrice, pz As Decimal
            Dim tipoVariante As String

            Dim fattore As Double

            ' The previous state must be read before the overwrite below, because it alone decides
            ' whether the price moves.
            tipoVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text
            ' The price comes from the row at activeItem, while the portion factor further down is
            ' read from the focused row of listaPietanze.
            tmpPrice = CDec(listaPietanze.Items(activeItem).SubItems(9).Text)

            ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text = "Poco"

            ' Column 2 of the variant row is its per-unit amount. Rows added through
            ' btnNewVariante_Click carry "0" here, so they never change a price.
            pz = CDec(ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(2).Text)

            ' Column 10 holds the portion size; "1/2" cannot pass CDbl, so it is mapped by hand.
            ' Example: pz 2 on a "1/2" portion gives pz * fattore = 1, so the price moves by
            ' VARIANTE_NEGATIVA once.
            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2" Then
                fattore = 0.5
            Else
                fattore = CDbl(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text)
            End If

            ' Leaving "Senza" adds the amount and leaving "Con" subtracts it, each time on both
            ' the dish price and the bill total, so the two stay in step. Any other previous
            ' state, such as blank or "Molto", leaves the price unchanged but still reformats it.
            If tipoVariante = "Senza" Then ' se prima era senza

                tmpPrice = CDec(tmpPrice + VARIANTE_NEGATIVA * (pz * fattore)) 'le aggiunge al prezzo piatto
                Me.lblTotaleConto.Text = Format(CDbl(Me.lblTotaleConto.Text) + VARIANTE_NEGATIVA * (pz * fattore), "0.00")

            ElseIf tipoVariante = "Con" Then ' se prima era con

                tmpPrice = CDec(tmpPrice - VARIANTE_NEGATIVA * (pz * fattore)) ' le toglie al prezzo piatto
                Me.lblTotaleConto.Text = Format(CDbl(Me.lblTotaleConto.Text) - VARIANTE_NEGATIVA * (pz * fattore), "0.00")

            End If
            Me.listaPietanze.Items(activeItem).SubItems(9).Text = Format(tmpPrice, "0.00")

        Catch ex As Exception
            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Identical to btnVariantePoco_Click except that the variant is marked "Molto"; a change to
    ''' the pricing rule has to be made in both handlers.
    ''' </summary>
    Private Sub btnVarianteMolto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarianteMolto.Click

        Try
            Dim tmpPrice, pz As Decimal
            Dim tipoVariante As String

            Dim fattore As Double

            tipoVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text
            tmpPrice = CDec(listaPietanze.Items(activeItem).SubItems(9).Text)

            ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text = "Molto"

            pz = CDec(ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(2).Text)

            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2" Then
                fattore = 0.5
            Else
                fattore = CDbl(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text)
            End If


            If tipoVariante = "Senza" Then ' se prima era senza

                tmpPrice = CDec(tmpPrice + VARIANTE_NEGATIVA * (pz * fattore)) 'le aggiunge al prezzo piatto
                Me.lblTotaleConto.Text = Format(CDbl(Me.lblTotaleConto.Text) + VARIANTE_NEGATIVA * (pz * fattore), "0.00")

            ElseIf tipoVariante = "Con" Then ' se prima era con

                tmpPrice = CDec(tmpPrice - VARIANTE_NEGATIVA * (pz * fattore)) ' le toglie al prezzo piatto
                Me.lblTotaleConto.Text = Format(CDbl(Me.lblTotaleConto.Text) - VARIANTE_NEGATIVA * (pz * fattore), "0.00")

            End If
            Me.listaPietanze.Items(activeItem).SubItems(9).Text = Format(tmpPrice, "0.00")

        Catch ex As Exception
            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnVarianteNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarianteNuova.Click


        ' Every variant button stays off while the entry panel is in front, so the variant list
        ' cannot change during entry. Each of the three exits of btnNewVariante_Click, and
        ' btnAnnullaNewVariante_Click, turns them back on.
        btnVarianteClear.Enabled = False
        btnVariantePoco.Enabled = False
        btnVarianteMeno.Enabled = False
        btnVarianteNuova.Enabled = False
        btnVarianteOK.Enabled = False
        btnVariantePiu.Enabled = False
        btnVarianteMolto.Enabled = False

        pnlNewVariante.BringToFront()

        txtNewVariante.Text = ""
        txtNewVariante.Focus()
    End Sub

    Private Sub lblNewVariante_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNewVariante.ParentChanged

    End Sub

    Private Sub btnNewVariante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewVariante.Click

        Dim IDNewVar As Integer
        Dim Portata As Integer
        Dim CodiceVariante As Integer
        Dim tmpItem As New ListViewItem

        ' On blank input the panel is left, as Annulla leaves it, and the buttons come back on.
        If txtNewVariante.Text.Trim = "" Then

            MessageBox.Show("Inserire una Variante", "RistoPalm")
            pnlNewVariante.SendToBack()

            btnVarianteClear.Enabled = True
            btnVariantePoco.Enabled = True
            btnVarianteMeno.Enabled = True
            btnVarianteNuova.Enabled = True
            btnVarianteOK.Enabled = True
            btnVariantePiu.Enabled = True
            btnVarianteMolto.Enabled = True

            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor


        ' Column 5 of the focused dish is its course: AddNewVariante gives the new variant to
        ' every dish of that course.
        Portata = CInt(Me.listaPietanze.Items(Me.listaPietanze.FocusedItem.Index).SubItems(5).Text)


        ' A negative return is taken as failure; any other value is used as the code of the new
        ' variant.
        CodiceVariante = AddNewVariante(Portata, txtNewVariante.Text)

        If CodiceVariante < 0 Then
            'Se c'e' stato un errore datamanager mi restituisce un valore negativo
            MessageBox.Show("Errore di inserimento. Contattare il supporto!", "RistoPalm")

            btnVarianteClear.Enabled = True
            btnVariantePoco.Enabled = True
            btnVarianteMeno.Enabled = True
            btnVarianteNuova.Enabled = True
            btnVarianteOK.Enabled = True
            btnVariantePiu.Enabled = True
            btnVarianteMolto.Enabled = True

            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        'E' andato tutto bene, aggiungo loggettovariante alla lista
        tmpItem.Text = IDNewVar.ToString()
        tmpItem.SubItems.Add(CStr(CodiceVariante))
        tmpItem.SubItems.Add("0")
        tmpItem.SubItems.Add(txtNewVariante.Text)
        ' With a blank state, a later Poco or Molto on this row sets the label but leaves the
        ' price as it is.
        tmpItem.SubItems.Add("")

        ' Inserting at Count appends the row at the end of the list.
        ListaVariantiDisp.Items.Insert(ListaVariantiDisp.Items.Count, tmpItem)

        pnlNewVariante.SendToBack()

        btnVarianteClear.Enabled = True
        btnVariantePoco.Enabled = True
        btnVarianteMeno.Enabled = True
        btnVarianteNuova.Enabled = True
        btnVarianteOK.Enabled = True
        btnVariantePiu.Enabled = True
        btnVarianteMolto.Enabled = True

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnAnnullaNewVariante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnullaNewVariante.Click

        pnlNewVariante.SendToBack()

        btnVarianteClear.Enabled = True
        btnVariantePoco.Enabled = True
        btnVarianteMeno.Enabled = True
        btnVarianteNuova.Enabled = True
        btnVarianteOK.Enabled = True
        btnVariantePiu.Enabled = True
        btnVarianteMolto.Enabled = True

    End Sub

    Private Sub pnlNewVariante_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlNewVariante.GotFocus

    End Sub

    Private Sub txtNewVariante_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewVariante.GotFocus
        ' InputPanel1 is turned on only while the name box has focus and is turned off again when
        ' focus leaves.
        InputPanel1.Enabled = True

    End Sub

    Private Sub txtNewVariante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewVariante.LostFocus
        InputPanel1.Enabled = False

    End Sub

End Class
