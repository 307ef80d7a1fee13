' Handles the order form's course, variant and quantity buttons, keeping the dish list, the
' variant list and the bill total label in step. A course button stores its Tag in CODICE_PORTATA
' and reloads the dishes, and the quantity buttons later insert a dish under that course. Variant
' buttons change only the state shown in column 4 of ListaVariantiDisp, the active dish's price in
' column 9 and the total in lblTotaleConto. The variants reach the database only when
' btnVarianteOK deletes the dish's stored variants and writes them again. AbilitaLista and
' AbilitaInvia switch the toolbar between adding dishes and working on the order, and btnCucina
' enters adding mode.
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

#Region " Variabili form "

#End Region

#Region " Funzioni e procedure form "
    ''' <summary>
    ''' Each kitchen course button follows one pattern: its Tag becomes CODICE_PORTATA, and
    ''' LoadPiatti reloads the dish list for it. The InsertPiatto calls in the quantity handlers
    ''' reuse that same CODICE_PORTATA.
    ''' </summary>
    Private Sub btnPiattoCucina_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_12.Click
        CODICE_PORTATA = btnPiattoCucina_12.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_13.Click
        CODICE_PORTATA = btnPiattoCucina_13.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_14.Click
        CODICE_PORTATA = btnPiattoCucina_14.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_15.Click
        CODICE_PORTATA = btnPiattoCucina_15.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_16.Click
        CODICE_PORTATA = btnPiattoCucina_16.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    ''' <summary>
    ''' Bar buttons write the same CODICE_PORTATA and call the same LoadPiatti as the kitchen
    ''' buttons, so choosing a bar course replaces whichever kitchen course was current.
    ''' </summary>
    Private Sub btnMenuBar12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar12.Click
        CODICE_PORTATA = btnMenuBar12.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnMenuBar13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar13.Click
        CODICE_PORTATA = btnMenuBar13.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnMenuBar14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar14.Click
        CODICE_PORTATA = btnMenuBar14.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnMenuBar15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar15.Click
        CODICE_PORTATA = btnMenuBar15.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnMenuBar16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuBar16.Click
        CODICE_PORTATA = btnMenuBar16.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub


    ''' <summary>
    ''' Moves the focused variant to "Senza" and takes its cost off both the active dish's price and
    ''' the bill total, scaled by the dish's quantity.
    ''' </summary>
    Private Sub btnVarianteMeno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarianteMeno.Click

        Try
            Dim PrezzoPiatto, PrezzoVariante As Decimal
            Dim VecchiaVariante As String
            Dim Moltiplicatore As Double

            ' The old state is read before it is overwritten, because the size of the price change
            ' depends on which state the variant is leaving.
            VecchiaVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text
            ' The dish price comes from the activeItem row, while the quantity further down is
            ' read from the focused row of listaPietanze.
            PrezzoPiatto = listaPietanze.Items(activeItem).SubItems(9).Text
            ' The new state is written before the variant price and the quantity are converted. If
            ' one of those conversions throws, the catch runs with "Senza" already in the cell and
            ' the price unchanged.
            ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text = "Senza"
            PrezzoVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(2).Text

            ' CDbl can't parse "1/2", so a half portion maps to 0.5. Any other text such as "3"
            ' becomes 3.0, and non-numeric text throws into the catch.
            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2" Then
                Moltiplicatore = 0.5
            Else
                Moltiplicatore = CDbl(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text)
            End If

            ' Relative to a blank state, "Con" adds PrezzoVariante × Moltiplicatore and "Senza"
            ' subtracts (VARIANTE_NEGATIVA − 1) times that amount, so leaving "Con" removes both
            ' offsets at once. For a variant at 1.00 on a "2" row, leaving "Con" takes
            ' VARIANTE_NEGATIVA × 2.00 off. An old state of "Senza" matches neither branch, so
            ' only the cell text changes.
            If VecchiaVariante = "Con" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto - (VARIANTE_NEGATIVA * (PrezzoVariante * Moltiplicatore))
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (VARIANTE_NEGATIVA * (PrezzoVariante * Moltiplicatore)), "0.00")

            ElseIf VecchiaVariante = "" Or VecchiaVariante = "Poco" Or VecchiaVariante = "Molto" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto - ((VARIANTE_NEGATIVA - 1) * (PrezzoVariante * Moltiplicatore))
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - ((VARIANTE_NEGATIVA - 1) * (PrezzoVariante * Moltiplicatore)), "0.00")

            End If

            ' The row price and the total are both stored back as "0.00" text, so repeated toggles
            ' build on the rounded values rather than on exact sums.
            listaPietanze.Items(activeItem).SubItems(9).Text = Format((PrezzoPiatto), "0.00")

        Catch ex As Exception

            ' Any exception ends here with the same message, whether a variant or a dish lacks
            ' focus or a cell fails to convert.
            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of btnVarianteMeno_Click: moves the focused variant to "Con" and adds its cost,
    ''' scaled by the quantity, to the dish price and to the total.
    ''' </summary>
    Private Sub btnVariantePiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVariantePiu.Click
        Try

            Dim PrezzoPiatto, PrezzoVariante As Decimal
            Dim VecchiaVariante As String
            Dim Moltiplicatore As Double

            VecchiaVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text
            PrezzoPiatto = listaPietanze.Items(activeItem).SubItems(9).Text
            ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text = "Con"
            PrezzoVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(2).Text

            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2" Then
                Moltiplicatore = 0.5
            Else
                Moltiplicatore = CDbl(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text)
            End If

            ' From "Senza" the full VARIANTE_NEGATIVA × PrezzoVariante × Moltiplicatore is added,
            ' which removes the Senza offset and applies the Con one. From blank, "Poco" or
            ' "Molto" only PrezzoVariante × Moltiplicatore is added, so a variant at 1.50 on a
            ' "1/2" row adds 0.75. Pressing the button again on "Con" changes nothing but the
            ' cell.
            If VecchiaVariante = "Senza" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto + (VARIANTE_NEGATIVA * (PrezzoVariante * Moltiplicatore))
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + (VARIANTE_NEGATIVA * (PrezzoVariante * Moltiplicatore)), "0.00")

            ElseIf VecchiaVariante = "" Or VecchiaVariante = "Poco" Or VecchiaVariante = "Molto" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto + (PrezzoVariante * Moltiplicatore)
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + (PrezzoVariante * Moltiplicatore), "0.00")
            End If

            listaPietanze.Items(activeItem).SubItems(9).Text = Format((PrezzoPiatto), "0.00")

        Catch ex As Exception

            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Clears the focused variant. Only an old state of "Con" or "Senza" changes the price; any other
    ''' old state only blanks the cell.
    ''' </summary>
    Private Sub btnVarianteClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarianteClear.Click
        Try
            Dim PrezzoPiatto, PrezzoVariante As Decimal
            Dim VecchiaVariante As String
            Dim Moltiplicatore As Double

            VecchiaVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text
            ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(4).Text = ""
            PrezzoPiatto = listaPietanze.Items(activeItem).SubItems(9).Text
            PrezzoVariante = ListaVariantiDisp.Items(ListaVariantiDisp.FocusedItem.Index).SubItems(2).Text

            If listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "1/2" Then
                Moltiplicatore = 0.5
            Else
                Moltiplicatore = CDbl(listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text)
            End If

            ' From "Con" this removes the PrezzoVariante × Moltiplicatore that btnVariantePiu
            ' added. From "Senza" it gives back the (VARIANTE_NEGATIVA − 1) share that
            ' btnVarianteMeno took. Setting a variant and then clearing it therefore returns the
            ' price to its starting value, apart from the two-decimal rounding.
            If VecchiaVariante = "Con" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto - (PrezzoVariante * Moltiplicatore)
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (PrezzoVariante * Moltiplicatore), "0.00")

            ElseIf VecchiaVariante = "Senza" Then
                ' Calcola il nuovo prezzo del piatto
                PrezzoPiatto = PrezzoPiatto + ((VARIANTE_NEGATIVA - 1) * (PrezzoVariante * Moltiplicatore))
                ' Calcolo il nuovo totale del conto
                lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + ((VARIANTE_NEGATIVA - 1) * (PrezzoVariante * Moltiplicatore)), "0.00")

            End If

            listaPietanze.Items(activeItem).SubItems(9).Text = Format((PrezzoPiatto), "0.00")

        Catch ex As Exception

            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Saves the variant panel for the active dish. The dish is identified by CODICE_COMANDA, the
    ''' dish id in column 6 and the row number in column 0, and its stored variants are replaced as
    ''' a whole.
    ''' </summary>
    Private Sub btnVarianteOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVarianteOK.Click

        Try

            ' Procedura di inserimento del piatto
            Dim IDPiatto As Integer
            Dim IDVariante As Integer
            Dim i As Integer
            Dim PrezzoPiatto As Decimal
            Dim Prog As Integer
            Dim StatoVariante As String
            Dim InsVariante As String = ""

            StatoVariante = ""

            ' Prendo il valore ID e l'ID del piatto dove inserisco la variante
            IDPiatto = listaPietanze.Items(activeItem).SubItems(6).Text
            Prog = listaPietanze.Items(activeItem).SubItems(0).Text

            ' Elimino la variante
            DeleteVariante(CODICE_COMANDA, IDPiatto, Prog)

            ' Prendo il valore del prezzo del piatto
            PrezzoPiatto = listaPietanze.Items(activeItem).SubItems(9).Text


            ' Inserisco le nuove varianti in dbase
            For i = 0 To ListaVariantiDisp.Items.Count - 1

                ' Only rows with a non-blank state are saved, so a variant cleared in the panel is
                ' gone after the delete above.
                StatoVariante = ListaVariantiDisp.Items(i).SubItems(4).Text

                If StatoVariante <> "" Then

                    IDVariante = ListaVariantiDisp.Items(i).SubItems(1).Text
                    InsertVariante(CODICE_COMANDA, IDPiatto, IDVariante, Prog, StatoVariante)

                    ' InsVariante stays "" when no row has a state, and also when the variant list
                    ' is empty. In that case column 11 and UpdatePrezzoPiatto both receive the
                    ' blank flag.
                    InsVariante = "Si"

                End If

            Next

            ' Column 11 mirrors what was just written. The price passed on is the column 9 value
            ' the variant buttons already adjusted, because this handler computes no price of its
            ' own.
            listaPietanze.Items(activeItem).SubItems(11).Text = InsVariante

            ' Aggiorno il prezzo del piatto
            UpdatePrezzoPiatto(CODICE_COMANDA, IDPiatto, Prog, PrezzoPiatto, InsVariante)

            ' Disabilito il bottone Varianti & abilito quello delle liste
            DisabilitaVariante()
            ' The panel is hidden and listaPietanze raised only after every save returns. An
            ' exception leaves the panel open and shows the message instead.
            pnlVarianti.Hide()
            listaPietanze.BringToFront()

        Catch ex As Exception

            MsgBox("Selezionare una variante!", MsgBoxStyle.Information)

        End Try

    End Sub

    ' Procedure
    Private Sub AbilitaLista()

        ' Adding mode disables the buttons that act on existing order rows and turns btnAttesa
        ' into the bold "Aggiungi" button. AbilitaInvia reverses each of these settings.
        btnVariante.Enabled = False
        btnElimina.Enabled = False
        btnCompatta.Enabled = False
        btnChiusura.Enabled = False
        btnAttesa.Text = "Aggiungi"
        btnAttesa.Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
        btnRaggruppa.Enabled = False
        btnSU.Enabled = False
        btnGiu.Enabled = False

        ' The quantity buttons are shown only in adding mode, which btnCucina enters at the same
        ' time as it raises pnlPiatti.
        btn_Dimezza.Visible = True
        btn_2X.Visible = True
        btn_3X.Visible = True
        btn_4X.Visible = True
        btn_5X.Visible = True
        btn_6x.Visible = True
        btn_7x.Visible = True


    End Sub
    ''' <summary>
    ''' Working mode, the reverse of AbilitaLista: row actions are enabled again, btnAttesa goes
    ''' back to a regular "Attesa", and the quantity buttons are hidden.
    ''' </summary>
    Private Sub AbilitaInvia()

        btnVariante.Enabled = True
        btnElimina.Enabled = True
        btnCompatta.Enabled = True
        btnChiusura.Enabled = True
        btnCompatta.Enabled = True
        btnAttesa.Text = "Attesa"
        btnAttesa.Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Regular)
        btnRaggruppa.Enabled = True
        btnSU.Enabled = True
        btnGiu.Enabled = True

        btn_Dimezza.Visible = False

        btn_2X.Visible = False
        btn_3X.Visible = False
        btn_4X.Visible = False
        btn_5X.Visible = False
        btn_6x.Visible = False
        btn_7x.Visible = False


    End Sub
    ''' <summary>
    ''' Kitchen courses 17 to 25 follow the same Tag-and-reload pattern as the kitchen buttons
    ''' above.
    ''' </summary>
    Private Sub btnPiattoCucina_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_17.Click
        CODICE_PORTATA = btnPiattoCucina_17.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_18.Click
        CODICE_PORTATA = btnPiattoCucina_18.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_19.Click
        CODICE_PORTATA = btnPiattoCucina_19.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_20.Click
        CODICE_PORTATA = btnPiattoCucina_20.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_21.Click
        CODICE_PORTATA = btnPiattoCucina_21.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_22.Click
        CODICE_PORTATA = btnPiattoCucina_22.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_23.Click
        CODICE_PORTATA = btnPiattoCucina_23.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_24.Click
        CODICE_PORTATA = btnPiattoCucina_24.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    Private Sub btnPiattoCucina_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPiattoCucina_25.Click
        CODICE_PORTATA = btnPiattoCucina_25.Tag
        LoadPiatti(CODICE_PORTATA)
    End Sub

    ''' <summary>
    ''' Inserts the selected menu dish with quantity "6", then reprices the focused row. The old row
    ''' price is taken off the total, and six unit prices are added back.
    ''' </summary>
    Private Sub btn_6x_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_6x.Click
        Try
            ' Questa subroutine consente la Multi_Unità
            Dim PrezzoUnitario, Prezzo_Temp As Decimal
            Dim Quantita As String

            ' Inserisco il piatto in lista
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "6", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)

            ' The repricing works on whichever listaPietanze row has focus after InsertPiatto
            ' returns.
            Quantita = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Prezzo_Temp = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text
            ' Column 12 is used only in the "1/2" case, where it replaces the row price instead of
            ' dividing it.
            PrezzoUnitario = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text

            ' Worked example: a row "3" at 12.00 gives a unit price of 4.00. The total drops by
            ' 12.00, then gains 24.00, and the row becomes "6" at 24.00.
            Select Case Quantita
                ' Example: a "1/2" row at 2.50 with a unit price of 5.00 takes 2.50 off the total,
                ' then adds 30.00, and the row becomes "6" at 30.00. A quantity other than "1/2"
                ' or "1" to "7" matches no case, so nothing is taken off the total and the whole
                ' row price is treated as the unit price.
                Case "1/2"
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 1), "0.00")
                    Prezzo_Temp = PrezzoUnitario
                Case "1"
                    Prezzo_Temp = Prezzo_Temp / 1
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 1), "0.00")
                Case "2"
                    Prezzo_Temp = Prezzo_Temp / 2
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 2), "0.00")
                Case "3"
                    Prezzo_Temp = Prezzo_Temp / 3
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 3), "0.00")
                Case "4"
                    Prezzo_Temp = Prezzo_Temp / 4
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 4), "0.00")
                Case "5"
                    Prezzo_Temp = Prezzo_Temp / 5
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 5), "0.00")
                Case "6"
                    Prezzo_Temp = Prezzo_Temp / 6
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 6), "0.00")
                Case "7"
                    Prezzo_Temp = Prezzo_Temp / 7
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 7), "0.00")
            End Select

            ' Riporto in lista un nuovo piatto con il prezzo intero
            lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + (Prezzo_Temp * 6), "0.00")

            Prezzo_Temp = Prezzo_Temp * 6

            ' Eseguo l'aggiornamento dell'Item selezionato dalla lista
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "6"
            ' The cell gets the Decimal's own text form, not Format "0.00", unlike the total
            ' label.
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = Prezzo_Temp

        Catch ex As Exception

            ' A dish that lacks focus in ListaPiatti stops the handler before the insert. A row
            ' that lacks focus in listaPietanze stops it after the insert, so the dish stays
            ' inserted without the repricing.
            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Same steps as btn_6x_Click with seven units. A "2" row at 8.00 has a unit price of 4.00, so
    ''' it ends as "7" at 28.00 and the total rises by 20.00.
    ''' </summary>
    Private Sub btn_7x_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_7x.Click
        Try
            ' Questa subroutine consente la Multi_Unità
            Dim PrezzoUnitario, Prezzo_Temp As Decimal
            Dim Quantita As String

            ' Inserisco il piatto in lista
            InsertPiatto(CODICE_COMANDA, CODICE_TAVOLO, CODICE_PORTATA, ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(0).Text, "7", ListaPiatti.Items(ListaPiatti.FocusedItem.Index).SubItems(1).Text)

            Quantita = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text
            Prezzo_Temp = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text
            PrezzoUnitario = listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(12).Text

            Select Case Quantita
                Case "1/2"
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 1), "0.00")
                    Prezzo_Temp = PrezzoUnitario
                Case "1"
                    Prezzo_Temp = Prezzo_Temp / 1
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 1), "0.00")
                Case "2"
                    Prezzo_Temp = Prezzo_Temp / 2
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 2), "0.00")
                Case "3"
                    Prezzo_Temp = Prezzo_Temp / 3
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 3), "0.00")
                Case "4"
                    Prezzo_Temp = Prezzo_Temp / 4
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 4), "0.00")
                Case "5"
                    Prezzo_Temp = Prezzo_Temp / 5
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 5), "0.00")
                Case "6"
                    Prezzo_Temp = Prezzo_Temp / 6
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 6), "0.00")
                Case "7"
                    Prezzo_Temp = Prezzo_Temp / 7
                    lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) - (Prezzo_Temp * 7), "0.00")
            End Select

            ' Riporto in lista un nuovo piatto con il prezzo intero
            lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + (Prezzo_Temp * 7), "0.00")

            Prezzo_Temp = Prezzo_Temp * 7

            ' Eseguo l'aggiornamento dell'Item selezionato dalla lista
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(10).Text = "7"
            listaPietanze.Items(listaPietanze.FocusedItem.Index).SubItems(9).Text = Prezzo_Temp

        Catch ex As Exception

            MsgBox("Selezionare un piatto/bevanda", MsgBoxStyle.Information)

        End Try

    End Sub

    Private Sub btnCucina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCucina.Click

        ' RELOAD makes LoadMenu run on the next press and is then cleared, so the menu is rebuilt
        ' only after something sets the flag again.
        If RELOAD Then
            LoadMenu()
            RELOAD = False

        End If

        ' When the first control of TabCucina has no text, the first kitchen course's handler is
        ' called directly to fill the dish list.
        If TabCucina.Controls(0).Text = "" Then
            btnPiattoCucina_1_Click(sender, e)
        End If
        ' btnInvia's caption becomes "Lista" together with the switch to adding mode, and the dish
        ' panel is raised with the kitchen tab selected.
        btnInvia.Text = "Lista"
        AbilitaLista()
        pnlPiatti.BringToFront()
        TabCuinaBar.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Each time the tab bar gains focus, the first course of the selected tab is loaded. Index 0
    ''' loads the first kitchen course and any other index loads the first bar course, which
    ''' replaces the current CODICE_PORTATA.
    ''' </summary>
    Private Sub TabCuinaBar_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCuinaBar.GotFocus
        If TabCuinaBar.SelectedIndex = 0 Then
            btnPiattoCucina_1_Click(sender, e)
        Else
            btnMenuBar_1_Click(sender, e)
        End If

    End Sub
#End Region

End Class
