' Keeps the handheld's local SQL Server CE database (cnTalrenia) in step with text files exchanged
' through a share whose path starts with COMPUTER_NAME. LoadFileANAGS copies a file split into
' "[SECTION]" blocks, empties the local tables and passes each data line to the LoadSection*
' worker for its block; LoadFileTavoli later refreshes existing table rows through
' UpdateSectionTavoli, guarded by marker files and by the [TIME] counter that SetProgUpdate only
' lets grow. Outbound, SaveComandaToFile and SaveChiusuraToFile write semicolon-separated files
' into DIR_WORK_CE and hand them to UtilityFiles.CopyCEPC. The remaining methods read or set
' single columns of tavoli or load config into global settings, so they rely on a full load having
' filled those tables first.
Imports System.Data.SqlServerCe
Imports System.IO

Public Class Tavoli
    ''' <summary>
    ''' Reader shared by the queries in SaveComandaToFile; each query disposes it before the field
    ''' is pointed at the next reader.
    ''' </summary>
    Private drTavoli As SqlCeDataReader = Nothing
    Public drTalreniaOrdini As SqlCeDataReader = Nothing

#Region "Interface File System"

    ''' <summary>
    ''' Full reload. Returns True only when the whole file has been read and every worker call has
    ''' succeeded. Returns False on a missing computer name, a missing source file, a failed row or
    ''' any exception.
    ''' </summary>
    Public Function LoadFileANAGS() As Boolean

        Dim cmd As SqlCeCommand
        Dim fileName, sLine As String
        Dim title As String = ""
        Dim fileToRead As String
        Dim sr As StreamReader
        Dim numLine As Integer = 0

        ' Both ends use the same file name: the local working copy is under DIR_WORK_CE and the
        ' source is under the COMPUTER_NAME prefix.
        fileName = DIR_WORK_CE & FILE_ART_PC
        sr = Nothing
        Cursor.Current = Cursors.WaitCursor

        Try

            ' Without a computer name no source path can be built, so nothing is deleted or
            ' copied.
            If COMPUTER_NAME = "" Then
                MsgBox("E' necessario inserire in nome del computer. Trasferimento non effettuato!", MsgBoxStyle.Critical)
                Return False
            End If

            fileToRead = COMPUTER_NAME & FILE_ART_PC

            ' This check runs before anything is deleted, so a missing source leaves the local
            ' working copy and the tables untouched.
            If Not File.Exists(fileToRead) Then
                MessageBox.Show("Segnale assente. Riprovare", "Loading....")
                Return False
            End If

            ' File.Copy without the overwrite flag throws if the target exists, so the old working
            ' copy is removed first. File.Delete does not throw when the file is absent.
            File.Delete(fileName)

            File.Copy(fileToRead, fileName)

            sr = New StreamReader(fileName)

            ' All seven tables are emptied before the first line is parsed, and no transaction
            ' wraps these deletes and the inserts that follow. If a later row fails, the tables
            ' keep only the rows inserted up to that point.
            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from tavoli"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from comande"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from portate"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from piatti"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from varianti"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from camerieri"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = "delete from config"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            ' Priming read. The loop below ends when ReadLine returns Nothing at end of file.
            sLine = sr.ReadLine()

            While Not sLine Is Nothing

                '---------------
                Select Case (sLine)

                    Case "[TIME]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[TAVOLI]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[PORTATE]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[PIATTI]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[VARIANTI]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[CAMERIERI]"
                        title = sLine
                        sLine = sr.ReadLine()

                    Case "[CONFIG]"
                        title = sLine
                        sLine = sr.ReadLine()

                End Select

                ' Dispatches on the current section. Lines before the first recognised header
                ' leave title empty and are skipped. Text that looks like an unknown header is
                ' treated as a data row.
                Select Case title

                    Case "[TIME]"

                        ' Takes the text before the first ';' as a Double and writes it through
                        ' ResetProgUpdate whether or not it is greater than the stored value. The
                        ' refresh path only accepts increases. The Boolean result is not checked
                        ' here.
                        ResetProgUpdate(CDbl(sLine.Substring(0, sLine.IndexOf(";"))))

                    Case "[TAVOLI]"
                        ' numLine counts only [TAVOLI] rows, starting at 1, and becomes the table
                        ' codice. The third row under [TAVOLI] is inserted with codice 3.
                        numLine += 1
                        If Not LoadSectionTavoli(sLine, numLine) Then
                            ' Closing here and again in Finally is harmless, because closing a
                            ' StreamReader twice has no further effect.
                            sr.Close()
                            Return False
                        End If

                    Case "[PORTATE]"
                        If Not LoadSectionPortate(sLine) Then
                            sr.Close()
                            Return False
                        End If

                    Case "[PIATTI]"
                        If Not LoadSectionPiatti(sLine) Then
                            sr.Close()
                            Return False
                        End If

                    Case "[VARIANTI]"
                        If Not LoadSectionVarianti(sLine) Then
                            sr.Close()
                            Return False
                        End If

                    Case "[CAMERIERI]"
                        If Not LoadSectionCamerieri(sLine) Then
                            sr.Close()
                            Return False
                        End If

                    Case "[CONFIG]"
                        If Not LoadSectionConfig(sLine) Then
                            sr.Close()
                            Return False
                        End If

                End Select

                '---------------
                sLine = sr.ReadLine()

            End While
            sr.Close()

            ' Sets the return value through the function name. Control then passes through Finally
            ' before the function returns True.
            LoadFileANAGS = True
            Cursor.Current = Cursors.Default
        Catch eSql As SqlCeException
            ' SqlCeException is listed before the general Exception so database errors reach
            ' ShowErrors. Everything else is shown in a plain message box.
            TalreniaData.ShowErrors(eSql)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Return False
        Finally
            ' On every path, early returns included, the copy is closed and the cursor restored.
            If sr IsNot Nothing Then sr.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Lighter refresh that updates tavoli rows in place. Returns False when the computer name is
    ''' empty, when flagSemaforo is True and the PC's marker file exists, when the source file is
    ''' missing, or when an exception is logged. Returns True once the loop ends, including the
    ''' early Exit While cases.
    ''' </summary>
    Public Function LoadFileTavoli(ByVal flagSemaforo As Boolean) As Boolean

        Dim sLine As String

        Dim title As String = ""
        Dim fileToRead As String
        Dim fileToCopy As String
        Dim fileSemaforo As String
        Dim fileSemaforoPalm As String
        Dim sr As StreamReader
        Dim numLine As Integer = 0

        sr = Nothing
        Dim sw As FileStream = Nothing

        Cursor.Current = Cursors.WaitCursor

        Try
            If COMPUTER_NAME = "" Then
                Return False
            End If

            ' The source is read from the share and copied into DIR_WORK_CE, where it is parsed.
            fileToRead = COMPUTER_NAME & FILE_TAVOLI_PC
            fileToCopy = DIR_WORK_CE & FILE_TAVOLI_PC

            fileSemaforo = COMPUTER_NAME & FILE_SEMAFORO_PC
            ' The handheld's own marker name ends with CODICE_PALMARE, so each device has a
            ' separate file next to the PC's marker.
            fileSemaforoPalm = COMPUTER_NAME & FILE_SEMAFORO_PALM & CODICE_PALMARE

            ' When flagSemaforo is False the PC's marker is ignored and the refresh goes ahead.
            If flagSemaforo Then
                If File.Exists(fileSemaforo) Then
                    Return False
                End If
            End If

            ' The marker is created empty and closed at once; only its existence matters. It
            ' exists only around the copy below. On the missing-source return it is left in place.
            sw = File.Create(fileSemaforoPalm)
            sw.Close()

            If Not File.Exists(fileToRead) Then
                MessageBox.Show("Segnale assente. Riprovare", "Loading....")
                Return False
            End If

            ' Uses the overwrite flag, so no prior delete is needed here, unlike LoadFileANAGS.
            File.Copy(fileToRead, fileToCopy, True)

            ' A failure to remove the marker is swallowed so that it cannot stop the refresh.
            Try
                File.Delete(fileSemaforoPalm)
            Catch ex As Exception

            End Try

            sr = New StreamReader(fileToCopy)

            sLine = sr.ReadLine()

            While Not sLine Is Nothing

                '---------------
                Select Case (sLine)

                    ' Only [TIME] and [TAVOLI] are recognised here. Any other header line is
                    ' treated as a data row of the current section.
                    Case "[TIME]"

                        title = sLine
                        sLine = sr.ReadLine()


                    Case "[TAVOLI]"

                        title = sLine
                        sLine = sr.ReadLine()

                End Select

                Select Case title
                    Case "[TIME]"


                        ' The refresh goes ahead only if the file's counter is greater than the
                        ' stored one. If the stored value is 15 and the file has 15, SetProgUpdate
                        ' returns False and no table rows are applied. If the stored value is 14,
                        ' it becomes 15 and the rows follow. [TIME] must come before [TAVOLI] for
                        ' this check to take effect.
                        If Not SetProgUpdate(CDbl(sLine.Substring(0, sLine.IndexOf(";")))) Then
                            Exit While
                        End If


                    Case "[TAVOLI]"

                        ' The first failing row stops the loop. Rows updated before it stay
                        ' changed, and the function still returns True.
                        If Not UpdateSectionTavoli(sLine) Then
                            Exit While
                        End If

                End Select

                '---------------
                sLine = sr.ReadLine()

            End While
            sr.Close()

            ' The working copy is removed only after a complete pass. Exception paths leave it in
            ' DIR_WORK_CE.
            File.Delete(fileToCopy)
            Return True

        Catch eSql As SqlCeException
            ' Errors on this path are appended to the log file rather than shown to the user. The
            ' file is created on first use.
            Dim fLog As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                fLog = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                fLog = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            fLog.WriteLine(eSql.Message)
            fLog.Close()

            Return False

        Catch ex As Exception
            Dim fLog As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                fLog = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                fLog = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            fLog.WriteLine(ex.Message)
            fLog.Close()

            Return False

        Finally

            ' Finally closes the copy and restores the cursor on every path, early returns included.
            If sr IsNot Nothing Then sr.Close()
            Cursor.Current = Cursors.Default

        End Try


    End Function

    ''' <summary>
    ''' Writes the counter to every row of codici, because there is no WHERE clause, and does not
    ''' compare it with the current value. Any exception is shown and gives False.
    ''' </summary>
    Public Function ResetProgUpdate(ByVal id_update As Double) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String


        Try

            sSql = "UPDATE codici set id_update = " & id_update

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Monotonic guard for LoadFileTavoli. Reads id_update from the first codici row, treats NULL
    ''' as 0, and stores the new value only when it is strictly greater. Returns True when it stores
    ''' and False when it does not or when an error occurs.
    ''' </summary>
    Public Function SetProgUpdate(ByVal new_id_update As Double) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim cmdSelect As SqlCeCommand = Nothing
        Dim drSelect As SqlCeDataReader = Nothing
        Dim current_id_update As Double


        Try

            sSql = "SELECT id_update from codici"
            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)


            drSelect = cmdSelect.ExecuteReader

            ' The result of Read is not checked. With no row in codici, IsDBNull throws, the catch
            ' shows the message, and the result is False.
            drSelect.Read()
            If drSelect.IsDBNull(0) Then
                current_id_update = 0
            Else
                current_id_update = CDbl(drSelect.GetValue(0))
            End If

            If current_id_update < new_id_update Then
                sSql = "UPDATE codici set id_update = " & new_id_update

                cmd = cnTalrenia.CreateCommand()
                cmd.CommandText = sSql
                cmd.ExecuteNonQuery()
                cmd.Dispose()

                Return True
            Else
                Return False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Return False
        Finally
            ' Runs on every exit, including both Returns above, so the reader is always released
            ' before the connection is used again.
            If drSelect IsNot Nothing Then drSelect.Dispose()
            If cmdSelect IsNot Nothing Then cmdSelect.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Expects a date in the first 10 characters and a time in characters 11 to 18, for example the
    ''' layout "dd/MM/yyyy HH:mm:ss", both parsed with CDate. A shorter line makes Substring throw,
    ''' which the catch turns into False.
    ''' </summary>
    Public Function SetDateTimePPC(ByVal line As String) As Boolean

        Try

            ' The parsed values are also stored in the globals DATAPC and ORAPC, whatever the
            ' outcome of the comparison below.
            DATAPC = CDate(line.Substring(0, 10))
            ORAPC = CDate(line.Substring(11, 8))

            ' The date and the time of day are compared separately. The device clock is moved when
            ' either one is behind, and assigning Today and TimeOfDay sets the system date and
            ' time. Returns True only when the clock was set.
            If (Today < DATAPC) Or (TimeOfDay < ORAPC) Then
                Today = DATAPC
                TimeOfDay = ORAPC
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the capacity of a table. A NULL column gives 1, and any error gives 0.
    ''' </summary>
    Public Function GetMaxCoperti(ByVal cod_tavolo As String) As Integer

        Try

            'Leggiamo i valori dal database
            Dim cmdSelect As SqlCeCommand = Nothing
            Dim drSelect As SqlCeDataReader = Nothing
            Dim sSql As String
            Dim max_coperti As Integer

            sSql = "SELECT max_coperti from tavoli where codice = @codice"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.Parameters.Add(New SqlCeParameter("@codice", cod_tavolo))


            drSelect = cmdSelect.ExecuteReader

            ' When no row has this codice, Read returns False, IsDBNull throws, and the general
            ' catch returns 0.
            drSelect.Read()

            If drSelect.IsDBNull(0) Then

                max_coperti = 1
            Else

                max_coperti = CInt(drSelect.GetValue(0))

            End If

            drSelect.Dispose()
            cmdSelect.Dispose()

            Return max_coperti

        Catch ex As SqlCeException
            TalreniaData.ShowErrors(ex)
            Return 0
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return 0
        Finally
            ' Resets the wait cursor on every path, even though this method never sets it.
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Returns the cover count of a table. When num_coperti has not been set (NULL), it falls back
    ''' to the capacity from GetMaxCoperti. Errors give -1, which callers can tell apart from
    ''' GetMaxCoperti's 0.
    ''' </summary>
    Public Function GetNumCoperti(ByVal cod_tavolo As String) As Integer

        Try

            'Leggiamo i valori dal database
            Dim cmdSelect As SqlCeCommand = Nothing
            Dim drSelect As SqlCeDataReader = Nothing
            Dim sSql As String
            Dim num_coperti As Integer

            sSql = "SELECT num_coperti from tavoli where codice = @codice"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.Parameters.Add(New SqlCeParameter("@codice", cod_tavolo))


            drSelect = cmdSelect.ExecuteReader

            drSelect.Read()

            If drSelect.IsDBNull(0) Then

                ' GetMaxCoperti opens its own reader on cnTalrenia while this reader is still
                ' open.
                num_coperti = GetMaxCoperti(cod_tavolo)
            Else

                num_coperti = CInt(drSelect.GetValue(0))

            End If

            drSelect.Dispose()
            cmdSelect.Dispose()

            Return num_coperti

        Catch ex As SqlCeException
            TalreniaData.ShowErrors(ex)
            Return -1
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return -1
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Returns the bill as text with a comma decimal separator. NULL gives "0,0" and errors give
    ''' "-1".
    ''' </summary>
    Public Function GetContoTavolo(ByVal cod_tavolo As String) As String

        Try

            'Leggiamo i valori dal database
            Dim cmdSelect As SqlCeCommand = Nothing
            Dim drSelect As SqlCeDataReader = Nothing
            Dim sSql As String
            Dim conto As String

            sSql = "SELECT conto from tavoli where codice = @codice"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.Parameters.Add(New SqlCeParameter("@codice", cod_tavolo))


            drSelect = cmdSelect.ExecuteReader

            drSelect.Read()

            If drSelect.IsDBNull(0) Then

                conto = "0,0"
            Else

                ' Formats to two decimals and then turns any '.' into ','. For example, 12.5
                ' becomes "12.50" and then "12,50". Where the culture already uses a comma,
                ' Replace changes nothing.
                conto = Format(drSelect.GetValue(0), "0.00").Replace(".", ",")

            End If

            drSelect.Dispose()
            cmdSelect.Dispose()

            Return conto

        Catch ex As SqlCeException
            TalreniaData.ShowErrors(ex)
            Return "-1"
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return "-1"
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Function

#End Region

#Region "Interface Ordinazioni"

    ''' <summary>
    ''' Sends a table-closing record to the PC: the table's numreg and the new state, written to a
    ''' local file and then copied to the share.
    ''' </summary>
    Public Function SaveChiusuraToFile(ByVal cod_tavolo As Integer, ByVal stato_tavolo As Integer) As Boolean

        ' The name is built from day, hour, minute, second and millisecond without zero padding.
        ' Day 1 at hour 12 and day 11 at hour 2 both start "CMD112", so names from different
        ' moments can coincide.
        Dim nomeFile As String = "CMD" + Now.Day.ToString + Now.Hour.ToString + Now.Minute.ToString + Now.Second.ToString + Now.Millisecond.ToString + ".txt"

        Dim cmdSelect As SqlCeCommand = Nothing
        Dim drSelect As SqlCeDataReader = Nothing
        Dim sSql As String
        Dim sLine As String

        ' This query and Read run outside the Try below, so a database error here reaches the
        ' caller instead of the handlers in this method.
        sSql = "Select numreg from tavoli where codice = " & cod_tavolo
        cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
        drSelect = cmdSelect.ExecuteReader
        ' The result of Read is not checked. If no table matches, GetValue throws inside the Try
        ' and the method returns False.
        drSelect.Read()

        Try

            Dim sw As StreamWriter
            sw = File.CreateText(DIR_WORK_CE & nomeFile)

            ' File layout: the activation code in brackets, then the [CHIUSURA] header, then
            ' numreg and state on separate lines, each followed by ';'.
            sw.WriteLine("[" & COD_ATTIVAZIONE & "]")
            sw.WriteLine("[CHIUSURA]")

            sLine = drSelect.GetValue(0).ToString & ";"
            sw.WriteLine(sLine)

            sLine = stato_tavolo & ";"
            sw.WriteLine(sLine)

            sw.Close()

            ' If CopyCEPC reports failure, the file stays in DIR_WORK_CE and False is returned.
            If Not UtilityFiles.CopyCEPC(DIR_WORK_CE & nomeFile, COMPUTER_NAME & nomeFile, True, ModVar.SENDNOWAIT) Then
                Return False
            End If

            ' The local file is removed only after a successful copy.
            File.Delete(DIR_WORK_CE & nomeFile)


            Return True

        Catch ex As SqlCeException

            TalreniaData.ShowErrors(ex)
            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TalreniaData")
            Return False
        Finally
            ' The reader and the command were created before Try, so both are set here on every
            ' path that reaches Try.
            drSelect.Dispose()
            cmdSelect.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Sends one order to the PC and then removes it locally. It writes a [COMANDE] block and a
    ''' [VARIANTI] block, copies the file, and only then deletes the order's piatti_varianti and
    ''' comande rows, so a failed send keeps the local data.
    ''' </summary>
    Public Function SaveComandaToFile(ByVal cod_comanda As Integer) As Boolean

        Dim nomeFile As String = "CMD" + Now.Day.ToString + Now.Hour.ToString + Now.Minute.ToString + Now.Second.ToString + Now.Millisecond.ToString + ".txt"

        Dim cmdSelect As SqlCeCommand = Nothing
        Dim sSql As String
        Dim sLine As String
        Dim sw As StreamWriter = Nothing

        Try

            Dim numCols As Int32
            Dim countCol As Int32

            sw = File.CreateText(DIR_WORK_CE & nomeFile)

            ' recupera la comanda
            sSql = " Select c.cod_palmare, t.numreg, c.cod_cameriere, t.num_coperti, c.cod_piatto, " & _
                   " c.quantita, c.prog, c.attesa " & _
                   " from comande c, tavoli t, piatti p, portate po " & _
                   " where c.cod_tavolo = t.codice " & _
                   " and c.codice = " & cod_comanda & _
                   " and c.cod_piatto = p.codice and p.cod_portata = po.codice order by c.ordine asc"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            drTavoli = cmdSelect.ExecuteReader

            numCols = drTavoli.FieldCount()
            countCol = 0

            sw.WriteLine("[" & COD_ATTIVAZIONE & "]")
            sw.WriteLine("[COMANDE]")

            While drTavoli.Read

                sLine = ""

                ' Serialises one row. The first column has no leading ';', every later column is
                ' preceded by ';', a NULL gives an empty field, and one more ';' is appended at
                ' the end. For example, P1, 7, 3, 4, 21, 2, 1, NULL gives "P1;7;3;4;21;2;1;;".
                While countCol < numCols

                    If countCol = 0 Then
                        ' il primo dato sempre obbligatorio non va aggiunto il ";"

                        If Not drTavoli.IsDBNull(countCol) Then
                            sLine = drTavoli.GetValue(countCol).ToString
                        Else
                            sLine = ""
                        End If

                    Else
                        If Not drTavoli.IsDBNull(countCol) Then
                            ' patch per gestire la mezza porzione trattata come virgola anziché punto
                            If drTavoli.GetValue(countCol).ToString.Trim = "0,5" Then
                                sLine = sLine & ";1/2"
                            Else
                                sLine = sLine & ";" & drTavoli.GetValue(countCol).ToString.Trim
                            End If

                        Else
                            sLine = sLine & ";"
                        End If
                    End If

                    countCol += 1

                End While

                ' nel palmare va aggiunto un ";"
                sLine = sLine & ";"

                sw.WriteLine(sLine)

                sLine = ""
                ' Resets the column index, because the inner loop ends with it equal to numCols.
                countCol = 0

            End While

            ' Disposed before drTavoli is pointed at the next reader.
            drTavoli.Dispose()
            cmdSelect.Dispose()

            ' Six columns per variant: numreg, prog, cod_variante, stato, descrizione,
            ' cod_portata. A variant is matched to its order line through cod_piatto and prog.
            ' With no ORDER BY, rows come in whatever order the engine returns.
            sSql = " Select t.numreg, p.prog, p.cod_variante, p.stato, v.descrizione, c.cod_portata " & _
                   " from comande c, piatti_varianti p, tavoli t, varianti v " & _
                   " where c.codice = p.cod_comanda " & _
                   " and c.cod_tavolo = t.codice " & _
                   " and c.cod_piatto = p.cod_piatto " & _
                   " and p.cod_piatto = V.cod_piatto " & _
                   " and p.cod_variante = v.codice " & _
                   " and c.prog = p.prog " & _
                   " and c.codice = " & cod_comanda

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)

            drTavoli = cmdSelect.ExecuteReader

            numCols = drTavoli.FieldCount()
            countCol = 0


            ' The [VARIANTI] header is written even when the order has no variants.
            sw.WriteLine("[VARIANTI]")

            While drTavoli.Read
                sLine = ""
                While countCol < numCols

                    If countCol = 0 Then
                        ' il primo dato sempre obbligatorio non va aggiunto il ";"

                        If Not drTavoli.IsDBNull(countCol) Then
                            sLine = drTavoli.GetValue(countCol).ToString
                        Else
                            sLine = ""
                        End If

                    Else
                        If Not drTavoli.IsDBNull(countCol) Then
                            sLine = sLine & ";" & drTavoli.GetValue(countCol).ToString.Trim
                        Else
                            sLine = sLine & ";"
                        End If
                    End If

                    countCol += 1

                End While

                ' nel palmare va aggiunto un ";"
                sLine = sLine & ";"

                sw.WriteLine(sLine)

                sLine = ""
                countCol = 0

            End While

            ' The writer is closed before the copy so the file on disk is complete. Finally then
            ' closes it again, which is harmless.
            sw.Close()
            drTavoli.Dispose()
            cmdSelect.Dispose()


            ' On a failed copy the method returns before any local delete, and the file stays in
            ' DIR_WORK_CE.
            If Not UtilityFiles.CopyCEPC(DIR_WORK_CE & nomeFile, COMPUTER_NAME & nomeFile, True, ModVar.SENDNOWAIT) Then
                Return False
            End If

            ' Svuotiamo la tabella delle varianti per il piatto

            sSql = " delete from piatti_varianti where cod_comanda = " & cod_comanda

            ' The DELETE is run through ExecuteReader. The rows are removed when it executes, and
            ' the reader is only disposed.
            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            drTavoli = cmdSelect.ExecuteReader
            drTavoli.Dispose()
            cmdSelect.Dispose()

            sSql = " delete from comande where codice = " & cod_comanda

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            drTavoli = cmdSelect.ExecuteReader

            ' The local file is removed after the order's rows are deleted.
            File.Delete(DIR_WORK_CE & nomeFile)

            drTavoli.Dispose()
            cmdSelect.Dispose()

            Return True

        Catch ex As SqlCeException
            TalreniaData.ShowErrors(ex)
            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TalreniaData")
            Return False
        Finally
            ' Closes the writer on the error paths as well.
            If sw IsNot Nothing Then sw.Close()
        End Try

    End Function


#End Region

#Region "Workers Load Function"

    ''' <summary>
    ''' Inserts one tavoli row. The line holds six fields, each ending with ';': numreg,
    ''' descrizione, stato, max_coperti, cod_cameriere, prenotazione. codice comes from the caller's
    ''' row count, and data and ora from the device clock.
    ''' </summary>
    Private Function LoadSectionTavoli(ByVal line As String, ByVal codice As Integer) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim numreg As Integer
        Dim stato As Integer = 0
        Dim max_coperti As String = ""
        Dim descrizione As String = ""
        Dim cod_cameriere As String = ""
        Dim prenotazione As String = ""

        Try

            ' Parsing takes the text before the first ';' and then keeps the rest with
            ' Substring(pos + 1, Length - (fieldLength + 1)). For "12;Sala;0;4;3;;" (15
            ' characters), numreg is 12 and the rest is Substring(3, 12), which is "Sala;0;4;3;;".
            ' A missing ';' makes IndexOf return -1 and Substring throw.
            numreg = CInt(line.Substring(0, line.IndexOf(";")).Trim)
            ' The length uses the converted value's text, so it must be exactly as long as the raw
            ' field. Leading zeros or spaces, as in " 012;", make Substring run past the end and
            ' the row fails into the catch.
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (numreg.ToString.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            stato = CInt(line.Substring(0, line.IndexOf(";")).Trim)
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (stato.ToString.Length + 1)).Trim

            max_coperti = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (max_coperti.Length + 1)).Trim

            cod_cameriere = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_cameriere.Length + 1)).Trim

            prenotazione = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (prenotazione.Length + 1)).Trim

            ' descrizione, max_coperti, cod_cameriere and prenotazione go in as parameters.
            ' codice, stato, numreg and the clock values are placed directly in the SQL text, with
            ' Today() converted by the current culture.
            sSql = "INSERT INTO tavoli (codice, descrizione, stato, max_coperti, cod_cameriere, prenotazione, numreg, data, ora ) VALUES (" & codice & ",@descrizione," & stato & ",@max_coperti,@cod_cameriere,@prenotazione," & numreg & ",'" & Today() & "','" & Format$(TimeOfDay, "HH:mm:ss") & "')"

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
            cmd.Parameters.Add(New SqlCeParameter("@max_coperti", max_coperti))
            cmd.Parameters.Add(New SqlCeParameter("@cod_cameriere", cod_cameriere))
            cmd.Parameters.Add(New SqlCeParameter("@prenotazione", prenotazione))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            ' Log line format: codice twice, descrizione, then ":" and the error message.
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Like LoadSectionTavoli but with a seventh field, conto, and it updates instead of inserting.
    ''' The target row is chosen by numreg, so a numreg not in tavoli changes no rows and still
    ''' returns True. Errors are only logged, never shown.
    ''' </summary>
    Private Function UpdateSectionTavoli(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim numreg As Integer
        Dim stato As Integer = 0
        Dim max_coperti As String = ""
        Dim descrizione As String = ""
        Dim cod_cameriere As String = ""
        Dim prenotazione As String = ""
        Dim conto As String = "0.0"

        Try

            numreg = CInt(line.Substring(0, line.IndexOf(";")).Trim)
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (numreg.ToString.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            stato = CInt(line.Substring(0, line.IndexOf(";")).Trim)
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (stato.ToString.Length + 1)).Trim

            max_coperti = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (max_coperti.Length + 1)).Trim

            cod_cameriere = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_cameriere.Length + 1)).Trim

            prenotazione = line.Substring(0, line.IndexOf(";")).Trim
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (prenotazione.Length + 1)).Trim

            ' Replace swaps one character for another, so the length stays the same and the
            ' arithmetic on the next line still holds. For example, "12,50" becomes "12.50".
            conto = line.Substring(0, line.IndexOf(";")).Trim.Replace(",", ".")
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (conto.Length + 1)).Trim

            sSql = "UPDATE tavoli set "
            sSql = sSql & "descrizione=@descrizione"
            sSql = sSql & ",stato=" & stato
            sSql = sSql & ",max_coperti=@max_coperti"
            sSql = sSql & ",cod_cameriere=@cod_cameriere"
            sSql = sSql & ",prenotazione=@prenotazione"
            sSql = sSql & ",data='" & Today() & "'"
            sSql = sSql & ",ora='" & Format$(TimeOfDay, "HH:mm:ss") & "'"
            sSql = sSql & ",conto=@conto"
            sSql = sSql & " where numreg = " & numreg

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
            cmd.Parameters.Add(New SqlCeParameter("@max_coperti", max_coperti))
            cmd.Parameters.Add(New SqlCeParameter("@cod_cameriere", cod_cameriere))
            cmd.Parameters.Add(New SqlCeParameter("@prenotazione", prenotazione))
            cmd.Parameters.Add(New SqlCeParameter("@conto", conto))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch eSql As SqlCeException
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            ' Logs numreg twice because this row has no separate codice.
            sw.WriteLine(numreg & ";" & numreg & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(numreg & ";" & numreg & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one portate row from four ';'-ended fields, all passed as strings.
    ''' </summary>
    Private Function LoadSectionPortate(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim codice As String = ""
        Dim descrizione As String = ""
        Dim cod_menu As String = ""
        Dim ordine As String = ""

        Try

            ' The values are not trimmed here, so the field length matches the raw text exactly
            ' and any spaces inside a field are stored as they are.
            codice = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (codice.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            cod_menu = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_menu.Length + 1)).Trim

            ordine = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (ordine.Length + 1)).Trim

            sSql = "INSERT INTO portate (codice, descrizione, cod_menu, ordine ) VALUES (@codice,@descrizione,@cod_menu,@ordine)"

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.Parameters.Add(New SqlCeParameter("@codice", codice))
            cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
            cmd.Parameters.Add(New SqlCeParameter("@cod_menu", cod_menu))
            cmd.Parameters.Add(New SqlCeParameter("@ordine", ordine))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one piatti row from eight ';'-ended fields. prezzo switches its decimal comma to a
    ''' dot. ordine is converted to Integer, and its text must match the raw field for the Substring
    ''' arithmetic to hold.
    ''' </summary>
    Private Function LoadSectionPiatti(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim codice As String = ""
        Dim descrizione As String = ""
        Dim prezzo As String = ""
        Dim cod_portata As String = ""
        Dim campo5 As String = ""
        Dim campo6 As String = ""
        Dim cod_menu As String = ""
        Dim ordine As Integer = 0

        Try

            codice = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (codice.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            prezzo = line.Substring(0, line.IndexOf(";")).Replace(",", ".")
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (prezzo.Length + 1)).Trim

            cod_portata = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_portata.Length + 1)).Trim

            ' campo5 and campo6 are parsed only to move past their positions. Neither is written
            ' to the table.
            campo5 = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (campo5.Length + 1)).Trim

            campo6 = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (campo6.Length + 1)).Trim

            cod_menu = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_menu.Length + 1)).Trim

            ordine = CInt(line.Substring(0, line.IndexOf(";")))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (ordine.ToString.Length + 1)).Trim

            sSql = "INSERT INTO piatti (codice, descrizione, prezzo, cod_menu, cod_portata, ordine) VALUES (@codice,@descrizione,@prezzo,@cod_menu,@cod_portata," & ordine & ")"

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.Parameters.Add(New SqlCeParameter("@codice", codice))
            cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
            cmd.Parameters.Add(New SqlCeParameter("@prezzo", prezzo))
            cmd.Parameters.Add(New SqlCeParameter("@cod_menu", cod_menu))
            cmd.Parameters.Add(New SqlCeParameter("@cod_portata", cod_portata))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts the variant once for each dish whose cod_portata matches. For course 2 with dishes
    ''' 21 and 22, two varianti rows share codice and differ in cod_piatto. [PIATTI] must come
    ''' before [VARIANTI] in the file, because LoadFileANAGS empties piatti first and no matching
    ''' dish means no rows, with True still returned.
    ''' </summary>
    Private Function LoadSectionVarianti(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim cmdSelect As SqlCeCommand = Nothing
        Dim drSelect As SqlCeDataReader = Nothing
        Dim sSql As String
        Dim codice As String = ""
        Dim descrizione As String = ""
        Dim cod_portata As String = ""
        Dim prezzo As String = ""

        Try

            codice = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (codice.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            prezzo = line.Substring(0, line.IndexOf(";")).Replace(",", ".")
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (prezzo.Length + 1)).Trim

            cod_portata = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (cod_portata.Length + 1)).Trim

            sSql = "select codice from piatti where cod_portata = @cod_portata"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.Parameters.Add(New SqlCeParameter("@cod_portata", cod_portata))
            ' The select reader stays open while the inserts below run on the same connection.
            drSelect = cmdSelect.ExecuteReader

            While drSelect.Read

                sSql = "INSERT INTO varianti (codice, descrizione, cod_piatto, prezzo ) VALUES (@codice,@descrizione,@cod_piatto,@prezzo)"

                cmd = cnTalrenia.CreateCommand()
                cmd.CommandText = sSql
                cmd.Parameters.Add(New SqlCeParameter("@codice", codice))
                cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
                cmd.Parameters.Add(New SqlCeParameter("@cod_piatto", drSelect.GetValue(0).ToString))
                cmd.Parameters.Add(New SqlCeParameter("@prezzo", prezzo))
                cmd.ExecuteNonQuery()
                cmd.Dispose()

            End While

            drSelect.Dispose()
            cmdSelect.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one waiter row from two ';'-ended fields.
    ''' </summary>
    Private Function LoadSectionCamerieri(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim codice As String = ""
        Dim descrizione As String = ""

        Try

            codice = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (codice.Length + 1)).Trim

            descrizione = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (descrizione.Length + 1)).Trim

            sSql = "INSERT INTO camerieri (codice, descrizione ) VALUES (@codice,@descrizione)"

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            cmd.Parameters.Add(New SqlCeParameter("@codice", codice))
            cmd.Parameters.Add(New SqlCeParameter("@descrizione", descrizione))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & eSql.Message)
            sw.Close()

            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Dim sw As StreamWriter
            If File.Exists(DIR_WORK_CE & FILE_LOG) Then
                sw = File.AppendText(DIR_WORK_CE & FILE_LOG)
            Else
                sw = File.CreateText(DIR_WORK_CE & FILE_LOG)
            End If
            sw.WriteLine(codice & ";" & codice & ";" & descrizione & ";:" & ex.Message)
            sw.Close()

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts one config row from four ';'-ended fields, converting decimal commas to dots. Every
    ''' [CONFIG] line adds a row, but LoadConfigTavolo reads only the first one returned.
    ''' </summary>
    Private Function LoadSectionConfig(ByVal line As String) As Boolean

        Dim cmd As SqlCeCommand
        Dim sSql As String
        Dim coperto As String = ""
        Dim servizio As String = ""
        Dim mezza_porzione As String = ""
        Dim variante As String = ""

        Try

            coperto = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (coperto.Length + 1)).Trim

            servizio = line.Substring(0, line.IndexOf(";"))
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (servizio.Length + 1)).Trim

            mezza_porzione = line.Substring(0, line.IndexOf(";")).Replace(",", ".")
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (mezza_porzione.Length + 1)).Trim

            variante = line.Substring(0, line.IndexOf(";")).Replace(",", ".")
            line = line.Substring(line.IndexOf(";") + 1, line.Length - (variante.Length + 1)).Trim

            sSql = "INSERT INTO config (coperto, servizio, mezza_porzione, variante ) VALUES (@coperto,@servizio,@mezza_porzione,@variante)"

            cmd = cnTalrenia.CreateCommand()
            cmd.CommandText = sSql
            ' coperto is converted when bound, after parsing. Because Replace keeps the length,
            ' parsing was not affected.
            cmd.Parameters.Add(New SqlCeParameter("@coperto", coperto.Replace(",", ".")))
            cmd.Parameters.Add(New SqlCeParameter("@servizio", servizio))
            cmd.Parameters.Add(New SqlCeParameter("@mezza_porzione", mezza_porzione))
            cmd.Parameters.Add(New SqlCeParameter("@variante", variante))
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "SqlCeData")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies the first config row into the global cost settings. A NULL column leaves its global
    ''' unchanged. An empty table makes IsDBNull throw, so the method returns False with every
    ''' global untouched.
    ''' </summary>
    Public Function LoadConfigTavolo() As Boolean

        Dim cmdSelect As SqlCeCommand = Nothing
        Dim drSelect As SqlCeDataReader = Nothing
        Dim sSql As String

        Try

            sSql = "Select coperto, servizio, mezza_porzione, variante from config"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            drSelect = cmdSelect.ExecuteReader

            drSelect.Read()

            If Not drSelect.IsDBNull(0) Then
                COSTO_COPERTO = CDec(drSelect.GetValue(0))
            End If

            If Not drSelect.IsDBNull(1) Then
                COSTO_PERC_SERVIZIO = CInt(drSelect.GetValue(1))
            End If

            If Not drSelect.IsDBNull(2) Then
                COSTO_PERC_MEZZA_PORZIONE = CInt(drSelect.GetValue(2))
            End If

            If Not drSelect.IsDBNull(3) Then
                ' The comparison is exact and case-sensitive: "S" sets 2, and any other text, "s"
                ' included, sets 1.
                If drSelect.GetValue(3).ToString = "S" Then
                    VARIANTE_NEGATIVA = 2
                Else
                    VARIANTE_NEGATIVA = 1
                End If
            End If

            drSelect.Dispose()
            cmdSelect.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Talrenia")
            Return False
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Sets a table's state and stamps data and ora with the device clock. An unknown codice
    ''' changes no rows and still returns True.
    ''' </summary>
    Public Function SetStatoTavolo(ByVal cod_tavolo As String, ByVal stato As Integer) As Boolean

        Dim cmdSelect As SqlCeCommand = Nothing
        Dim sSql As String

        Try

            sSql = "update tavoli set stato = " & stato & ",data = '" & Today() & "',ora = '" & Format$(TimeOfDay, "HH:mm:ss") & "' where codice = @codice"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.CommandText = sSql
            cmdSelect.Parameters.Add(New SqlCeParameter("@codice", cod_tavolo))
            cmdSelect.ExecuteNonQuery()
            cmdSelect.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TalreniaData")
            Return False
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Stores the cover count. Once it is set, GetNumCoperti returns this value instead of falling
    ''' back to the capacity.
    ''' </summary>
    Public Function SetNumeroCoperti(ByVal cod_tavolo As String, ByVal num_coperti As Integer) As Boolean

        Dim cmdSelect As SqlCeCommand = Nothing
        Dim sSql As String

        Try

            sSql = "update tavoli set num_coperti = " & num_coperti & " where codice = @codice"

            cmdSelect = New SqlCeCommand(sSql, cnTalrenia)
            cmdSelect.CommandText = sSql
            cmdSelect.Parameters.Add(New SqlCeParameter("@codice", cod_tavolo))
            cmdSelect.ExecuteNonQuery()
            cmdSelect.Dispose()

            Return True

        Catch eSql As SqlCeException
            TalreniaData.ShowErrors(eSql)
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TalreniaData")
            Return False
        Finally
        End Try

    End Function

#End Region

End Class
