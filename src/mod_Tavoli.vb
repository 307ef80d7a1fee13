''' <summary>
''' Application-wide settings and shared state. Anything declared Public here is visible to every
''' form without qualification.
''' </summary>
Module ModVar
    Public Const NOME_APP As String = "RistoPalm ver 3.4"

    ''' <summary>
    ''' Single connection shared by the whole app. OpenDatabase assigns it, and both Close and
    ''' TalreniaConnection read it. Any TalreniaData instance therefore works on this same
    ''' connection.
    ''' </summary>
    Public cnTalrenia As System.Data.SqlServerCe.SqlCeConnection

    Public Const ATTESA As String = "ATTENDERE"
    Public Const RAGRUPPA As String = "----------------------"

    Public PASSWD As String = ""          'password condizionata all'avvio dell'applicazione (" "non attiva)
    Public COMPUTER_NAME As String = ""   'nome pc
    Public COD_ATTIVAZIONE As String = "" 'codice di attivazione
    Public CODICE_PALMARE As String = ""  'codice univoco del palmare
    Public CAMERIERE As String = "-1"     'nome del cameriere collegato (con -1 non definito)
    Public TIPO_SELEZIONE As Integer = 1  '0-assegnazione 1-besteller 2-servizi 3-stampa scontrini
    ''' <summary>
    ''' The database path is built by plain concatenation, so this value must keep its trailing
    ''' backslash. With the values here the result is \PROGRAMMI\TALRENIA\TALRENIA.SDF.
    ''' </summary>
    Public DIR_WORK_CE As String = "\PROGRAMMI\TALRENIA\" 'directory lavoro lato pocket
    Public DATABASE_NOME_CE As String = "TALRENIA.SDF"
    Public FILE_INI_CE As String = "PALM.ini"
    Public FILE_ART_PC As String = "ANAGS.TXT"
    Public FILE_TAVOLI_PC As String = "TAVOLI.TXT"
    Public FILE_SEMAFORO_PALM As String = "SEMAFORO"
    Public FILE_SEMAFORO_PC As String = "LOCKPC"
    Public FILE_LOG As String = "LOG.txt"
    Public FILE_ATTIVAZIONE As String = "CONFIG.FCT"
    Public COPYFILE As Boolean = True                  'trasferimento file dati da net dati pc a cf

    'dichiarazioni Tavoli tavoli (inserire nel mod_tavoli.vb di ogni progetto)
    Public Const SENDWAIT As Integer = 0                'Send and wait
    Public Const SENDNOWAIT As Integer = 1              'Send and no wait
    ''' <summary>
    ''' Table state codes, from 0 to 4. SENDWAIT and SENDNOWAIT above reuse the values 0 and 1, so a
    ''' bare number does not tell you which set it belongs to.
    ''' </summary>
    Public Const LIBERO As Integer = 0
    Public Const CHIUSO As Integer = 1
    Public Const OCCUPATO As Integer = 2
    Public Const PAGAMENTO As Integer = 3
    Public Const PRENOTATO As Integer = 4
    ''' <summary>
    ''' Created when the module is first used, so mTavoli is never Nothing when the forms call it.
    ''' </summary>
    Public mTavoli As New Tavoli

    'dichiarazioni tavoli
    Public TOTALE_TAVOLI As Integer = 100               'n. di tavoli ci possono essere in sala (poi ridotti da inizializzazione da file .ini)
    ''' <summary>
    ''' With the defaults, 5 tables of 20 seats each give 5 x 20 = 100, which matches TOTALE_TAVOLI.
    ''' </summary>
    Public NUMERO_TAB_TAVOLI As Integer = 5             'indica il numero di tabelle ci possono essere (max LIMIT_TAV X LIMIT_TAV) (poi ridotto da inizializzazione da file .ini)
    Public NUMERO_TAV_X_TAB As Integer = 20             'indica il numero massimo di tavoli ci possono essere in ogni tabella (poi ridotto da inizializzazione da file .ini)
    Public TAVOLI_LIBERI As Integer = 0
    Public TAVOLI_OCCUPATI As Integer = 0
    Public TAVOLI_CHIUSI As Integer = 0
    Public TAVOLI_PAGAMENTI As Integer = 0
    Public TAVOLI_PRENOTATI As Integer = 0
    Public COSTO_COPERTO As Decimal = 0.0          'usare il tipo DECIMAL perche' richiesto dalla percentuale
    Public COSTO_PERC_SERVIZIO As Integer = 0      'percentuale sul costo pietanze
    Public COSTO_PERC_MEZZA_PORZIONE As Integer = 0 'percentuale sul costo pietanze
    Public VARIANTE_NEGATIVA As Integer = 1        'consente solo un prodotto significativo come variante negativa(es. doppiolio)
    Public CODICE_TAVOLO As String = ""            'contiene il codice del tavolo per passaggio tra le form
    Public CODICE_PORTATA As Integer = 0           'contiene la portata del ristorante
    Public CODICE_COMANDA As Integer = 0           '0- primo  >0 successivi (per ora indica solo le portate distinte di uguale numero
    Public NUMERO_TAB_RISTORANTE As Integer = 2    'indica il numero di tabelle c'e' in ristorante
    Public NUMERO_BOTTONI_X_TAB As Integer = 25    'indica n.bottoni (piatti) di ogni tabella
    Public NUMERO_BOTTONI_PIATTI As Integer = 50   'indice il numero massimo di piatti nel menu (max n. bottoni sommando tutti i gruppo tab pietanze)
    Public TIMER_ENABLED As Boolean = False        'abilita-disablita gestione timer per evitare ricaricamento tavoli con dati errati

    ''' <summary>
    ''' 200 slots, indexes 0 to 199, which is twice the default TOTALE_TAVOLI. Until they are
    ''' filled, the slots hold Nothing.
    ''' </summary>
    Public arrayTavoli As Array = Array.CreateInstance(GetType(Button), 200) 'array contiene i bottoni tavoli
    ''' <summary>
    ''' Typed Int16 array with the same 200 slots as arrayTavoli. Every slot starts at 0.
    ''' </summary>
    Public arrayPosTavoli As Array = Array.CreateInstance(GetType(Int16), 200)

    ''' <summary>
    ''' This instance is separate from the one GetInstance returns, but both use the module-wide
    ''' cnTalrenia connection.
    ''' </summary>
    Public myDbData As New TalreniaData      'istanzia la classe per accedere al db
    ''' <summary>
    ''' Today and TimeOfDay are evaluated once, when the module is initialised, and are not
    ''' refreshed afterwards. TimeOfDay carries the time on the date 1 January 0001.
    ''' </summary>
    Public DATAPC As Date = Today()
    Public ORAPC As Date = TimeOfDay          'data-ora locale pocket (0-solo data, 1- data residuale)
    Public RELOAD As Boolean = True          'indica riaggiornamento range tabella (si-ricarica) o no
    Public PROG_VARIANTI As Integer = 10000 'indica i codici propri delle varianti 

End Module

#Region "Class TalreniaData"

Public Class TalreniaData

    Private local_DatabaseFile As String
    Private local_ConnString As String
    Private dsArticoli As DataSet = Nothing
    Private dtArticoli As DataTable = Nothing
    Private daArticolo As System.Data.SqlServerCe.SqlCeDataAdapter = Nothing

    ''' <summary>
    ''' Opens the local database. It returns True on success and False after showing an error box,
    ''' and it never throws to the caller.
    ''' </summary>
    Public Function OpenDatabase() As Boolean

        Try
            local_DatabaseFile = ModVar.DIR_WORK_CE & ModVar.DATABASE_NOME_CE
            local_ConnString = "Data Source= " & local_DatabaseFile
            ' Each call creates a new connection and stores it in cnTalrenia. It does not close
            ' the connection it replaces, so call Close before calling this again.
            cnTalrenia = New System.Data.SqlServerCe.SqlCeConnection(local_ConnString)
            If cnTalrenia.State = ConnectionState.Closed Then cnTalrenia.Open()

            OpenDatabase = True

        Catch sqlexc As System.Data.SqlServerCe.SqlCeException
            ' SQL Server Compact errors get the detailed per-error report from ShowErrors. Any
            ' other exception gets a single message box.
            ShowErrors(sqlexc)
            OpenDatabase = False

        Catch exc As Exception

            MessageBox.Show(exc.Message, "SqlCeData")
            OpenDatabase = False
        End Try

    End Function


    Protected Overrides Sub Finalize()
        MyBase.Finalize()

    End Sub

    ''' <summary>
    ''' cnTalrenia must already exist, which means OpenDatabase has run. If it is still Nothing, the
    ''' State check throws NullReferenceException.
    ''' </summary>
    Public Overloads Sub Close()
        If cnTalrenia.State = ConnectionState.Open Then cnTalrenia.Close()

    End Sub

    Private Shared Articoli As TalreniaData = Nothing
    ''' <summary>
    ''' Creates the instance lazily on the first call and returns the same instance afterwards.
    ''' There is no locking, so concurrent first calls could each create their own instance.
    ''' </summary>
    Public Shared Function GetInstance() As TalreniaData

        If Articoli Is Nothing Then
            Articoli = New TalreniaData

        End If

        GetInstance = Articoli

    End Function

    Public ReadOnly Property TalreniaConnection() As SqlServerCe.SqlCeConnection
        Get
            TalreniaConnection = cnTalrenia
        End Get
    End Property

    Public ReadOnly Property TalreniaDataSet() As DataSet
        Get
            TalreniaDataSet = dsArticoli
        End Get
    End Property

    Public ReadOnly Property LocalDatabaseFile() As String
        Get
            LocalDatabaseFile = local_DatabaseFile
        End Get
    End Property

    Public ReadOnly Property LocalConnString() As String
        Get
            LocalConnString = local_ConnString
        End Get
    End Property

    ''' <summary>
    ''' Shows one message box per SqlCeError. If there is an inner exception, it gets its own box
    ''' first. Lines are separated by Chr(13), a carriage return.
    ''' </summary>
    Friend Shared Sub ShowErrors(ByVal e As System.Data.SqlServerCe.SqlCeException)

        Dim errorCollection As System.Data.SqlServerCe.SqlCeErrorCollection = e.Errors

        Dim bld As System.Text.StringBuilder = _
          New System.Text.StringBuilder()
        Dim inner As Exception = e.InnerException

        If Not (inner Is Nothing) Then
            MessageBox.Show("Inner Exception: " & inner.ToString(), "SqlCeData")
        End If

        ' Enumerate the errors to a message box.
        For Each err As System.Data.SqlServerCe.SqlCeError In errorCollection
            ' The HResult is formatted as hexadecimal, so -2147467259 appears as 80004005.
            bld.Append(Chr(13) & _
                       " Error Code: " & _
                       err.HResult.ToString("X"))
            bld.Append(Chr(13) & _
                       " Message   : " & err.Message)
            bld.Append(Chr(13) & _
                       " Minor Err.: " & err.NativeError)
            bld.Append(Chr(13) & _
                       " Source    : " & err.Source)

            ' Enumerate each numeric parameter for the error.
            For Each numPar As Integer In _
                     err.NumericErrorParameters
                ' Numeric parameters equal to 0 are left out, and so are empty string parameters
                ' below.
                If 0 <> numPar Then
                    bld.Append(Chr(13) & _
                               " Num. Par. : " & _
                               numPar.ToString())
                End If
            Next

            ' Enumerate each string parameter for the error.
            Dim errPar As String
            For Each errPar In err.ErrorParameters
                If errPar <> String.Empty Then
                    bld.Append(Chr(13) & _
                               " Err. Par. : " & _
                               errPar)
                End If
            Next

            MessageBox.Show(bld.ToString(), "SqlCeData")
            ' Clearing the builder after each box makes every box show only its own error, not a
            ' growing list of all errors so far.
            bld.Remove(0, bld.Length)
        Next

    End Sub


End Class
#End Region
