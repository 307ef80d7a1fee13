' A handheld for one test: its database made from the shipped schema and a PC folder, both in a
' temporary folder; the program started as frmMain starts it; its message boxes answered.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Handheld
    Implements IDisposable

    Public Const ANAGS As String = "[TIME]" & vbLf & "1;" & vbLf &
        "[TAVOLI]" & vbLf & "11;T1;0;4;1;;" & vbLf & "12;T2;0;4;1;;" & vbLf & "13;T3;0;6;2;;" & vbLf & "14;T4;0;2;2;;" & vbLf & "15;T5;0;8;1;;" & vbLf &
        "[PORTATE]" & vbLf & "1;Antipasti;1;1;" & vbLf & "2;Primi;1;2;" & vbLf & "3;Bibite;2;1;" & vbLf &
        "[PIATTI]" & vbLf & "1;Bruschetta;4,50;1;0;0;1;1;" & vbLf & "2;Lasagne;10,00;2;0;0;1;1;" & vbLf & "3;Carbonara;9,00;2;0;0;1;2;" & vbLf & "4;Acqua;2,00;3;0;0;2;1;" & vbLf &
        "[VARIANTI]" & vbLf & "1;Parmigiano;1,00;2;" & vbLf & "2;Peperoncino;0,50;2;" & vbLf &
        "[CAMERIERI]" & vbLf & "1;Mario;" & vbLf & "2;Luca;" & vbLf &
        "[CONFIG]" & vbLf & "2,00;10;30;S;" & vbLf
    ' T1 free, T2 closed, T3 occupied, T4 paying with its bill, T5 booked.
    Public Const TAVOLI As String = "[TIME]" & vbLf & "5;" & vbLf &
        "[TAVOLI]" & vbLf & "11;T1;0;4;1;;0,00;" & vbLf & "12;T2;1;4;1;;0,00;" & vbLf & "13;T3;2;6;2;;42,00;" & vbLf &
        "14;T4;3;2;2;;25,50;" & vbLf & "15;T5;4;8;1;Rossi;0,00;" & vbLf

    Public ReadOnly WorkDir As String
    Public ReadOnly PcDir As String
    Public ReadOnly Answers As New Queue(Of MsgBoxResult)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents watcher As New Timer With {.Interval = 50}

    Public Sub New()
        WorkDir = Path.Combine(Path.GetTempPath(), "talrenia-" & Guid.NewGuid().ToString("N")) & "/"
        PcDir = WorkDir & "pc/"
        Directory.CreateDirectory(PcDir)
        Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "talrenia.sql")))
        cnTalrenia = Nothing
        DIR_WORK_CE = WorkDir
        COMPUTER_NAME = PcDir
        CODICE_PALMARE = "P1"
        CAMERIERE = "1"
        COD_ATTIVAZIONE = "ABC"
        RELOAD = True
        TIMER_ENABLED = False
        TIPO_SELEZIONE = 1
        WriteIni(PcDir, "P1", "1", "ABC")
        watcher.Start()
    End Sub

    Public Sub WriteIni(ByVal computer As String, ByVal palmare As String, ByVal cameriere As String, ByVal attivazione As String)
        File.WriteAllText(WorkDir & "PALM.ini", "computer=" & computer & vbLf & "palmare=" & palmare & vbLf & "password=" & vbLf &
            "attivazione=" & attivazione & vbLf & "cameriere=" & cameriere & vbLf & "selezione=1" & vbLf)
    End Sub

    ' Runs a statement on the test's database: through the program's connection while it is open,
    ' since the program's readers hold their locks on it.
    Public Sub Sql(ByVal statement As String)
        If cnTalrenia IsNot Nothing AndAlso cnTalrenia.State = ConnectionState.Open Then
            Call New System.Data.SqlServerCe.SqlCeCommand(statement, cnTalrenia).ExecuteNonQuery()
            Return
        End If
        Using cn As New SqliteConnection("Data Source=" & WorkDir & "TALRENIA.SDF"), cmd As New SqliteCommand(statement, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The rows of a query, each as its columns' text joined by "|".
    Public Function Rows(ByVal query As String) As List(Of String)
        Dim result As New List(Of String)
        Using cn As New SqliteConnection("Data Source=" & WorkDir & "TALRENIA.SDF"), cmd As New SqliteCommand(query, cn)
            cn.Open()
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, rd.FieldCount).Select(Function(i) Convert.ToString(rd.GetValue(i)))))
                End While
            End Using
        End Using
        Return result
    End Function

    Public Sub WriteExports()
        File.WriteAllText(PcDir & "ANAGS.TXT", ANAGS)
        File.WriteAllText(PcDir & "TAVOLI.TXT", TAVOLI)
    End Sub

    ' The order and closure files the handheld wrote to the PC folder, oldest first.
    Public Function SentFiles() As List(Of String())
        Return Directory.GetFiles(PcDir, "CMD*.txt").OrderBy(Function(f) File.GetLastWriteTimeUtc(f)).
            Select(Function(f) File.ReadAllLines(f)).ToList()
    End Function

    ' Starts the program as Main does: frmMain's constructor opens the database and shows the
    ' form modally; the job runs on the form once it is up, then the form is closed. A box the
    ' constructor shows first (the database error) comes before the form: the starter ticks on
    ' until the form is open and no box is left.
    Public Sub Start(ByVal job As Action(Of frmMain))
        Dim failure As Exception = Nothing
        Dim starter As New Timer With {.Interval = 100}
        AddHandler starter.Tick, Sub()
                                     Dim open As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
                                     Dim main As frmMain = open.OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible)
                                     If main Is Nothing OrElse open.Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
                                     starter.Stop()
                                     Try
                                         job(main)
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     main.Close()
                                 End Sub
        starter.Start()
        Dim program As New frmMain()
        ' Main then runs the form. When the constructor returned without showing it, Application.Run
        ' ends at once on the quit that Application.Exit posted (left pending, that quit would end
        ' the next test's form), or shows the form, and the job runs then. The form's timers belong
        ' to no container: stop them all, or they tick on into the next test.
        If starter.Enabled Then Application.Run(program)
        starter.Stop()
        program.Timer1.Stop()
        program.Timer2.Stop()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Loads the PC's exports as "PC --> Palmare" does and opens the table map.
    Public Sub StartLoaded(ByVal job As Action(Of frmMain))
        WriteExports()
        Start(Sub(main)
                  main.btnRiceviDatiPC_CE.PerformClick()
                  main.btnRistorante.PerformClick()
                  job(main)
              End Sub)
    End Sub

    Public Shared Function Comanda() As frmComanda
        Return Application.OpenForms.OfType(Of frmComanda)().First()
    End Function

    ' Lets the form's timers run for a while, as the user waits.
    Public Shared Sub Pump(ByVal milliseconds As Integer, Optional ByVal until As Func(Of Boolean) = Nothing)
        Dim limit As Date = Now.AddMilliseconds(milliseconds)
        While Now < limit AndAlso (until Is Nothing OrElse Not until())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Taps a row of a list, as the user does before a button that acts on it.
    Public Shared Sub Tap(ByVal list As ListView, ByVal index As Integer)
        list.Items(index).Selected = True
        list.Items(index).Focused = True
    End Sub

    ' Answers each message box with the next queued answer (OK when none is queued).
    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible AndAlso answered.Add(box) Then
                Dim field = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(field Is Nothing, box.Text, CStr(field.GetValue(box))))
                Dim answer As MsgBoxResult = If(Answers.Count > 0, Answers.Dequeue(), MsgBoxResult.Ok)
                box.DialogResult = CType(answer, DialogResult)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        watcher.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
        If cnTalrenia IsNot Nothing Then cnTalrenia.Close()
        Try
            Directory.Delete(WorkDir, True)
        Catch
        End Try
    End Sub
End Class
