Imports talrenia.ModVar
Imports System.Data.SqlServerCe

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    ''' <summary>
    ''' Form setup happens in the constructor, and the ShowDialog below blocks, so New returns only
    ''' after the form is closed, or at once when the database can't be opened.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        Me.Height = 240
        Me.Width = 320

        ' Anchor the restaurant panel to the form's top-left corner, overriding its designer
        ' position.
        pnlRistorante.Top = 0
        pnlRistorante.Left = 0
        ' Busy cursor stays on through opening the database, reading settings and building the
        ' tables.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        myDbData = New TalreniaData

        If myDbData.OpenDatabase Then

            ' Taken only after OpenDatabase succeeds, so cnTalrenia is never set from a failed
            ' open.
            cnTalrenia = myDbData.TalreniaConnection()

            pnlMain.BringToFront()
            pnlMain.Focus()

            lblVersione.Text = NOME_APP
            lblVersione.Show()

            ReadFileINI(DIR_WORK_CE & FILE_INI_CE)
            ' Runs after ReadFileINI, so any activation code that call sets is the one written.
            TextToFile(COMPUTER_NAME & FILE_ATTIVAZIONE, COD_ATTIVAZIONE)


            ImpostaTavoli()

            mTavoli.ResetProgUpdate(0)
            Me.Text = NOME_APP
        Else
            Application.Exit()
            ' Without a database the main screen is not shown: the program ends here.
            Return
        End If

        ' Modal call; the cursor reset and input panel change below run only once this form
        ' closes.
        ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        InputPanel1.Enabled = False

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

#End Region

    ''' <summary>
    ''' 2000 Integer slots, indices 0 to 1999, all starting at 0; any other index throws.
    ''' </summary>
    Private arrayCliente As Array = Array.CreateInstance(GetType(Integer), 2000)
    Private cmbCodCamerieri As New ComboBox
    ''' <summary>
    ''' Field initializer, so frmComanda is built before New opens the database.
    ''' </summary>
    Private Comanda As frmComanda = New frmComanda
End Class
