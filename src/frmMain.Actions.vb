' Runs the main form's menu, configuration and table-map actions. It loads table buttons from the
' local SqlCe database, colours each one by its state and keeps per-state counters in ModVar. The
' configuration panel copies ModVar settings into editors, and writes them back to ModVar and to
' an INI file when confirmed. A table button click stores its Tag in CODICE_TAVOLO, and
' Action_Table then branches on the button's colour to open an order, close the bill or free the
' table. arrayTavoli is filled by ImpostaTavoli and must be in place before any table click is
' handled. Timer1 passes the shared TIMER_ENABLED flag to Timer2 on each tick.
Imports System.Data.SqlServerCe
Imports System.IO


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Codice Main "

    ''' <summary>
    ''' Runs the message loop on a new frmMain and returns once the application exits.
    ''' </summary>
    Public Shared Sub Main()

        Application.Run(New frmMain())

    End Sub


    ''' <summary>
    ''' Accepts a quantity of 1 to 5 digits. A single character must be 1-9, so "0" alone is
    ''' rejected. Returns True with an empty errorMsg, or False with a message.
    ''' </summary>
    Private Function ValidaNum(ByVal qta As String, ByRef errorMsg As String) As Boolean

        ' isValid only tracks the characters; the length rule is applied after the loop, so both
        ' parts must pass.
        Dim isValid As Boolean = True
        Dim c As Char

        Try
            ' A single character is checked against 1-9 so that "0" fails, while longer inputs
            ' accept 0-9 anywhere, e.g. "007" passes.
            If qta.Length = 1 Then
                c = qta.Chars(0)
                Select Case c.ToString
                    Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    Case Else : isValid = False
                End Select
            Else
                ' An empty string skips this loop and keeps isValid True, but is then rejected by
                ' the Length > 0 test.
                Dim i As Integer
                For i = 0 To qta.Length - 1
                    c = qta.Chars(i)
                    Select Case c.ToString
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        Case Else : isValid = False : Exit For
                    End Select
                Next i
            End If

            ' Examples: "12" gives True with errorMsg "", "0" fails the single-digit check, and
            ' "123456" has valid digits but fails the five-character limit.
            If isValid And qta.Length > 0 And qta.Length <= 5 Then
                errorMsg = ""
                Return True
            Else
                errorMsg = "Numero non valido"
                Return False
            End If

        Catch ex As Exception
            ' A Nothing qta throws on .Length and ends here; the function then exits without
            ' Return, so it yields False and leaves errorMsg unchanged.
            MessageBox.Show(ex.Message, "SDA")
        End Try

    End Function

    ' === ImpostaTavoli ===============================================================
    ' Lettura dal DB della tabella Tavoli per impostare sul form ogni tavolo
    ' =================================================================================
    Private Function ImpostaTavoli() As Boolean
        Dim SqlTmp As String = ""
        Dim i, j As Integer
        Dim cmd As SqlCeCommand = Nothing
        Dim drd As SqlCeDataReader = Nothing

        Dim myTabPage As TabPage
        Dim myButton As Button
        myButton = Nothing
        i = 0
        j = 0

        ' Counters are reset because they are rebuilt from scratch by counting the rows read
        ' below.
        ModVar.TAVOLI_LIBERI = 0
        ModVar.TAVOLI_OCCUPATI = 0
        ModVar.TAVOLI_CHIUSI = 0
        ModVar.TAVOLI_PAGAMENTI = 0
        ModVar.TAVOLI_PRENOTATI = 0

        Try
            ' Svuoto tutti i pulsanti dei tavoli
            For i = 0 To ModVar.NUMERO_TAB_TAVOLI - 1
                ' Every button on the first NUMERO_TAB_TAVOLI pages is first hidden and disabled,
                ' so a button with no matching database row stays hidden. Each control's Tag must
                ' parse as an integer, or the loop throws and the function returns False.
                myTabPage = TabRistorante.TabPages(i)
                For j = 0 To ModVar.NUMERO_TAV_X_TAB - 1
                    myTabPage.Controls(j).Visible = False
                    myTabPage.Controls(j).Enabled = False
                    ' Con tag uguale al numero del pulsante faccio corrispondere 
                    ' all'indice dell'array il relativo riferimento
                    ModVar.arrayTavoli.SetValue(myTabPage.Controls(j), CType(myTabPage.Controls(j).Tag.ToString, Int32))
                Next j
            Next i

            ' Ciclo li pulsanti e li posiziono con i dati
            SqlTmp = "Select codice, descrizione, numreg, stato from tavoli"
            ' ExecuteReader needs cnTalrenia to be open already.
            cmd = New SqlCeCommand(SqlTmp, cnTalrenia)
            drd = cmd.ExecuteReader()
            While drd.Read
                ' The row's codice is used as the arrayTavoli index, so it must match the Tag of
                ' one of the buttons registered above. Rewriting Tag with the same code keeps it
                ' readable by the TavN_Click handlers.
                myButton = CType(arrayTavoli.GetValue(CType(drd.GetValue(0).ToString, Integer)), Button)
                myButton.Tag = drd.GetValue(0).ToString
                myButton.Text = drd.GetValue(1).ToString
                ' The colour set here is the state that Action_Table later switches on. For
                ' example, a row with stato = OCCUPATO makes its button red and visible and adds 1
                ' to TAVOLI_OCCUPATI. A stato that matches no constant leaves the button hidden
                ' and uncounted.
                Select Case CType(drd.GetValue(3).ToString, Integer)
                    Case ModVar.LIBERO : myButton.BackColor = Color.Lime : myButton.Visible = True : myButton.Enabled = True : TAVOLI_LIBERI += 1
                    Case ModVar.CHIUSO : myButton.BackColor = Color.Yellow : myButton.Visible = True : myButton.Enabled = True : TAVOLI_CHIUSI += 1
                    Case ModVar.OCCUPATO : myButton.BackColor = Color.Red : myButton.Visible = True : myButton.Enabled = True : TAVOLI_OCCUPATI += 1
                    Case ModVar.PAGAMENTO : myButton.BackColor = Color.Orange : myButton.Visible = True : myButton.Enabled = True : TAVOLI_PAGAMENTI += 1
                    Case ModVar.PRENOTATO : myButton.BackColor = Color.Blue : myButton.Visible = True : myButton.Enabled = True : TAVOLI_PRENOTATI += 1
                End Select
            End While

            ' The labels show the totals of this pass only, because the counters were reset at the
            ' start.
            lblTavLiberi.Text = TAVOLI_LIBERI.ToString
            lblTavOccupati.Text = TAVOLI_OCCUPATI.ToString
            lblTavChiusi.Text = TAVOLI_CHIUSI.ToString
            lblTavPagamento.Text = TAVOLI_PAGAMENTI.ToString
            lblTavPrenotato.Text = TAVOLI_PRENOTATI.ToString


            ' The Finally block below also disposes the reader and command, which covers the
            ' exception paths.
            drd.Dispose()
            cmd.Dispose()
            Return True

        Catch err As SqlCeException
            ' The more specific SqlCeException is caught first and reported through
            ' TalreniaData.ShowErrors; other errors show a plain message box.
            TalreniaData.ShowErrors(err)
            Return False
        Catch e As Exception
            MessageBox.Show(e.Message, "Talrenia")
            Return False
        Finally
            If drd IsNot Nothing Then drd.Dispose()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Fills the code combo and the name combo in the same row order, so index n holds the code and
    ''' the name of the same waiter; btConferma_Click depends on this pairing.
    ''' </summary>
    Private Function ImpostaCamerieri() As Boolean
        Dim cmd As SqlCeCommand = Nothing
        Dim drd As SqlCeDataReader = Nothing
        Dim SqlTmp As String

        Try
            SqlTmp = "Select codice, descrizione from camerieri"
            cmd = New SqlCeCommand(SqlTmp, ModVar.cnTalrenia)
            drd = cmd.ExecuteReader()
            cmbCodCamerieri.Items.Clear()
            cmbCamerieri.Items.Clear()
            While drd.Read
                cmbCodCamerieri.Items.Add(drd.GetValue(0).ToString)
                cmbCamerieri.Items.Add(drd.GetValue(1).ToString)
            End While

            ' After the saved code is assigned as Text, the name combo is moved to the same index
            ' the code combo then holds.
            cmbCodCamerieri.Text = ModVar.CAMERIERE
            cmbCamerieri.SelectedIndex = cmbCodCamerieri.SelectedIndex
            drd.Dispose()
            cmd.Dispose()
            Return True
        Catch ex As SqlCeException : TalreniaData.ShowErrors(ex) : Return False
        Catch e As Exception : MessageBox.Show(e.Message, "MAESTRO") : Return False
        End Try

    End Function

    ''' <summary>
    ''' Gets a new order code for the table and the current waiter, and on success prepares the
    ''' Comanda header; the result tells Action_Table whether to show Comanda.
    ''' </summary>
    Private Function InitializeComanda(ByVal cod_tavolo As String, ByVal desc_tavolo As String) As Boolean

        Try
            ' Creo il codice comanda cercando dal dispositivo il max codice comanda degli ordini inseriti
            ' dai palmari se non c'è lo aggiunge.
            ModVar.CODICE_COMANDA = Comanda.GetNewCodiceComanda(cod_tavolo, ModVar.CAMERIERE)
            ' -1 and 0 are the two refusal codes, and any other value is taken as a usable order
            ' code.
            Select Case ModVar.CODICE_COMANDA
                Case -1 : MsgBox("Errore generico", MsgBoxStyle.Critical)
                    Return False
                Case 0 : MsgBox("Tavolo già servito dal cameriere: " & ModVar.CAMERIERE, MsgBoxStyle.Critical)
                    Return False
                Case Else
                    ' Label visibile solo su PC
                    Comanda.lblNumTavolo.Text = desc_tavolo
                    Comanda.lblNumTavolo.Tag = cod_tavolo
                    ' The running total starts at zero, written with a comma as the decimal
                    ' separator.
                    Comanda.lblTotaleConto.Text = "0,00"
                    Return True
            End Select

        Catch e As Exception
            MessageBox.Show(e.Message, "Talrenia")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Accepts only strings of exactly 13 digits.
    ''' </summary>
    Private Function ValidaBarcode(ByVal barcode As String, ByRef errorMsg As String) As Boolean

        ' Any non-digit stops the scan, and the length is tested afterwards: "8001234567890"
        ' passes, and a 12-digit string fails. A Nothing barcode throws on .Length, and with no
        ' Try here the exception reaches the caller.
        Dim isValid As Boolean = True
        Dim c As Char
        Dim i As Integer

        For i = 0 To barcode.Length - 1
            c = barcode.Chars(i)
            Select Case c.ToString
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                Case Else : isValid = False : Exit For
            End Select
        Next i

        If isValid And barcode.Length = 13 Then
            errorMsg = ""
            Return True
        Else
            errorMsg = "Barcode non valido!"
            Return False
        End If

    End Function

#End Region

    ''' <summary>
    ''' Settings live in ModVar and are only copied into the text boxes, so leaving the panel
    ''' without writing them keeps the previous values.
    ''' </summary>
    Private Sub btAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnnulla.Click

        ' Esce senza scrivere le modifiche
        Text = NOME_APP
        pnlMain.Focus()
        pnlMain.BringToFront()

    End Sub

    Private Sub btConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConferma.Click

        Dim NET_PALMARE As String
        Dim NET_COMPUTER As String
        Dim PASSWD As String
        Dim COD_ATTIVAZIONE As String
        Dim CAMERIERE As String
        Dim TIPO_SEL As String

        ' A work folder name is required; with none, the panel stays open and the text box gets
        ' focus.
        If Trim(txtComputer.Text) = "" Then
            MsgBox("Inserrire il nome della cartella di lavoro")
            txtComputer.Focus()
        Else

            NET_COMPUTER = txtComputer.Text
            NET_PALMARE = txtPalmare.Text
            PASSWD = txtPassword.Text
            COD_ATTIVAZIONE = txtCodAttivazione.Text
            ' The code is read from cmbCodCamerieri at the index selected in cmbCamerieri, relying
            ' on the parallel lists from ImpostaCamerieri. With no selection, "-1" is stored.
            If cmbCamerieri.SelectedIndex >= 0 Then
                CAMERIERE = cmbCodCamerieri.Items.Item(cmbCamerieri.SelectedIndex).ToString
            Else
                CAMERIERE = "-1"
            End If

            ' TIPO_SEL is a String, so these integers are stored as "1" and "0".
            If chk_TipoSelezione.Checked = True Then
                TIPO_SEL = 1
            Else
                TIPO_SEL = 0
            End If

            ' Adds a trailing backslash so the folder can be joined with file names, e.g.
            ' "\\pc\lavoro" becomes "\\pc\lavoro\". The INI file below receives the text as typed.
            If (NET_COMPUTER.Substring(NET_COMPUTER.Length - 1)) <> "\" Then
                COMPUTER_NAME = NET_COMPUTER & "\"
            Else
                COMPUTER_NAME = NET_COMPUTER
            End If

            CODICE_PALMARE = NET_PALMARE
            ' The locals PASSWD and CAMERIERE hide the module fields of the same name, which is
            ' why these lines need the ModVar prefix.
            ModVar.PASSWD = PASSWD
            ModVar.COD_ATTIVAZIONE = COD_ATTIVAZIONE
            ModVar.CAMERIERE = CAMERIERE
            TIPO_SELEZIONE = TIPO_SEL

            ' Writes the settings to the INI file under DIR_WORK_CE so they can be read back on a
            ' later start.
            UtilityFiles.WriteToFileINI(DIR_WORK_CE & FILE_INI_CE, NET_COMPUTER, NET_PALMARE, PASSWD, COD_ATTIVAZIONE, CAMERIERE, TIPO_SEL)

            Text = NOME_APP
            pnlMain.BringToFront()
        End If

        ' Focus sul panel per evitare che employParameters prenda il focus
        pnlMain.Focus()

    End Sub

    Private Sub picAnnullaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAnnullaConfig.Click
        ' Each picture button runs the matching button handler and shows the wait cursor while it
        ' runs.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btAnnulla_Click(sender, e)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub picConfermaConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picConfermaConfig.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btConferma_Click(sender, e)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#Region "INPUT PANEL"

    Private Sub txtCodAttivazione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodAttivazione.GotFocus
        ' Turns on the on-screen keyboard for typing. The LostFocus handlers are empty and leave
        ' it on; btnEnd_Click turns it off.
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtCodAttivazione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodAttivazione.LostFocus
    End Sub


    Private Sub txtComputer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComputer.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtComputer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComputer.LostFocus
    End Sub


    Private Sub txtPalmare_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPalmare.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtPalmare_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPalmare.LostFocus
    End Sub


    Private Sub txtPassword_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtPassword_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.LostFocus
    End Sub

#End Region


    Private Sub btnRistorante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRistorante.Click

        ' The checks run in order and the first missing setting stops the action. A waiter code of
        ' "-1", saved when no waiter was chosen, is not empty and passes.
        If COMPUTER_NAME = "" Then
            MsgBox("E' necessario inserire la cartella di lavoro. Impossibile proseguire!", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf CODICE_PALMARE = "" Then
            MsgBox("E' necessario inserire il codice palmare.", MsgBoxStyle.Critical)
            Exit Sub
        ElseIf CAMERIERE = "" Then
            MsgBox("E' necessario inserire il cameriere", MsgBoxStyle.Critical)
            Exit Sub
        Else
            pnlRistorante.Visible = True
            pnlRistorante.BringToFront()

        End If

        ' Only reached when all checks pass, and it lets Timer1 start the background refresh
        ' through Timer2.
        TIMER_ENABLED = True

    End Sub

    Private Sub picConfigurazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picConfigurazione.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnConfigurazione_Click(sender, e)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click

        Dim ris As MsgBoxResult
        ris = MsgBox("Sei sicuro di volere uscire?", MsgBoxStyle.YesNo)
        ' The keyboard is turned off whatever the user answers.
        InputPanel1.Enabled = False

        If ris = MsgBoxResult.Yes Then
            ' Closes the form, then myDbData, then ends the application's message loop.
            Me.Close()
            myDbData.Close()
            System.Windows.Forms.Application.Exit()
        End If

    End Sub


    Private Sub btnConfigurazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigurazione.Click

        ' Before the call we need to read info from file (on the stack or errors occurs)
        txtComputer.Text = COMPUTER_NAME
        txtPalmare.Text = CODICE_PALMARE
        txtPassword.Text = PASSWD
        cmbCamerieri.Text = CAMERIERE
        txtCodAttivazione.Text = COD_ATTIVAZIONE
        chk_TipoSelezione.Checked = TIPO_SELEZIONE

        ' Impostazione della comobox dei camerieri
        ' per ogni cameriere inserisco nella Combo
        ' !!! Il codice del camerieri deve corrispondere
        '  all'indice item (Item(1)=codice_cameriere)

        Call ImpostaCamerieri()


        pnlConfigura.BringToFront()
        pnlConfigura.Focus()
        Text = "Configurazione"

    End Sub

    Private Sub picUscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUscita.Click
        btnEnd_Click(sender, e)
    End Sub

    Private Sub pictRistorante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictRistorante.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnRistorante_Click(sender, e)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnUscitaRistorante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUscitaRistorante.Click

        pnlRistorante.Visible = False
        pnlMain.BringToFront()
        ' Only clears the flag; Timer2 is stopped by Timer1's next tick.
        TIMER_ENABLED = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The clock label is refreshed on every tick.
        LblOrario.Text = Format(TimeOfDay, "HH:mm:ss")

        ' refresh anche Timer2 (refreshAgent)
        Timer2.Enabled = ModVar.TIMER_ENABLED
    End Sub

    Private Sub Tav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav1.Click
        ' The Tag holds the table code written by ImpostaTavoli; Action_Table reads it back
        ' through CODICE_TAVOLO.
        CODICE_TAVOLO = Tav1.Tag.ToString
        Action_Table()
    End Sub

#Region " Pulsanti Funzioni "

    Private Sub picPC_CE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPC_CE.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnRiceviDatiPC_CE_Click(sender, e)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

    Private Sub Tav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav2.Click
        CODICE_TAVOLO = Tav2.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav3.Click
        CODICE_TAVOLO = Tav3.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav4.Click
        CODICE_TAVOLO = Tav4.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav5.Click
        CODICE_TAVOLO = Tav5.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Action_Table()

        Try

            Dim myButton As Button

            ' Stops the background refresh while the table is being handled. Paths that open
            ' Comanda leave it off here; an order code that can't be made turns it back on.
            TIMER_ENABLED = False
            ' Con tag uguale al numero del pulsante faccio corrispondere 
            ' all'indice dell'array il relativo riferimento
            myButton = CType(arrayTavoli.GetValue(CInt(CODICE_TAVOLO)), Button)

            ' Carico i dati da ritrasmettere sulla struttura che tengo tutti i dati
            ' sui tavoli da inviare.
            mTavoli.LoadConfigTavolo()

            ' Numero Coperti da File
            Comanda.txtNumCoperti.Value = mTavoli.GetMaxCoperti(CODICE_TAVOLO)

            ' Colour acts as the table state. For example, a red button answered with "Yes" turns
            ' yellow, moves one table from TAVOLI_OCCUPATI to TAVOLI_CHIUSI and saves the closed
            ' state to the file.
            Select Case myButton.BackColor

                Case Color.Lime ' Libero

                    Dim Ris As Boolean = False

                    ' Free table: Comanda opens only if an order code could be made; otherwise the
                    ' refresh is turned back on.
                    Ris = InitializeComanda(CODICE_TAVOLO, myButton.Text)
                    ' Abilito la form per immissione della comanda ad un tavolo libero
                    If Ris Then Comanda.Visible = True Else TIMER_ENABLED = True
                Case Color.Red  ' Occupato

                    ' Red = Occupato
                    Dim Msg As String
                    Dim Ris As MsgBoxResult

                    Msg = "Chiudere il conto?"
                    Ris = MsgBox(Msg, MsgBoxStyle.YesNoCancel)

                    If Ris = MsgBoxResult.Yes Then
                        ' Il tavolo passa in stato chiuso
                        mTavoli.SetStatoTavolo(CODICE_TAVOLO, ModVar.CHIUSO)
                        myButton.BackColor = Color.Yellow
                        TAVOLI_OCCUPATI -= 1
                        TAVOLI_CHIUSI += 1
                        mTavoli.SaveChiusuraToFile(CODICE_TAVOLO, ModVar.CHIUSO)
                        TIMER_ENABLED = True
                    ElseIf Ris = MsgBoxResult.No Then
                        ' "No" adds to the open order: a new order code is made and the current
                        ' number of covers is loaded before Comanda is shown.
                        Dim Ris1 As Boolean = False
                        Ris1 = InitializeComanda(CODICE_TAVOLO, myButton.Text)
                        Comanda.txtNumCoperti.Value = mTavoli.GetNumCoperti(CODICE_TAVOLO)
                        If Ris1 Then Comanda.Visible = True Else TIMER_ENABLED = True
                    Else
                        TIMER_ENABLED = True
                    End If

                Case Color.Yellow  ' Stato chiuso

                    Dim Ris As Boolean = False

                    ' Primo Cambio di stato del tavolo in Occupato non può togliere stato chiuso.

                    Ris = InitializeComanda(CODICE_TAVOLO, myButton.Text)
                    If Ris Then Comanda.Visible = True Else TIMER_ENABLED = True

                Case Color.Orange ' Pagamento

                    Dim Msg As String
                    Dim Ris As MsgBoxResult

                    ' The bill total is shown with the question, and only "Yes" frees the table
                    ' and updates the counters.
                    Msg = "Conto Tavolo = " & mTavoli.GetContoTavolo(CODICE_TAVOLO) & vbCr & "Liberare il Tavolo?"
                    Ris = MsgBox(Msg, MsgBoxStyle.YesNo)

                    If Ris = MsgBoxResult.Yes Then
                        ' Il tavolo passa in stato libero
                        mTavoli.SetStatoTavolo(CODICE_TAVOLO, ModVar.LIBERO)
                        myButton.BackColor = Color.Lime
                        TAVOLI_LIBERI += 1
                        TAVOLI_PAGAMENTI -= 1
                        mTavoli.SaveChiusuraToFile(CODICE_TAVOLO, ModVar.LIBERO)
                        TIMER_ENABLED = True
                    End If
                Case Color.Blue  ' Prenotati
                    Dim Ris As Boolean = False

                    ' Booked tables open an order the same way as free ones.
                    Ris = InitializeComanda(CODICE_TAVOLO, myButton.Text)
                    If Ris Then Comanda.Visible = True Else TIMER_ENABLED = True
            End Select

            ' The counters may have changed in a branch above; integers are turned into label text
            ' by implicit conversion.
            lblTavLiberi.Text = TAVOLI_LIBERI
            lblTavOccupati.Text = TAVOLI_OCCUPATI
            lblTavChiusi.Text = TAVOLI_CHIUSI
            lblTavPagamento.Text = TAVOLI_PAGAMENTI.ToString
            lblTavPrenotato.Text = TAVOLI_PRENOTATI.ToString

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRiceviDatiPC_CE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRiceviDatiPC_CE.Click

        ' Copia il file degli articoli da PC a Ipaq
        If mTavoli.LoadFileANAGS Then
            ' Table data is loaded and rebuilt only after the articles file has loaded, and
            ' progress is reset between the two steps.
            mTavoli.ResetProgUpdate(0)
            ' Copia il file dei tavoli e la struttura logica dei tavoli da PC a Ipaq
            If mTavoli.LoadFileTavoli(False) = True Then
                ' The buttons are rebuilt from the new data before RELOAD is set and the
                ' restaurant entry points are enabled, so they open only after both loads succeed.
                ImpostaTavoli()
                ModVar.RELOAD = True
                MsgBox("Il dati sono stati aggiornati con successo!", MsgBoxStyle.Information)
                btnRistorante.Enabled = True
                pictRistorante.Enabled = True
            End If
        Else
            MsgBox("Il dati non sono stati aggiornati!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub frmMain_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Shows the current counters again whenever the form becomes active, for example after
        ' Comanda or a message box closes.
        lblTavLiberi.Text = TAVOLI_LIBERI
        lblTavOccupati.Text = TAVOLI_OCCUPATI
        lblTavChiusi.Text = TAVOLI_CHIUSI
        lblTavPagamento.Text = TAVOLI_PAGAMENTI.ToString
        lblTavPrenotato.Text = TAVOLI_PRENOTATI.ToString
    End Sub

    ' Tav6 al 15
    Private Sub Tav6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav6.Click
        ' Same pattern as Tav1_Click: the button's Tag selects the table that Action_Table
        ' handles.
        CODICE_TAVOLO = Tav6.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav7.Click
        CODICE_TAVOLO = Tav7.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav8.Click
        CODICE_TAVOLO = Tav8.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav9.Click
        CODICE_TAVOLO = Tav9.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav10.Click
        CODICE_TAVOLO = Tav10.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav11.Click
        CODICE_TAVOLO = Tav11.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav12.Click
        CODICE_TAVOLO = Tav12.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav13.Click
        CODICE_TAVOLO = Tav13.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav14.Click
        CODICE_TAVOLO = Tav14.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tav15.Click
        CODICE_TAVOLO = Tav15.Tag.ToString
        Action_Table()
    End Sub

End Class
