' The rules the jobs rest on: the PC's files read and written, the codes and counters, the prices.
Public Class RulesTests

    <Fact>
    Public Sub ABadLineStopsTheFullLoad()
        Using h As New Handheld
            ' The second table's number, "x", is not numeric.
            File.WriteAllText(h.PcDir & "ANAGS.TXT", "[TAVOLI]" & vbLf & "11;T1;0;4;1;;" & vbLf & "x;T2;0;4;1;;" & vbLf & "13;T3;0;4;1;;" & vbLf)
            h.Start(Sub(main) main.btnRiceviDatiPC_CE.PerformClick())
            Assert.Equal("Il dati non sono stati aggiornati!", h.Messages.Last())
            ' The load stops at the bad line and reports failure. The first table, already stored,
            ' stays, and the third is never stored.
            Assert.Equal("1|11", h.Rows("select codice, numreg from tavoli").Single())
        End Using
    End Sub

    <Fact>
    Public Sub TheTablesRefreshOnlyFromANewerFileWithoutThePcLock()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              File.WriteAllText(h.PcDir & "TAVOLI.TXT", "[TIME]" & vbLf & "5;" & vbLf & "[TAVOLI]" & vbLf & "11;T1;2;4;1;;9,00;" & vbLf)
                              ' LoadFileTavoli returns True for the files with times 5 and 4, yet
                              ' tavoli keeps state 0, so neither file is applied here.
                              Assert.True(mTavoli.LoadFileTavoli(False))
                              File.WriteAllText(h.PcDir & "TAVOLI.TXT", "[TIME]" & vbLf & "4;" & vbLf & "[TAVOLI]" & vbLf & "11;T1;2;4;1;;9,00;" & vbLf)
                              Assert.True(mTavoli.LoadFileTavoli(False))
                              Assert.Equal("0", h.Rows("select stato from tavoli where codice = 1").Single())
                              File.WriteAllText(h.PcDir & "TAVOLI.TXT", "[TIME]" & vbLf & "6;" & vbLf & "[TAVOLI]" & vbLf & "11;T1;2;4;1;;9,00;" & vbLf)
                              File.WriteAllText(h.PcDir & "LOCKPC", "")
                              ' With True and a LOCKPC file in the PC folder, the load returns
                              ' False and changes nothing.
                              Assert.False(mTavoli.LoadFileTavoli(True))
                              Assert.Equal("0", h.Rows("select stato from tavoli where codice = 1").Single())
                              File.Delete(h.PcDir & "LOCKPC")
                              ' Once the lock is gone, the time-6 file is applied: state 2, and
                              ' conto 9,00 stored as 9. No SEMAFOROP1 file is left in the PC
                              ' folder.
                              Assert.True(mTavoli.LoadFileTavoli(True))
                              Assert.Equal("2|9", h.Rows("select stato, conto from tavoli where codice = 1").Single())
                              Assert.False(File.Exists(h.PcDir & "SEMAFOROP1"))
                              File.Delete(h.PcDir & "TAVOLI.TXT")
                              ' A missing file returns False and shows the no-signal message
                              ' checked below.
                              Assert.False(mTavoli.LoadFileTavoli(False))
                          End Sub)
            Assert.Equal("Segnale assente. Riprovare", h.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub AnOrderFileWritesHalfPortionsAndMatchesVariantsByDishAndProg()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              ' Order 7 has a half Lasagne at prog 1 and a Carbonara at prog 2
                              ' marked to wait. Order 8 has one Bruschetta.
                              h.Sql("insert into comande (cod_palmare, cod_cameriere, cod_portata, cod_piatto, cod_tavolo, variante, quantita, prezzo, prog, stato, codice, attesa, ordine) values " &
                                    "('P1', 2, 2, 2, 1, 'Si', '0,5', 5, 1, 0, 7, 0, 1), ('P1', 2, 2, 3, 1, 'Si', '1', 9, 2, 0, 7, 1, 2), ('P1', 2, 1, 1, 1, '', '1', 4.5, 1, 0, 8, 0, 1)")
                              ' These are three variants of order 7: dish 3 at prog 2, dish 2 at
                              ' prog 2, and dish 2 at prog 1.
                              h.Sql("insert into piatti_varianti values (3, 1, 7, 2, 'Con'), (2, 2, 7, 2, 'Senza'), (2, 2, 7, 1, 'Poco')")
                              Assert.True(mTavoli.SaveComandaToFile(7))
                          End Sub)
            Dim sent = h.SentFiles().Single()
            ' Only order 7 is written, with lines in prog order. 0,5 becomes "1/2", the covers
            ' field is empty, and the last field carries attesa.
            Assert.Equal(New String() {"[ABC]", "[COMANDE]", "P1;11;2;;2;1/2;1;0;", "P1;11;2;;3;1;2;1;", "[VARIANTI]"}, sent.Take(5).ToArray())
            ' The Senza variant is left out because the line at prog 2 is dish 3, not dish 2. The
            ' test sorts the variant lines, so their order is not checked.
            Assert.Equal(New String() {"11;1;2;Poco;Peperoncino;2;", "11;2;1;Con;Parmigiano;2;"}, sent.Skip(5).OrderBy(Function(l) l).ToArray())
            ' Saving removes the sent order's lines and its variants and leaves order 8 untouched.
            Assert.Equal("8", h.Rows("select distinct codice from comande").Single())
            Assert.Empty(h.Rows("select * from piatti_varianti where cod_comanda = 7 and prog = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub ASynchronousCopyReturnsOnceTheCopyIsThere()
        Using h As New Handheld
            File.WriteAllText(h.WorkDir & "CMD1.txt", "[ABC]")
            ' The first synchronous copy only arms the wait; each later one waits for its copy.
            Dim copies = Threading.Tasks.Task.Run(Function() {"CMD1.txt", "CMD2.txt"}.All(
                Function(name) UtilityFiles.CopyCEPC(h.WorkDir & "CMD1.txt", h.PcDir & name, False, 0)))
            ' The copies run on a task, so a hang fails the test after ten seconds instead of
            ' blocking the run.
            Assert.True(copies.Wait(10000) AndAlso copies.Result)
            Assert.Equal("[ABC]", File.ReadAllText(h.PcDir & "CMD2.txt").Trim())
        End Using
    End Sub

    <Fact>
    Public Sub NewCodesFollowTheStoredOnes()
        Using h As New Handheld
            h.Start(Sub(main)
                        Dim c As New frmComanda
                        ' With no rows, the first prog is 1.
                        Assert.Equal(1, c.GetNewProg("1", "1"))
                        h.Sql("insert into comande (cod_tavolo, codice, prog) values (1, 1, 1), (1, 1, 2), (1, 1, 5), (2, 1, 9), (1, 2, 8)")
                        ' The next prog is one past the highest prog among rows with the same
                        ' table and order code: 5 + 1 = 6. The rows of table 2 and of order 2 are
                        ' ignored.
                        Assert.Equal(6, c.GetNewProg("1", "1"))
                        Assert.Equal(PROG_VARIANTI, c.GetNewCodiceVariante())
                        h.Sql("insert into varianti (codice, cod_piatto) values (42, 1)")
                        ' Variant codes below PROG_VARIANTI, like 42, do not count. The first new
                        ' code is PROG_VARIANTI itself, and later ones follow the highest code
                        ' above it.
                        Assert.Equal(PROG_VARIANTI, c.GetNewCodiceVariante())
                        h.Sql("insert into varianti (codice, cod_piatto) values (" & PROG_VARIANTI + 5 & ", 1)")
                        Assert.Equal(PROG_VARIANTI + 6, c.GetNewCodiceVariante())
                        Assert.Equal(1, c.GetNewCodiceComanda("1", "1"))
                        h.Sql("update codici set codice = 4")
                        ' Order codes are the codici value plus one: 4 gives 5, and an empty table
                        ' gives 1.
                        Assert.Equal(5, c.GetNewCodiceComanda("1", "1"))
                        ' The form is built directly here and never shown, so the test disposes
                        ' it.
                        c.Dispose()
                    End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AShortSettingsFileKeepsWhatItHolds()
        Using h As New Handheld
            File.WriteAllText(h.WorkDir & "short.ini", "computer=" & h.PcDir & "altro" & vbLf & "palmare=P7" & vbLf & "password=x" & vbLf)
            ' A file missing keys makes ReadFileINI return False, yet the keys it holds are
            ' applied, with a backslash added to the computer path. The activation code and the
            ' waiter keep ABC and 1.
            Assert.False(UtilityFiles.ReadFileINI(h.WorkDir & "short.ini"))
            Assert.Equal(New String() {h.PcDir & "altro\", "P7", "x", "ABC", "1"}, {COMPUTER_NAME, CODICE_PALMARE, PASSWD, COD_ATTIVAZIONE, CAMERIERE})
            ' A missing file also returns False.
            Assert.False(UtilityFiles.ReadFileINI(h.WorkDir & "none.ini"))
        End Using
    End Sub

    <Fact>
    Public Sub VariantPricesFollowTheirStateOnAHalfPortion()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              main.Tav1.PerformClick()
                              Dim c = Handheld.Comanda()
                              c.btnCucina.PerformClick()
                              c.btnPiattoCucina_2.PerformClick()
                              Handheld.Tap(c.ListaPiatti, 1)
                              ' Dimezza on the menu adds Carbonara as a half portion, and Invia
                              ' then shows the list.
                              c.btn_Dimezza.PerformClick()
                              c.btnInvia.PerformClick()
                              Assert.Equal("1/2", c.listaPietanze.Items(0).SubItems(10).Text)
                              Handheld.Tap(c.listaPietanze, 0)
                              c.btnVariante.PerformClick()
                              Handheld.Tap(c.ListaVariantiDisp, 0)
                              Dim price As Func(Of Decimal) = Function() CDec(c.listaPietanze.Items(0).SubItems(9).Text)
                              Dim total As Func(Of Decimal) = Function() CDec(c.lblTotaleConto.Text)
                              Dim startPrice As Decimal = price(), startTotal As Decimal = total()
                              ' Parmigiano costs 1,00; on half a portion 0,50, and a Senza counts twice (config "S").
                              For Each [step] In {Tuple.Create(c.btnVariantePiu, 0.5D), Tuple.Create(c.btnVarianteMeno, -0.5D),
                                                  Tuple.Create(c.btnVarianteClear, 0D), Tuple.Create(c.btnVariantePiu, 0.5D), Tuple.Create(c.btnVarianteClear, 0D)}
                                  ' Each step is checked against the starting price, not the
                                  ' previous one, so the price follows the variant's current
                                  ' state. Meno after Piu moves it by 1,00 in one step, and Clear
                                  ' brings it back exactly. The line price and the total move by
                                  ' the same amount because this is the only line.
                                  [step].Item1.PerformClick()
                                  Assert.Equal(startPrice + [step].Item2, price())
                                  Assert.Equal(startTotal + [step].Item2, total())
                              Next
                          End Sub)
        End Using
    End Sub

End Class
