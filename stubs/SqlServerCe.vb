' Stand-in for SQL Server Compact (System.Data.SqlServerCe), a Windows-only native engine that
' can't run here. It keeps the members that the program calls and hands the work on to SQLite
' through Mono.Data.Sqlite. The program's SQL stays as written: the two forms that SQL Server
' Compact takes and SQLite does not, convert(int, x) and a number written right against "and",
' are rewritten before SQLite sees them.

Namespace Global.System.Data.SqlServerCe

    Public Class SqlCeConnection
        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly databaseFile As String

        ' "Data Source= \PROGRAMMI\TALRENIA\TALRENIA.SDF": the device's backslashes become slashes,
        ' since SQLite is a native library that no file mapping reaches.
        Public Sub New(ByVal connectionString As String)
            ' Everything after the first "=" becomes the file path, so a connection string with
            ' further keywords would have them taken into the file name; SQL Server Compact
            ' instead reads each keyword separately.
            databaseFile = connectionString.Substring(connectionString.IndexOf("=") + 1).Trim().Replace("\", "/")
            Inner = New SqliteConnection("Data Source=" & databaseFile)
        End Sub

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ' As SQL Server Compact does, a missing database file is an error, not a new database.
        Public Sub Open()
            If Not File.Exists(databaseFile) Then
                Throw New SqlCeException("The database file cannot be found. [ File name = " & databaseFile & " ]", 25046)
            End If
            Try
                Inner.Open()
            Catch ex As SqliteException
                Throw New SqlCeException(ex)
            End Try
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand("", Me)
        End Function
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Private ReadOnly connection As SqlCeConnection
        Private ReadOnly parameterList As New SqlCeParameterCollection
        Private inner As SqliteCommand
        Public Property CommandText() As String

        Public Sub New(ByVal sql As String, ByVal connection As SqlCeConnection)
            CommandText = sql
            Me.connection = connection
        End Sub

        Public ReadOnly Property Parameters() As SqlCeParameterCollection
            Get
                Return parameterList
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Try
                Return Prepare().ExecuteNonQuery()
            Catch ex As SqliteException
                Throw New SqlCeException(ex)
            End Try
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Try
                Return New SqlCeDataReader(Prepare().ExecuteReader())
            Catch ex As SqliteException
                Throw New SqlCeException(ex)
            End Try
        End Function

        Private Function Prepare() As SqliteCommand
            Dim sql As String = Regex.Replace(CommandText, "convert\s*\(\s*int\s*,\s*([^)]*)\)", "cast($1 as integer)", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "(\d)(and\s)", "$1 $2", RegexOptions.IgnoreCase)
            inner = New SqliteCommand(sql, connection.Inner)
            For Each p As SqlCeParameter In parameterList
                inner.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
            Next
            Return inner
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If inner IsNot Nothing Then inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameter
        Public Property ParameterName() As String
        Public Property Value() As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of SqlCeParameter)

        Public Overloads Function Add(ByVal parameter As SqlCeParameter) As SqlCeParameter
            MyBase.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(name, value))
        End Function
    End Class

    Public Class SqlCeDataReader
        Implements IDisposable

        Private ReadOnly inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            inner = reader
        End Sub

        Public Function Read() As Boolean
            Try
                Return inner.Read()
            Catch ex As SqliteException
                Throw New SqlCeException(ex)
            End Try
        End Function

        Public ReadOnly Property FieldCount() As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return inner.IsDBNull(ordinal)
        End Function

        Public Function GetValue(ByVal ordinal As Integer) As Object
            Return inner.GetValue(ordinal)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    ' Only the type of a field in the program; it is never created.
    Public Class SqlCeDataAdapter
    End Class

    Public Class SqlCeError
        Public Property HResult() As Integer
        Public Property Message() As String
        Public Property NativeError() As Integer
        Public Property Source() As String
        Public Property NumericErrorParameters() As Integer()
        Public Property ErrorParameters() As String()
    End Class

    Public Class SqlCeErrorCollection
        Inherits System.Collections.ObjectModel.Collection(Of SqlCeError)
    End Class

    Public Class SqlCeException
        Inherits Exception

        Private ReadOnly errorList As New SqlCeErrorCollection

        Friend Sub New(ByVal message As String, ByVal nativeError As Integer)
            MyBase.New(message)
            errorList.Add(New SqlCeError With {.HResult = &H80004005, .Message = message, .NativeError = nativeError,
                .Source = "SQL Server Compact ADO.NET Data Provider", .NumericErrorParameters = New Integer() {0, 0, 0},
                .ErrorParameters = New String() {"", "", ""}})
        End Sub

        Friend Sub New(ByVal inner As SqliteException)
            ' NativeError here carries SQLite's error code, not a SQL Server Compact error number,
            ' so a check of NativeError against SQL Server Compact's numbers meets SQLite's codes
            ' instead.
            Me.New(inner.Message, CInt(inner.ErrorCode))
        End Sub

        Public ReadOnly Property Errors() As SqlCeErrorCollection
            Get
                Return errorList
            End Get
        End Property
    End Class

End Namespace
