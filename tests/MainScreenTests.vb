' The jobs of the main screen (frmMain), each from the program's start.
Public Class MainScreenTests

    <Fact>
    Public Sub StartOpensTheDatabaseAndBuildsTheTables()
        Using h As New Handheld
            ' Only two rows are put in tavoli: stato 0 should show as lime and stato 2 as red.
            ' With no row for a third table, Tav3 must stay hidden, and each counter must read 1.
            h.Sql("insert into tavoli (codice, descrizione, stato, numreg) values (1, 'T1', 0, 11), (2, 'T2', 2, 12)")
            h.Start(Sub(main)
                        ' CONFIG.FCT must hold the activation code "ABC" that the harness wrote to
                        ' PALM.ini.
                        Assert.Equal("ABC", File.ReadAllText(h.PcDir & "CONFIG.FCT").Trim())
                        Assert.Equal(Color.Lime, main.Tav1.BackColor)
                        Assert.Equal(Color.Red, main.Tav2.BackColor)
                        Assert.False(main.Tav3.Visible)
                        Assert.Equal("1", main.lblTavLiberi.Text)
                        Assert.Equal("1", main.lblTavOccupati.Text)
                        ' The clock label is filled by the form's timer, so the test waits up to
                        ' two seconds for it. If that times out, the assertion below fails
                        ' instead.
                        Handheld.Pump(2000, Function() main.LblOrario.Text Like "##:##:##")
                        Assert.Matches("^\d\d:\d\d:\d\d$", main.LblOrario.Text)
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutTheDatabaseShowsTheErrorAndEnds()
        Using h As New Handheld
            ' Without the file, the stub's Open throws the "cannot be found" error. The harness's
            ' starter then never finds a visible frmMain, so the job never runs.
            File.Delete(h.WorkDir & "TALRENIA.SDF")
            Dim shown As Boolean = False
            h.Start(Sub(main) shown = True)
            Assert.False(shown)
            ' The error comes before CONFIG.FCT is written, so no file may appear in the PC
            ' folder.
            Assert.False(File.Exists(h.PcDir & "CONFIG.FCT"))
            Assert.Contains(h.Messages, Function(m) m.Contains("cannot be found"))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurazioneWritesTheSettings()
        Using h As New Handheld
            ' Waiter code 7 sits at list index 1, so the test can tell a stored code from a stored
            ' position.
            h.Sql("insert into camerieri (codice, descrizione) values (1, 'Mario'), (7, 'Luca')")
            h.Start(Sub(main)
                        main.btnConfigurazione.PerformClick()
                        Assert.Equal(New Object() {"Mario", "Luca"}, main.cmbCamerieri.Items.Cast(Of Object).ToArray())
                        ' CAMERIERE is "1" from the harness, so Mario, whose code is 1, is
                        ' preselected.
                        Assert.Equal("Mario", main.cmbCamerieri.Text)
                        main.txtComputer.Text = h.PcDir & "nuovo"
                        main.txtPalmare.Text = "P9"
                        main.cmbCamerieri.SelectedIndex = 1
                        main.btConferma.PerformClick()
                    End Sub)
            ' The global gets a trailing backslash, while PALM.ini below keeps the folder exactly
            ' as typed.
            Assert.Equal(h.PcDir & "nuovo\", COMPUTER_NAME)
            Assert.Equal("7", CAMERIERE)
            ' Only computer, palmare and cameriere change. The empty password, the activation code
            ' and selezione=1 are written back unchanged.
            Assert.Equal(New String() {"computer=" & h.PcDir & "nuovo", "palmare=P9", "password=", "attivazione=ABC", "cameriere=7", "selezione=1"},
                         File.ReadAllLines(h.WorkDir & "PALM.ini"))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurazioneRefusesAnEmptyFolderAndAnnullaLeavesTheSettings()
        Using h As New Handheld
            Dim ini As String = File.ReadAllText(h.WorkDir & "PALM.ini")
            h.Start(Sub(main)
                        main.btnConfigurazione.PerformClick()
                        ' A single space counts as an empty folder name.
                        main.txtComputer.Text = " "
                        main.btConferma.PerformClick()
                        main.txtComputer.Text = "altro"
                        main.txtPalmare.Text = "P9"
                        main.btAnnulla.PerformClick()
                    End Sub)
            ' Exactly one message is expected: the refusal. Annulla asks nothing and writes
            ' nothing.
            Assert.Equal(New String() {"Inserrire il nome della cartella di lavoro"}, h.Messages.ToArray())
            Assert.Equal(ini, File.ReadAllText(h.WorkDir & "PALM.ini"))
            Assert.Equal("P1", CODICE_PALMARE)
        End Using
    End Sub

    <Fact>
    Public Sub TrasferisciDatiLoadsBothExports()
        Using h As New Handheld
            h.WriteExports()
            h.Start(Sub(main)
                        ' The harness wrote both exports first. The click loads ANAGS.TXT and
                        ' TAVOLI.TXT, and Tav4's stato 3 in TAVOLI.TXT gives it orange.
                        main.btnRiceviDatiPC_CE.PerformClick()
                        Assert.Equal(Color.Orange, main.Tav4.BackColor)
                    End Sub)
            Assert.Equal("Il dati sono stati aggiornati con successo!", h.Messages.Single())
            ' codice is numbered 1 to 5 in file order, while numreg keeps the exported 11 to 15.
            ' The states come from TAVOLI.TXT: T2 is 1 here although ANAGS.TXT gives it 0.
            Assert.Equal(New String() {"1|11|T1|0", "2|12|T2|1", "3|13|T3|2", "4|14|T4|3", "5|15|T5|4"},
                         h.Rows("select codice, numreg, descrizione, stato from tavoli order by codice").ToArray())
            Assert.Equal("25,5", h.Rows("select conto from tavoli where codice = 4").Single())
            Assert.Equal(4, h.Rows("select * from piatti").Count)
            ' Each variant is stored once per dish of its course. Course 2 holds Lasagne (2) and
            ' Carbonara (3), so Parmigiano and Peperoncino each give two rows. The prices "1,00"
            ' and "0,50" are read as 1 and 0.5.
            Assert.Equal(New String() {"1|Parmigiano|2|1", "1|Parmigiano|3|1", "2|Peperoncino|2|0,5", "2|Peperoncino|3|0,5"},
                         h.Rows("select codice, descrizione, cod_piatto, prezzo from varianti order by codice, cod_piatto").ToArray())
            ' The [CONFIG] line "2,00;10;30;S;" comes back as 2, 10, 30 and S.
            Assert.Equal("2|10|30|S", h.Rows("select * from config").Single())
            ' id_update takes 5 from TAVOLI.TXT's [TIME], not the 1 of ANAGS.TXT, and the order
            ' code restarts at 0.
            Assert.Equal("5|0", h.Rows("select id_update, codice from codici").Single())
        End Using
    End Sub

    <Fact>
    Public Sub TrasferisciDatiWithoutFolderOrFileKeepsTheData()
        Using h As New Handheld
            ' No exports were written, so the first click finds no files. The second click clears
            ' the folder name first. Each failure is followed by the same "not updated" message.
            h.Start(Sub(main)
                        main.btnRiceviDatiPC_CE.PerformClick()
                        COMPUTER_NAME = ""
                        main.btnRiceviDatiPC_CE.PerformClick()
                    End Sub)
            Assert.Equal(New String() {"Segnale assente. Riprovare", "Il dati non sono stati aggiornati!",
                                       "E' necessario inserire in nome del computer. Trasferimento non effettuato!", "Il dati non sono stati aggiornati!"},
                         h.Messages.ToArray())
            ' The two menu rows that talrenia.sql created must survive both failed loads.
            Assert.Equal(2, h.Rows("select * from menu").Count)
        End Using
    End Sub

    <Fact>
    Public Sub RistoranteShowsTheTablesInTheirColoursWithTheCounters()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Assert.True(main.pnlRistorante.Visible)
                              ' The five exported states 0 to 4 map in order to lime, yellow, red,
                              ' orange and blue.
                              Assert.Equal(New Color() {Color.Lime, Color.Yellow, Color.Red, Color.Orange, Color.Blue},
                                           {main.Tav1.BackColor, main.Tav2.BackColor, main.Tav3.BackColor, main.Tav4.BackColor, main.Tav5.BackColor})
                              Assert.Equal("T3", main.Tav3.Text)
                              ' Each state occurs once in TAVOLI.TXT, so all five counters read 1.
                              Assert.Equal(New String() {"1", "1", "1", "1", "1"}, {main.lblTavLiberi.Text, main.lblTavChiusi.Text,
                                           main.lblTavOccupati.Text, main.lblTavPagamento.Text, main.lblTavPrenotato.Text})
                              main.btnUscitaRistorante.PerformClick()
                              Assert.False(main.pnlRistorante.Visible)
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RistoranteRefusesWithoutHandheldCode()
        Using h As New Handheld
            ' An empty palmare line in PALM.ini leaves the handheld code empty.
            h.WriteIni(h.PcDir, "", "1", "ABC")
            h.Start(Sub(main)
                        main.btnRistorante.PerformClick()
                        ' The refusal leaves TIMER_ENABLED False, as the harness set it, so the
                        ' refresh is never switched on.
                        Assert.False(TIMER_ENABLED)
                    End Sub)
            Assert.Equal("E' necessario inserire il codice palmare.", h.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub AggiornaAndTheTimerApplyANewerTavoliFile()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' [TIME] 6 is newer than the loaded 5, so the file is applied. T1
                              ' goes to stato 2 (occupied), and the occupied count becomes 2: T1
                              ' and T3.
                              File.WriteAllText(h.PcDir & "TAVOLI.TXT", "[TIME]" & vbLf & "6;" & vbLf & "[TAVOLI]" & vbLf & "11;T1;2;4;1;;12,00;" & vbLf)
                              main.btnAggiorna.PerformClick()
                              Assert.Equal(Color.Red, main.Tav1.BackColor)
                              Assert.Equal("2", main.lblTavOccupati.Text)
                              ' This time no button is pressed: the form's own timer has up to 15
                              ' seconds to find [TIME] 7 and turn T1 orange.
                              File.WriteAllText(h.PcDir & "TAVOLI.TXT", "[TIME]" & vbLf & "7;" & vbLf & "[TAVOLI]" & vbLf & "11;T1;3;4;1;;30,00;" & vbLf)
                              Handheld.Pump(15000, Function() main.Tav1.BackColor = Color.Orange)
                              Assert.Equal(Color.Orange, main.Tav1.BackColor)
                          End Sub)
            ' The bill "30,00" from the last file is stored as 30.
            Assert.Equal("30", h.Rows("select conto from tavoli where codice = 1").Single())
        End Using
    End Sub

    <Fact>
    Public Sub TappingAFreeTableOpensTheOrderScreen()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' T1 is free, so tapping it opens the order screen directly.
                              main.Tav1.PerformClick()
                              Dim comanda = Handheld.Comanda()
                              Assert.True(comanda.Visible)
                              Assert.Equal("T1", comanda.lblNumTavolo.Text)
                              ' The covers default to T1's maximum, the 4 in "11;T1;0;4;1;;".
                              Assert.Equal(4D, comanda.txtNumCoperti.Value)
                              Assert.Equal(1, CODICE_COMANDA)
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ATableOpensNoOrderWithoutAnOrderCodeAndTheRefreshGoesOn()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' The update goes through the program's open connection, as the
                              ' harness's Sql does. It leaves no valid order code.
                              h.Sql("update codici set codice = -1")
                              For Each table In {main.Tav1, main.Tav2, main.Tav3, main.Tav5}
                                  ' The occupied T3 first asks to close the bill. Answering No
                                  ' sends it on towards the order, like the other tables, and
                                  ' every other box is answered OK.
                                  If table Is main.Tav3 Then h.Answers.Enqueue(MsgBoxResult.No)
                                  table.PerformClick()
                                  Assert.False(Application.OpenForms.OfType(Of frmComanda)().Any(Function(f) f.Visible))
                                  Assert.True(TIMER_ENABLED)
                              Next
                          End Sub)
            ' Each of the four tables refuses once with the same message, and the refresh timer
            ' stays on after each refusal. T4 is left out because a paying table asks to be freed
            ' instead.
            Assert.Equal(4, h.Messages.Where(Function(m) m = "Tavolo già servito dal cameriere: 1").Count())
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAnOccupiedTableSendsTheClosure()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' Yes to "Chiudere il conto?" closes the occupied T3.
                              h.Answers.Enqueue(MsgBoxResult.Yes)
                              main.Tav3.PerformClick()
                              Assert.Equal(Color.Yellow, main.Tav3.BackColor)
                              ' T3 becomes yellow, so the closed count grows from T2 alone to 2.
                              Assert.Equal("2", main.lblTavChiusi.Text)
                          End Sub)
            Assert.Equal("Chiudere il conto?", h.Messages.Last())
            Assert.Equal("1", h.Rows("select stato from tavoli where codice = 3").Single())
            ' The closure file holds the activation code header, the section, T3's numreg 13 and
            ' its new stato 1.
            Assert.Equal(New String() {"[ABC]", "[CHIUSURA]", "13;", "1;"}, h.SentFiles().Single())
        End Using
    End Sub

    <Fact>
    Public Sub AnOccupiedTableAnsweredNoOpensItsOrderWithItsCovers()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' The covers are set in the table row, so the order screen must show
                              ' 5, not T3's maximum of 6.
                              h.Sql("update tavoli set num_coperti = 5 where codice = 3")
                              h.Answers.Enqueue(MsgBoxResult.No)
                              main.Tav3.PerformClick()
                              Assert.True(Handheld.Comanda().Visible)
                              Assert.Equal(5D, Handheld.Comanda().txtNumCoperti.Value)
                          End Sub)
            ' Answering No must send no closure file.
            Assert.Empty(h.SentFiles())
        End Using
    End Sub

    <Fact>
    Public Sub APaidTableShowsTheBillAndIsFreed()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' T4 is paying with a bill of 25,50, and Yes frees it.
                              h.Answers.Enqueue(MsgBoxResult.Yes)
                              main.Tav4.PerformClick()
                              Assert.Equal(Color.Lime, main.Tav4.BackColor)
                              Assert.Equal("2", main.lblTavLiberi.Text)
                              Assert.Equal("0", main.lblTavPagamento.Text)
                          End Sub)
            ' The bill is shown with two decimals, then a carriage return, then the question.
            Assert.Equal("Conto Tavolo = 25,50" & vbCr & "Liberare il Tavolo?", h.Messages.Last())
            Assert.Equal("0", h.Rows("select stato from tavoli where codice = 4").Single())
            ' The closure carries T4's numreg 14 and the freed stato 0, matching the table row.
            Assert.Equal(New String() {"[ABC]", "[CHIUSURA]", "14;", "0;"}, h.SentFiles().Single())
        End Using
    End Sub

    <Fact>
    Public Sub TableButtons72To74OpenTheirOwnTables()
        Using h As New Handheld
            ' These tables are inserted straight into the database, with no exports loaded.
            h.Sql("insert into tavoli (codice, descrizione, stato, numreg, max_coperti) values (72, 'T72', 1, 172, 2), (73, 'T73', 1, 173, 3), (74, 'T74', 1, 174, 4)")
            h.Start(Sub(main)
                        For Each button In {main.Tav72, main.Tav73, main.Tav74}
                            ' Tab 3 is selected again before each click.
                            main.TabRistorante.SelectedIndex = 3
                            button.PerformClick()
                            Assert.Equal(button.Text, Handheld.Comanda().lblNumTavolo.Text)
                            ' Each button's Tag must be the table code that becomes CODICE_TAVOLO,
                            ' and its Text the label shown on the order screen.
                            Assert.Equal(button.Tag.ToString(), CODICE_TAVOLO)
                        Next
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub UscitaClosesTheDatabase()
        Using h As New Handheld
            h.Start(Sub(main)
                        ' Answering No must leave the program's connection open. The later Yes
                        ' closes it.
                        h.Answers.Enqueue(MsgBoxResult.No)
                        main.btnEnd.PerformClick()
                        Assert.Equal(ConnectionState.Open, cnTalrenia.State)
                        h.Answers.Enqueue(MsgBoxResult.Yes)
                        main.btnEnd.PerformClick()
                        Assert.Equal(ConnectionState.Closed, cnTalrenia.State)
                    End Sub)
            ' Both clicks must ask the same question, and nothing else may be shown.
            Assert.Equal(New String() {"Sei sicuro di volere uscire?", "Sei sicuro di volere uscire?"}, h.Messages.ToArray())
        End Using
    End Sub

End Class
