Option Strict On
Imports System
Imports System.IO

Public Class UtilityFiles
    Public Shared Function CopyCEPC(ByVal sourceFileName As String, ByVal destFileName As String, ByVal flag_delete As Boolean, ByVal flag_modSync As Integer) As Boolean
        Try

            ' File.Copy without overwrite throws if the destination exists, so the old copy is
            ' removed first.
            File.Delete(destFileName)
            File.Copy(sourceFileName, destFileName)

            ' Blocca l'esecuzione fino alla corretta copia del file
            '=====================================================
            If flag_modSync = ModVar.SENDWAIT Then    'Sincrono
                While Not ModVar.COPYFILE
                    If File.Exists(destFileName) Then
                        ModVar.COPYFILE = True
                    End If
                End While
                ' The shared flag is reset so the next synchronous copy waits again.
                ModVar.COPYFILE = False
            End If

            'Cancella il file sorgente
            '======================================
            If flag_delete Then      'Se richiesto
                ' The source is deleted only after the copy has succeeded.
                File.Delete(sourceFileName)
            End If

            Return True
        Catch e As Exception
            ' Any failure, including a missing source, lands here, and the source is then kept.
            MessageBox.Show("Segnale assente. Riprovare", "Invio Comanda")
            Return False
        End Try
    End Function

    Public Shared Function WriteToFileINI(ByVal sourceFileName As String, ByVal item1 As String, ByVal item2 As String, ByVal item3 As String, ByVal item4 As String, ByVal item5 As String, ByVal item6 As String) As Boolean
        Try
            ' CreateText replaces any existing file, so all six keys are always rewritten
            ' together.
            Dim tw As StreamWriter = System.IO.File.CreateText(sourceFileName)
            tw.WriteLine("computer=" & item1)
            tw.WriteLine("palmare=" & item2)
            tw.WriteLine("password=" & item3)
            tw.WriteLine("attivazione=" & item4)
            tw.WriteLine("cameriere=" & item5)
            tw.WriteLine("selezione=" & item6)
            tw.Close()
        Catch e As Exception
            MessageBox.Show("Impossibile aprire " & sourceFileName, "Scrivi File")
            Return False
        End Try
        Return True
    End Function

    ' Legge dati da file di configurazione ini
    '=========================================
    Public Shared Function ReadFileINI(ByVal sourceFileName As String) As Boolean
        Dim sr As StreamReader = Nothing
        Try
            If Not File.Exists(sourceFileName) Then
                Return False
            End If

            ' Crea una stream reader e lo apre per leggere il file
            '=====================================================
            sr = File.OpenText(sourceFileName)
            Dim linea As String

            linea = sr.ReadLine()
            ' Each offset is the length of the key prefix written by WriteToFileINI, e.g.
            ' "computer=" is 9 characters. Lines must come in the same order as written. A missing
            ' or shorter line throws, and the function returns False, though fields read before it
            ' stay set; the file is closed on either path.
            ModVar.COMPUTER_NAME = linea.Substring(9)
            ' As on Conferma, the folder gets its closing "\" so that file names can follow it.
            If ModVar.COMPUTER_NAME <> "" AndAlso Not ModVar.COMPUTER_NAME.EndsWith("\") Then ModVar.COMPUTER_NAME &= "\"
            linea = sr.ReadLine()
            ModVar.CODICE_PALMARE = linea.Substring(8)
            linea = sr.ReadLine()
            ModVar.PASSWD = linea.Substring(9)
            linea = sr.ReadLine()
            ModVar.COD_ATTIVAZIONE = linea.Substring(12)
            linea = sr.ReadLine()
            ModVar.CAMERIERE = linea.Substring(10)
            linea = sr.ReadLine()
            ' "selezione=" is 10 characters. A non-numeric value makes CInt throw, which also
            ' returns False.
            ModVar.TIPO_SELEZIONE = CInt(linea.Substring(10))
            sr.Close()

        Catch e As Exception
            Console.WriteLine("The process failed: {0}", e.ToString())
            Return False
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try
        Return True
    End Function

    Public Shared Sub TextFromFile(ByVal FILE_NAME As String)
        Try

            ' Controlla esistenza file
            '========================
            If Not File.Exists(FILE_NAME) Then      ' Se non esiste
                Console.WriteLine("{0} does not exist.", FILE_NAME)
                Exit Sub
            End If

            ' Crea una stream reader e lo apre per leggere il file
            '=====================================================
            Dim sr As StreamReader = File.OpenText(FILE_NAME)

            'Legge una linea fino alla fine del file
            '========================================
            Dim s As String = sr.ReadLine()
            ' ReadLine returns Nothing only at end of stream, so empty lines are still printed.
            While Not (s Is Nothing)
                Console.WriteLine(s)
                s = sr.ReadLine()
            End While
            Console.WriteLine("The end of the stream has been reached.")
            sr.Close()
        Catch e As Exception
            Console.WriteLine("The process failed: {0}", e.ToString())
        End Try
    End Sub

    ' Scrive file di testo
    '=====================
    Public Shared Sub TextToFile(ByVal FILE_NAME As String, ByVal strValue As String)
        Try
            Dim tw As StreamWriter = System.IO.File.CreateText(FILE_NAME)
            tw.WriteLine(strValue)
            tw.Close()

        Catch e As Exception
            MsgBox("Inserire correttamente la cartella di lavoro", MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
