Option Strict Off

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlConfigura = New System.Windows.Forms.Panel
        Me.cmbCamerieri = New System.Windows.Forms.ComboBox
        Me.lblCameriere = New System.Windows.Forms.Label
        Me.lblCodAttivazione = New System.Windows.Forms.Label
        Me.txtCodAttivazione = New System.Windows.Forms.TextBox
        Me.lblAnnullaConfig = New System.Windows.Forms.Label
        Me.picAnnullaConfig = New System.Windows.Forms.PictureBox
        Me.picConfermaConfig = New System.Windows.Forms.PictureBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblPalmare = New System.Windows.Forms.Label
        Me.txtPalmare = New System.Windows.Forms.TextBox
        Me.lblNomeComputer = New System.Windows.Forms.Label
        Me.txtComputer = New System.Windows.Forms.TextBox
        Me.lblConfermaConfig = New System.Windows.Forms.Label
        Me.btAnnulla = New System.Windows.Forms.Button
        Me.btConferma = New System.Windows.Forms.Button
        Me.chk_TipoSelezione = New System.Windows.Forms.CheckBox
        Me.pnlRistorante = New System.Windows.Forms.Panel
        Me.btnAggiorna = New System.Windows.Forms.Button
        Me.lblTavPr = New System.Windows.Forms.Label
        Me.lblTavPrenotato = New System.Windows.Forms.Button
        Me.lblTavP = New System.Windows.Forms.Label
        Me.lblTavPagamento = New System.Windows.Forms.Button
        Me.btnUscitaRistorante = New System.Windows.Forms.Button
        Me.lblTavO = New System.Windows.Forms.Label
        Me.lblTavOccupati = New System.Windows.Forms.Button
        Me.lblTavC = New System.Windows.Forms.Label
        Me.lblTavL = New System.Windows.Forms.Label
        Me.lblTavChiusi = New System.Windows.Forms.Button
        Me.lblTavLiberi = New System.Windows.Forms.Button
        Me.TabRistorante = New System.Windows.Forms.TabControl
        Me.TabRist1 = New System.Windows.Forms.TabPage
        Me.Tav1 = New System.Windows.Forms.Button
        Me.Tav2 = New System.Windows.Forms.Button
        Me.Tav3 = New System.Windows.Forms.Button
        Me.Tav4 = New System.Windows.Forms.Button
        Me.Tav5 = New System.Windows.Forms.Button
        Me.Tav6 = New System.Windows.Forms.Button
        Me.Tav7 = New System.Windows.Forms.Button
        Me.Tav8 = New System.Windows.Forms.Button
        Me.Tav9 = New System.Windows.Forms.Button
        Me.Tav10 = New System.Windows.Forms.Button
        Me.Tav11 = New System.Windows.Forms.Button
        Me.Tav12 = New System.Windows.Forms.Button
        Me.Tav13 = New System.Windows.Forms.Button
        Me.Tav14 = New System.Windows.Forms.Button
        Me.Tav15 = New System.Windows.Forms.Button
        Me.Tav16 = New System.Windows.Forms.Button
        Me.Tav17 = New System.Windows.Forms.Button
        Me.Tav18 = New System.Windows.Forms.Button
        Me.Tav19 = New System.Windows.Forms.Button
        Me.Tav20 = New System.Windows.Forms.Button
        Me.TabRist2 = New System.Windows.Forms.TabPage
        Me.Tav21 = New System.Windows.Forms.Button
        Me.Tav22 = New System.Windows.Forms.Button
        Me.Tav23 = New System.Windows.Forms.Button
        Me.Tav24 = New System.Windows.Forms.Button
        Me.Tav25 = New System.Windows.Forms.Button
        Me.Tav26 = New System.Windows.Forms.Button
        Me.Tav27 = New System.Windows.Forms.Button
        Me.Tav28 = New System.Windows.Forms.Button
        Me.Tav29 = New System.Windows.Forms.Button
        Me.Tav30 = New System.Windows.Forms.Button
        Me.Tav31 = New System.Windows.Forms.Button
        Me.Tav32 = New System.Windows.Forms.Button
        Me.Tav33 = New System.Windows.Forms.Button
        Me.Tav34 = New System.Windows.Forms.Button
        Me.Tav35 = New System.Windows.Forms.Button
        Me.Tav36 = New System.Windows.Forms.Button
        Me.Tav37 = New System.Windows.Forms.Button
        Me.Tav38 = New System.Windows.Forms.Button
        Me.Tav39 = New System.Windows.Forms.Button
        Me.Tav40 = New System.Windows.Forms.Button
        Me.TabRist3 = New System.Windows.Forms.TabPage
        Me.Tav60 = New System.Windows.Forms.Button
        Me.Tav59 = New System.Windows.Forms.Button
        Me.Tav58 = New System.Windows.Forms.Button
        Me.Tav57 = New System.Windows.Forms.Button
        Me.Tav56 = New System.Windows.Forms.Button
        Me.Tav55 = New System.Windows.Forms.Button
        Me.Tav54 = New System.Windows.Forms.Button
        Me.Tav53 = New System.Windows.Forms.Button
        Me.Tav52 = New System.Windows.Forms.Button
        Me.Tav51 = New System.Windows.Forms.Button
        Me.Tav50 = New System.Windows.Forms.Button
        Me.Tav49 = New System.Windows.Forms.Button
        Me.Tav48 = New System.Windows.Forms.Button
        Me.Tav47 = New System.Windows.Forms.Button
        Me.Tav46 = New System.Windows.Forms.Button
        Me.Tav45 = New System.Windows.Forms.Button
        Me.Tav44 = New System.Windows.Forms.Button
        Me.Tav43 = New System.Windows.Forms.Button
        Me.Tav42 = New System.Windows.Forms.Button
        Me.Tav41 = New System.Windows.Forms.Button
        Me.TabRist4 = New System.Windows.Forms.TabPage
        Me.Tav80 = New System.Windows.Forms.Button
        Me.Tav79 = New System.Windows.Forms.Button
        Me.Tav78 = New System.Windows.Forms.Button
        Me.Tav77 = New System.Windows.Forms.Button
        Me.Tav76 = New System.Windows.Forms.Button
        Me.Tav75 = New System.Windows.Forms.Button
        Me.Tav74 = New System.Windows.Forms.Button
        Me.Tav73 = New System.Windows.Forms.Button
        Me.Tav72 = New System.Windows.Forms.Button
        Me.Tav71 = New System.Windows.Forms.Button
        Me.Tav70 = New System.Windows.Forms.Button
        Me.Tav69 = New System.Windows.Forms.Button
        Me.Tav68 = New System.Windows.Forms.Button
        Me.Tav67 = New System.Windows.Forms.Button
        Me.Tav66 = New System.Windows.Forms.Button
        Me.Tav65 = New System.Windows.Forms.Button
        Me.Tav64 = New System.Windows.Forms.Button
        Me.Tav63 = New System.Windows.Forms.Button
        Me.Tav62 = New System.Windows.Forms.Button
        Me.Tav61 = New System.Windows.Forms.Button
        Me.TabRist5 = New System.Windows.Forms.TabPage
        Me.Tav81 = New System.Windows.Forms.Button
        Me.Tav82 = New System.Windows.Forms.Button
        Me.Tav83 = New System.Windows.Forms.Button
        Me.Tav84 = New System.Windows.Forms.Button
        Me.Tav85 = New System.Windows.Forms.Button
        Me.Tav86 = New System.Windows.Forms.Button
        Me.Tav87 = New System.Windows.Forms.Button
        Me.Tav88 = New System.Windows.Forms.Button
        Me.Tav89 = New System.Windows.Forms.Button
        Me.Tav90 = New System.Windows.Forms.Button
        Me.Tav91 = New System.Windows.Forms.Button
        Me.Tav92 = New System.Windows.Forms.Button
        Me.Tav93 = New System.Windows.Forms.Button
        Me.Tav94 = New System.Windows.Forms.Button
        Me.Tav95 = New System.Windows.Forms.Button
        Me.Tav96 = New System.Windows.Forms.Button
        Me.Tav97 = New System.Windows.Forms.Button
        Me.Tav98 = New System.Windows.Forms.Button
        Me.Tav99 = New System.Windows.Forms.Button
        Me.Tav100 = New System.Windows.Forms.Button
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.picOrologio = New System.Windows.Forms.PictureBox
        Me.LblOrario = New System.Windows.Forms.Label
        Me.lblVersione = New System.Windows.Forms.Label
        Me.lblUscita = New System.Windows.Forms.Label
        Me.picUscita = New System.Windows.Forms.PictureBox
        Me.lblConfigurazione = New System.Windows.Forms.Label
        Me.picConfigurazione = New System.Windows.Forms.PictureBox
        Me.lblPC_CE = New System.Windows.Forms.Label
        Me.picPC_CE = New System.Windows.Forms.PictureBox
        Me.lblRistorante = New System.Windows.Forms.Label
        Me.pictRistorante = New System.Windows.Forms.PictureBox
        Me.btnConfigurazione = New System.Windows.Forms.Button
        Me.btnRiceviDatiPC_CE = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnRistorante = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer
        Me.pnlConfigura.SuspendLayout()
        Me.pnlRistorante.SuspendLayout()
        Me.TabRistorante.SuspendLayout()
        Me.TabRist1.SuspendLayout()
        Me.TabRist2.SuspendLayout()
        Me.TabRist3.SuspendLayout()
        Me.TabRist4.SuspendLayout()
        Me.TabRist5.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlConfigura
        '
        Me.pnlConfigura.BackColor = System.Drawing.Color.White
        Me.pnlConfigura.Controls.Add(Me.cmbCamerieri)
        Me.pnlConfigura.Controls.Add(Me.lblCameriere)
        Me.pnlConfigura.Controls.Add(Me.lblCodAttivazione)
        Me.pnlConfigura.Controls.Add(Me.txtCodAttivazione)
        Me.pnlConfigura.Controls.Add(Me.lblAnnullaConfig)
        Me.pnlConfigura.Controls.Add(Me.picAnnullaConfig)
        Me.pnlConfigura.Controls.Add(Me.picConfermaConfig)
        Me.pnlConfigura.Controls.Add(Me.lblPassword)
        Me.pnlConfigura.Controls.Add(Me.txtPassword)
        Me.pnlConfigura.Controls.Add(Me.lblPalmare)
        Me.pnlConfigura.Controls.Add(Me.txtPalmare)
        Me.pnlConfigura.Controls.Add(Me.lblNomeComputer)
        Me.pnlConfigura.Controls.Add(Me.txtComputer)
        Me.pnlConfigura.Controls.Add(Me.lblConfermaConfig)
        Me.pnlConfigura.Controls.Add(Me.btAnnulla)
        Me.pnlConfigura.Controls.Add(Me.btConferma)
        Me.pnlConfigura.Controls.Add(Me.chk_TipoSelezione)
        Me.pnlConfigura.Location = New System.Drawing.Point(0, 0)
        Me.pnlConfigura.Name = "pnlConfigura"
        Me.pnlConfigura.Size = New System.Drawing.Size(240, 320)
        '
        'cmbCamerieri
        '
        Me.cmbCamerieri.Location = New System.Drawing.Point(9, 133)
        Me.cmbCamerieri.Name = "cmbCamerieri"
        Me.cmbCamerieri.Size = New System.Drawing.Size(216, 22)
        Me.cmbCamerieri.TabIndex = 54
        '
        'lblCameriere
        '
        Me.lblCameriere.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameriere.Location = New System.Drawing.Point(7, 116)
        Me.lblCameriere.Name = "lblCameriere"
        Me.lblCameriere.Size = New System.Drawing.Size(88, 14)
        Me.lblCameriere.Text = "Cameriere"
        '
        'lblCodAttivazione
        '
        Me.lblCodAttivazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCodAttivazione.Location = New System.Drawing.Point(7, 156)
        Me.lblCodAttivazione.Name = "lblCodAttivazione"
        Me.lblCodAttivazione.Size = New System.Drawing.Size(135, 14)
        Me.lblCodAttivazione.Text = "Codice di Attivazione"
        '
        'txtCodAttivazione
        '
        Me.txtCodAttivazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtCodAttivazione.Location = New System.Drawing.Point(9, 172)
        Me.txtCodAttivazione.Name = "txtCodAttivazione"
        Me.txtCodAttivazione.Size = New System.Drawing.Size(216, 20)
        Me.txtCodAttivazione.TabIndex = 44
        '
        'lblAnnullaConfig
        '
        Me.lblAnnullaConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAnnullaConfig.Location = New System.Drawing.Point(122, 298)
        Me.lblAnnullaConfig.Name = "lblAnnullaConfig"
        Me.lblAnnullaConfig.Size = New System.Drawing.Size(112, 16)
        Me.lblAnnullaConfig.Text = "Annulla"
        Me.lblAnnullaConfig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picAnnullaConfig
        '
        Me.picAnnullaConfig.Image = CType(resources.GetObject("picAnnullaConfig.Image"), System.Drawing.Image)
        Me.picAnnullaConfig.Location = New System.Drawing.Point(122, 233)
        Me.picAnnullaConfig.Name = "picAnnullaConfig"
        Me.picAnnullaConfig.Size = New System.Drawing.Size(112, 65)
        Me.picAnnullaConfig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'picConfermaConfig
        '
        Me.picConfermaConfig.Image = CType(resources.GetObject("picConfermaConfig.Image"), System.Drawing.Image)
        Me.picConfermaConfig.Location = New System.Drawing.Point(5, 233)
        Me.picConfermaConfig.Name = "picConfermaConfig"
        Me.picConfermaConfig.Size = New System.Drawing.Size(112, 65)
        Me.picConfermaConfig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblPassword.Location = New System.Drawing.Point(7, 79)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(88, 14)
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtPassword.Location = New System.Drawing.Point(9, 95)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(216, 20)
        Me.txtPassword.TabIndex = 36
        '
        'lblPalmare
        '
        Me.lblPalmare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblPalmare.Location = New System.Drawing.Point(7, 41)
        Me.lblPalmare.Name = "lblPalmare"
        Me.lblPalmare.Size = New System.Drawing.Size(123, 14)
        Me.lblPalmare.Text = "Codice Palmare"
        '
        'txtPalmare
        '
        Me.txtPalmare.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtPalmare.Location = New System.Drawing.Point(9, 58)
        Me.txtPalmare.Name = "txtPalmare"
        Me.txtPalmare.Size = New System.Drawing.Size(216, 20)
        Me.txtPalmare.TabIndex = 25
        '
        'lblNomeComputer
        '
        Me.lblNomeComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblNomeComputer.Location = New System.Drawing.Point(7, 3)
        Me.lblNomeComputer.Name = "lblNomeComputer"
        Me.lblNomeComputer.Size = New System.Drawing.Size(200, 14)
        Me.lblNomeComputer.Text = "Cartella di lavoro o percorso di rete"
        '
        'txtComputer
        '
        Me.txtComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtComputer.Location = New System.Drawing.Point(9, 20)
        Me.txtComputer.Name = "txtComputer"
        Me.txtComputer.Size = New System.Drawing.Size(216, 20)
        Me.txtComputer.TabIndex = 45
        '
        'lblConfermaConfig
        '
        Me.lblConfermaConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblConfermaConfig.Location = New System.Drawing.Point(5, 298)
        Me.lblConfermaConfig.Name = "lblConfermaConfig"
        Me.lblConfermaConfig.Size = New System.Drawing.Size(112, 16)
        Me.lblConfermaConfig.Text = "Conferma"
        Me.lblConfermaConfig.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btAnnulla
        '
        Me.btAnnulla.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btAnnulla.Location = New System.Drawing.Point(120, 231)
        Me.btAnnulla.Name = "btAnnulla"
        Me.btAnnulla.Size = New System.Drawing.Size(115, 85)
        Me.btAnnulla.TabIndex = 0
        Me.btAnnulla.Text = "ANNULLA"
        '
        'btConferma
        '
        Me.btConferma.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btConferma.Location = New System.Drawing.Point(3, 231)
        Me.btConferma.Name = "btConferma"
        Me.btConferma.Size = New System.Drawing.Size(115, 85)
        Me.btConferma.TabIndex = 13
        Me.btConferma.Text = "CONFERMA"
        '
        'chk_TipoSelezione
        '
        Me.chk_TipoSelezione.Location = New System.Drawing.Point(11, 201)
        Me.chk_TipoSelezione.Name = "chk_TipoSelezione"
        Me.chk_TipoSelezione.Size = New System.Drawing.Size(219, 20)
        Me.chk_TipoSelezione.TabIndex = 66
        Me.chk_TipoSelezione.Text = "Selezione Continua"
        '
        'pnlRistorante
        '
        Me.pnlRistorante.Controls.Add(Me.btnAggiorna)
        Me.pnlRistorante.Controls.Add(Me.lblTavPr)
        Me.pnlRistorante.Controls.Add(Me.lblTavPrenotato)
        Me.pnlRistorante.Controls.Add(Me.lblTavP)
        Me.pnlRistorante.Controls.Add(Me.lblTavPagamento)
        Me.pnlRistorante.Controls.Add(Me.btnUscitaRistorante)
        Me.pnlRistorante.Controls.Add(Me.lblTavO)
        Me.pnlRistorante.Controls.Add(Me.lblTavOccupati)
        Me.pnlRistorante.Controls.Add(Me.lblTavC)
        Me.pnlRistorante.Controls.Add(Me.lblTavL)
        Me.pnlRistorante.Controls.Add(Me.lblTavChiusi)
        Me.pnlRistorante.Controls.Add(Me.lblTavLiberi)
        Me.pnlRistorante.Controls.Add(Me.TabRistorante)
        Me.pnlRistorante.Location = New System.Drawing.Point(280, 3)
        Me.pnlRistorante.Name = "pnlRistorante"
        Me.pnlRistorante.Size = New System.Drawing.Size(240, 320)
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnAggiorna.Location = New System.Drawing.Point(181, 283)
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(57, 34)
        Me.btnAggiorna.TabIndex = 72
        Me.btnAggiorna.Text = "Aggiorna"
        '
        'lblTavPr
        '
        Me.lblTavPr.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavPr.Location = New System.Drawing.Point(76, 301)
        Me.lblTavPr.Name = "lblTavPr"
        Me.lblTavPr.Size = New System.Drawing.Size(46, 15)
        Me.lblTavPr.Text = "Prenot."
        '
        'lblTavPrenotato
        '
        Me.lblTavPrenotato.BackColor = System.Drawing.Color.Blue
        Me.lblTavPrenotato.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavPrenotato.Location = New System.Drawing.Point(56, 301)
        Me.lblTavPrenotato.Name = "lblTavPrenotato"
        Me.lblTavPrenotato.Size = New System.Drawing.Size(20, 15)
        Me.lblTavPrenotato.TabIndex = 67
        '
        'lblTavP
        '
        Me.lblTavP.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavP.Location = New System.Drawing.Point(23, 301)
        Me.lblTavP.Name = "lblTavP"
        Me.lblTavP.Size = New System.Drawing.Size(45, 15)
        Me.lblTavP.Text = "Pag."
        '
        'lblTavPagamento
        '
        Me.lblTavPagamento.BackColor = System.Drawing.Color.Orange
        Me.lblTavPagamento.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavPagamento.Location = New System.Drawing.Point(3, 301)
        Me.lblTavPagamento.Name = "lblTavPagamento"
        Me.lblTavPagamento.Size = New System.Drawing.Size(20, 15)
        Me.lblTavPagamento.TabIndex = 64
        '
        'btnUscitaRistorante
        '
        Me.btnUscitaRistorante.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnUscitaRistorante.Location = New System.Drawing.Point(125, 300)
        Me.btnUscitaRistorante.Name = "btnUscitaRistorante"
        Me.btnUscitaRistorante.Size = New System.Drawing.Size(49, 17)
        Me.btnUscitaRistorante.TabIndex = 59
        Me.btnUscitaRistorante.Text = "Esci"
        '
        'lblTavO
        '
        Me.lblTavO.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavO.Location = New System.Drawing.Point(76, 283)
        Me.lblTavO.Name = "lblTavO"
        Me.lblTavO.Size = New System.Drawing.Size(46, 15)
        Me.lblTavO.Text = "Occupati"
        '
        'lblTavOccupati
        '
        Me.lblTavOccupati.BackColor = System.Drawing.Color.Red
        Me.lblTavOccupati.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavOccupati.Location = New System.Drawing.Point(56, 282)
        Me.lblTavOccupati.Name = "lblTavOccupati"
        Me.lblTavOccupati.Size = New System.Drawing.Size(20, 15)
        Me.lblTavOccupati.TabIndex = 56
        '
        'lblTavC
        '
        Me.lblTavC.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavC.Location = New System.Drawing.Point(146, 282)
        Me.lblTavC.Name = "lblTavC"
        Me.lblTavC.Size = New System.Drawing.Size(45, 15)
        Me.lblTavC.Text = "Chiusi"
        '
        'lblTavL
        '
        Me.lblTavL.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavL.Location = New System.Drawing.Point(23, 283)
        Me.lblTavL.Name = "lblTavL"
        Me.lblTavL.Size = New System.Drawing.Size(45, 15)
        Me.lblTavL.Text = "Liberi"
        '
        'lblTavChiusi
        '
        Me.lblTavChiusi.BackColor = System.Drawing.Color.Yellow
        Me.lblTavChiusi.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavChiusi.Location = New System.Drawing.Point(125, 282)
        Me.lblTavChiusi.Name = "lblTavChiusi"
        Me.lblTavChiusi.Size = New System.Drawing.Size(20, 15)
        Me.lblTavChiusi.TabIndex = 55
        '
        'lblTavLiberi
        '
        Me.lblTavLiberi.BackColor = System.Drawing.Color.Lime
        Me.lblTavLiberi.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblTavLiberi.Location = New System.Drawing.Point(3, 282)
        Me.lblTavLiberi.Name = "lblTavLiberi"
        Me.lblTavLiberi.Size = New System.Drawing.Size(20, 15)
        Me.lblTavLiberi.TabIndex = 54
        '
        'TabRistorante
        '
        Me.TabRistorante.Controls.Add(Me.TabRist1)
        Me.TabRistorante.Controls.Add(Me.TabRist2)
        Me.TabRistorante.Controls.Add(Me.TabRist3)
        Me.TabRistorante.Controls.Add(Me.TabRist4)
        Me.TabRistorante.Controls.Add(Me.TabRist5)
        Me.TabRistorante.Dock = System.Windows.Forms.DockStyle.None
        Me.TabRistorante.Location = New System.Drawing.Point(0, 0)
        Me.TabRistorante.Name = "TabRistorante"
        Me.TabRistorante.SelectedIndex = 0
        Me.TabRistorante.Size = New System.Drawing.Size(240, 279)
        Me.TabRistorante.TabIndex = 0
        '
        'TabRist1
        '
        Me.TabRist1.Controls.Add(Me.Tav1)
        Me.TabRist1.Controls.Add(Me.Tav2)
        Me.TabRist1.Controls.Add(Me.Tav3)
        Me.TabRist1.Controls.Add(Me.Tav4)
        Me.TabRist1.Controls.Add(Me.Tav5)
        Me.TabRist1.Controls.Add(Me.Tav6)
        Me.TabRist1.Controls.Add(Me.Tav7)
        Me.TabRist1.Controls.Add(Me.Tav8)
        Me.TabRist1.Controls.Add(Me.Tav9)
        Me.TabRist1.Controls.Add(Me.Tav10)
        Me.TabRist1.Controls.Add(Me.Tav11)
        Me.TabRist1.Controls.Add(Me.Tav12)
        Me.TabRist1.Controls.Add(Me.Tav13)
        Me.TabRist1.Controls.Add(Me.Tav14)
        Me.TabRist1.Controls.Add(Me.Tav15)
        Me.TabRist1.Controls.Add(Me.Tav16)
        Me.TabRist1.Controls.Add(Me.Tav17)
        Me.TabRist1.Controls.Add(Me.Tav18)
        Me.TabRist1.Controls.Add(Me.Tav19)
        Me.TabRist1.Controls.Add(Me.Tav20)
        Me.TabRist1.Location = New System.Drawing.Point(0, 0)
        Me.TabRist1.Name = "TabRist1"
        Me.TabRist1.Size = New System.Drawing.Size(240, 256)
        Me.TabRist1.Text = "t.1-20"
        '
        'Tav1
        '
        Me.Tav1.BackColor = System.Drawing.Color.Lime
        Me.Tav1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav1.Location = New System.Drawing.Point(9, 1)
        Me.Tav1.Name = "Tav1"
        Me.Tav1.Size = New System.Drawing.Size(55, 50)
        Me.Tav1.TabIndex = 0
        Me.Tav1.Tag = "1"
        Me.Tav1.Text = "Tav. 1"
        Me.Tav1.Visible = False
        '
        'Tav2
        '
        Me.Tav2.BackColor = System.Drawing.Color.Lime
        Me.Tav2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav2.Location = New System.Drawing.Point(65, 1)
        Me.Tav2.Name = "Tav2"
        Me.Tav2.Size = New System.Drawing.Size(55, 50)
        Me.Tav2.TabIndex = 1
        Me.Tav2.Tag = "2"
        Me.Tav2.Text = "Tav. 2"
        Me.Tav2.Visible = False
        '
        'Tav3
        '
        Me.Tav3.BackColor = System.Drawing.Color.Lime
        Me.Tav3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav3.Location = New System.Drawing.Point(121, 1)
        Me.Tav3.Name = "Tav3"
        Me.Tav3.Size = New System.Drawing.Size(55, 50)
        Me.Tav3.TabIndex = 2
        Me.Tav3.Tag = "3"
        Me.Tav3.Text = "Tav. 3"
        Me.Tav3.Visible = False
        '
        'Tav4
        '
        Me.Tav4.BackColor = System.Drawing.Color.Lime
        Me.Tav4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav4.Location = New System.Drawing.Point(177, 1)
        Me.Tav4.Name = "Tav4"
        Me.Tav4.Size = New System.Drawing.Size(55, 50)
        Me.Tav4.TabIndex = 3
        Me.Tav4.Tag = "4"
        Me.Tav4.Text = "Tav. 4"
        Me.Tav4.Visible = False
        '
        'Tav5
        '
        Me.Tav5.BackColor = System.Drawing.Color.Lime
        Me.Tav5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav5.Location = New System.Drawing.Point(9, 52)
        Me.Tav5.Name = "Tav5"
        Me.Tav5.Size = New System.Drawing.Size(55, 50)
        Me.Tav5.TabIndex = 4
        Me.Tav5.Tag = "5"
        Me.Tav5.Text = "Tav. 5"
        Me.Tav5.Visible = False
        '
        'Tav6
        '
        Me.Tav6.BackColor = System.Drawing.Color.Lime
        Me.Tav6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav6.Location = New System.Drawing.Point(65, 52)
        Me.Tav6.Name = "Tav6"
        Me.Tav6.Size = New System.Drawing.Size(55, 50)
        Me.Tav6.TabIndex = 5
        Me.Tav6.Tag = "6"
        Me.Tav6.Text = "Tav. 6"
        Me.Tav6.Visible = False
        '
        'Tav7
        '
        Me.Tav7.BackColor = System.Drawing.Color.Lime
        Me.Tav7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav7.Location = New System.Drawing.Point(121, 52)
        Me.Tav7.Name = "Tav7"
        Me.Tav7.Size = New System.Drawing.Size(55, 50)
        Me.Tav7.TabIndex = 6
        Me.Tav7.Tag = "7"
        Me.Tav7.Text = "Tav. 7"
        Me.Tav7.Visible = False
        '
        'Tav8
        '
        Me.Tav8.BackColor = System.Drawing.Color.Lime
        Me.Tav8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav8.Location = New System.Drawing.Point(177, 52)
        Me.Tav8.Name = "Tav8"
        Me.Tav8.Size = New System.Drawing.Size(55, 50)
        Me.Tav8.TabIndex = 7
        Me.Tav8.Tag = "8"
        Me.Tav8.Text = "Tav. 8"
        Me.Tav8.Visible = False
        '
        'Tav9
        '
        Me.Tav9.BackColor = System.Drawing.Color.Lime
        Me.Tav9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav9.Location = New System.Drawing.Point(9, 103)
        Me.Tav9.Name = "Tav9"
        Me.Tav9.Size = New System.Drawing.Size(55, 50)
        Me.Tav9.TabIndex = 8
        Me.Tav9.Tag = "9"
        Me.Tav9.Text = "Tav. 9"
        Me.Tav9.Visible = False
        '
        'Tav10
        '
        Me.Tav10.BackColor = System.Drawing.Color.Lime
        Me.Tav10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav10.Location = New System.Drawing.Point(65, 103)
        Me.Tav10.Name = "Tav10"
        Me.Tav10.Size = New System.Drawing.Size(55, 50)
        Me.Tav10.TabIndex = 9
        Me.Tav10.Tag = "10"
        Me.Tav10.Text = "Tav. 10"
        Me.Tav10.Visible = False
        '
        'Tav11
        '
        Me.Tav11.BackColor = System.Drawing.Color.Lime
        Me.Tav11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav11.Location = New System.Drawing.Point(121, 103)
        Me.Tav11.Name = "Tav11"
        Me.Tav11.Size = New System.Drawing.Size(55, 50)
        Me.Tav11.TabIndex = 10
        Me.Tav11.Tag = "11"
        Me.Tav11.Text = "Tav. 11"
        Me.Tav11.Visible = False
        '
        'Tav12
        '
        Me.Tav12.BackColor = System.Drawing.Color.Lime
        Me.Tav12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav12.Location = New System.Drawing.Point(177, 103)
        Me.Tav12.Name = "Tav12"
        Me.Tav12.Size = New System.Drawing.Size(55, 50)
        Me.Tav12.TabIndex = 11
        Me.Tav12.Tag = "12"
        Me.Tav12.Text = "Tav. 12"
        Me.Tav12.Visible = False
        '
        'Tav13
        '
        Me.Tav13.BackColor = System.Drawing.Color.Lime
        Me.Tav13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav13.Location = New System.Drawing.Point(9, 154)
        Me.Tav13.Name = "Tav13"
        Me.Tav13.Size = New System.Drawing.Size(55, 50)
        Me.Tav13.TabIndex = 12
        Me.Tav13.Tag = "13"
        Me.Tav13.Text = "Tav. 13"
        Me.Tav13.Visible = False
        '
        'Tav14
        '
        Me.Tav14.BackColor = System.Drawing.Color.Lime
        Me.Tav14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav14.Location = New System.Drawing.Point(65, 154)
        Me.Tav14.Name = "Tav14"
        Me.Tav14.Size = New System.Drawing.Size(55, 50)
        Me.Tav14.TabIndex = 13
        Me.Tav14.Tag = "14"
        Me.Tav14.Text = "Tav. 14"
        Me.Tav14.Visible = False
        '
        'Tav15
        '
        Me.Tav15.BackColor = System.Drawing.Color.Lime
        Me.Tav15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav15.Location = New System.Drawing.Point(121, 154)
        Me.Tav15.Name = "Tav15"
        Me.Tav15.Size = New System.Drawing.Size(55, 50)
        Me.Tav15.TabIndex = 14
        Me.Tav15.Tag = "15"
        Me.Tav15.Text = "Tav. 15"
        Me.Tav15.Visible = False
        '
        'Tav16
        '
        Me.Tav16.BackColor = System.Drawing.Color.Lime
        Me.Tav16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav16.Location = New System.Drawing.Point(177, 154)
        Me.Tav16.Name = "Tav16"
        Me.Tav16.Size = New System.Drawing.Size(55, 50)
        Me.Tav16.TabIndex = 15
        Me.Tav16.Tag = "16"
        Me.Tav16.Text = "Tav. 16"
        Me.Tav16.Visible = False
        '
        'Tav17
        '
        Me.Tav17.BackColor = System.Drawing.Color.Lime
        Me.Tav17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav17.Location = New System.Drawing.Point(9, 205)
        Me.Tav17.Name = "Tav17"
        Me.Tav17.Size = New System.Drawing.Size(55, 50)
        Me.Tav17.TabIndex = 16
        Me.Tav17.Tag = "17"
        Me.Tav17.Text = "Tav. 17"
        Me.Tav17.Visible = False
        '
        'Tav18
        '
        Me.Tav18.BackColor = System.Drawing.Color.Lime
        Me.Tav18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav18.Location = New System.Drawing.Point(65, 205)
        Me.Tav18.Name = "Tav18"
        Me.Tav18.Size = New System.Drawing.Size(55, 50)
        Me.Tav18.TabIndex = 17
        Me.Tav18.Tag = "18"
        Me.Tav18.Text = "Tav. 18"
        Me.Tav18.Visible = False
        '
        'Tav19
        '
        Me.Tav19.BackColor = System.Drawing.Color.Lime
        Me.Tav19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav19.Location = New System.Drawing.Point(121, 205)
        Me.Tav19.Name = "Tav19"
        Me.Tav19.Size = New System.Drawing.Size(55, 50)
        Me.Tav19.TabIndex = 18
        Me.Tav19.Tag = "19"
        Me.Tav19.Text = "Tav. 19"
        Me.Tav19.Visible = False
        '
        'Tav20
        '
        Me.Tav20.BackColor = System.Drawing.Color.Lime
        Me.Tav20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav20.Location = New System.Drawing.Point(177, 205)
        Me.Tav20.Name = "Tav20"
        Me.Tav20.Size = New System.Drawing.Size(55, 50)
        Me.Tav20.TabIndex = 19
        Me.Tav20.Tag = "20"
        Me.Tav20.Text = "Tav. 20"
        Me.Tav20.Visible = False
        '
        'TabRist2
        '
        Me.TabRist2.Controls.Add(Me.Tav21)
        Me.TabRist2.Controls.Add(Me.Tav22)
        Me.TabRist2.Controls.Add(Me.Tav23)
        Me.TabRist2.Controls.Add(Me.Tav24)
        Me.TabRist2.Controls.Add(Me.Tav25)
        Me.TabRist2.Controls.Add(Me.Tav26)
        Me.TabRist2.Controls.Add(Me.Tav27)
        Me.TabRist2.Controls.Add(Me.Tav28)
        Me.TabRist2.Controls.Add(Me.Tav29)
        Me.TabRist2.Controls.Add(Me.Tav30)
        Me.TabRist2.Controls.Add(Me.Tav31)
        Me.TabRist2.Controls.Add(Me.Tav32)
        Me.TabRist2.Controls.Add(Me.Tav33)
        Me.TabRist2.Controls.Add(Me.Tav34)
        Me.TabRist2.Controls.Add(Me.Tav35)
        Me.TabRist2.Controls.Add(Me.Tav36)
        Me.TabRist2.Controls.Add(Me.Tav37)
        Me.TabRist2.Controls.Add(Me.Tav38)
        Me.TabRist2.Controls.Add(Me.Tav39)
        Me.TabRist2.Controls.Add(Me.Tav40)
        Me.TabRist2.Location = New System.Drawing.Point(0, 0)
        Me.TabRist2.Name = "TabRist2"
        Me.TabRist2.Size = New System.Drawing.Size(232, 253)
        Me.TabRist2.Text = "t.21-40"
        '
        'Tav21
        '
        Me.Tav21.BackColor = System.Drawing.Color.Lime
        Me.Tav21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav21.Location = New System.Drawing.Point(9, 1)
        Me.Tav21.Name = "Tav21"
        Me.Tav21.Size = New System.Drawing.Size(55, 50)
        Me.Tav21.TabIndex = 20
        Me.Tav21.Tag = "21"
        Me.Tav21.Text = "Tav. 21"
        Me.Tav21.Visible = False
        '
        'Tav22
        '
        Me.Tav22.BackColor = System.Drawing.Color.Lime
        Me.Tav22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav22.Location = New System.Drawing.Point(65, 1)
        Me.Tav22.Name = "Tav22"
        Me.Tav22.Size = New System.Drawing.Size(55, 50)
        Me.Tav22.TabIndex = 21
        Me.Tav22.Tag = "22"
        Me.Tav22.Text = "Tav. 22"
        Me.Tav22.Visible = False
        '
        'Tav23
        '
        Me.Tav23.BackColor = System.Drawing.Color.Lime
        Me.Tav23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav23.Location = New System.Drawing.Point(121, 1)
        Me.Tav23.Name = "Tav23"
        Me.Tav23.Size = New System.Drawing.Size(55, 50)
        Me.Tav23.TabIndex = 22
        Me.Tav23.Tag = "23"
        Me.Tav23.Text = "Tav. 23"
        Me.Tav23.Visible = False
        '
        'Tav24
        '
        Me.Tav24.BackColor = System.Drawing.Color.Lime
        Me.Tav24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav24.Location = New System.Drawing.Point(177, 1)
        Me.Tav24.Name = "Tav24"
        Me.Tav24.Size = New System.Drawing.Size(55, 50)
        Me.Tav24.TabIndex = 23
        Me.Tav24.Tag = "24"
        Me.Tav24.Text = "Tav. 24"
        Me.Tav24.Visible = False
        '
        'Tav25
        '
        Me.Tav25.BackColor = System.Drawing.Color.Lime
        Me.Tav25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav25.Location = New System.Drawing.Point(9, 52)
        Me.Tav25.Name = "Tav25"
        Me.Tav25.Size = New System.Drawing.Size(55, 50)
        Me.Tav25.TabIndex = 24
        Me.Tav25.Tag = "25"
        Me.Tav25.Text = "Tav. 25"
        Me.Tav25.Visible = False
        '
        'Tav26
        '
        Me.Tav26.BackColor = System.Drawing.Color.Lime
        Me.Tav26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav26.Location = New System.Drawing.Point(65, 52)
        Me.Tav26.Name = "Tav26"
        Me.Tav26.Size = New System.Drawing.Size(55, 50)
        Me.Tav26.TabIndex = 25
        Me.Tav26.Tag = "26"
        Me.Tav26.Text = "Tav. 26"
        Me.Tav26.Visible = False
        '
        'Tav27
        '
        Me.Tav27.BackColor = System.Drawing.Color.Lime
        Me.Tav27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav27.Location = New System.Drawing.Point(121, 52)
        Me.Tav27.Name = "Tav27"
        Me.Tav27.Size = New System.Drawing.Size(55, 50)
        Me.Tav27.TabIndex = 26
        Me.Tav27.Tag = "27"
        Me.Tav27.Text = "Tav. 27"
        Me.Tav27.Visible = False
        '
        'Tav28
        '
        Me.Tav28.BackColor = System.Drawing.Color.Lime
        Me.Tav28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav28.Location = New System.Drawing.Point(177, 52)
        Me.Tav28.Name = "Tav28"
        Me.Tav28.Size = New System.Drawing.Size(55, 50)
        Me.Tav28.TabIndex = 27
        Me.Tav28.Tag = "28"
        Me.Tav28.Text = "Tav. 28"
        Me.Tav28.Visible = False
        '
        'Tav29
        '
        Me.Tav29.BackColor = System.Drawing.Color.Lime
        Me.Tav29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav29.Location = New System.Drawing.Point(9, 103)
        Me.Tav29.Name = "Tav29"
        Me.Tav29.Size = New System.Drawing.Size(55, 50)
        Me.Tav29.TabIndex = 28
        Me.Tav29.Tag = "29"
        Me.Tav29.Text = "Tav. 29"
        Me.Tav29.Visible = False
        '
        'Tav30
        '
        Me.Tav30.BackColor = System.Drawing.Color.Lime
        Me.Tav30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav30.Location = New System.Drawing.Point(65, 103)
        Me.Tav30.Name = "Tav30"
        Me.Tav30.Size = New System.Drawing.Size(55, 50)
        Me.Tav30.TabIndex = 29
        Me.Tav30.Tag = "30"
        Me.Tav30.Text = "Tav. 30"
        Me.Tav30.Visible = False
        '
        'Tav31
        '
        Me.Tav31.BackColor = System.Drawing.Color.Lime
        Me.Tav31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav31.Location = New System.Drawing.Point(121, 103)
        Me.Tav31.Name = "Tav31"
        Me.Tav31.Size = New System.Drawing.Size(55, 50)
        Me.Tav31.TabIndex = 30
        Me.Tav31.Tag = "31"
        Me.Tav31.Text = "Tav. 31"
        Me.Tav31.Visible = False
        '
        'Tav32
        '
        Me.Tav32.BackColor = System.Drawing.Color.Lime
        Me.Tav32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav32.Location = New System.Drawing.Point(177, 103)
        Me.Tav32.Name = "Tav32"
        Me.Tav32.Size = New System.Drawing.Size(55, 50)
        Me.Tav32.TabIndex = 31
        Me.Tav32.Tag = "32"
        Me.Tav32.Text = "Tav. 32"
        Me.Tav32.Visible = False
        '
        'Tav33
        '
        Me.Tav33.BackColor = System.Drawing.Color.Lime
        Me.Tav33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav33.Location = New System.Drawing.Point(9, 154)
        Me.Tav33.Name = "Tav33"
        Me.Tav33.Size = New System.Drawing.Size(55, 50)
        Me.Tav33.TabIndex = 32
        Me.Tav33.Tag = "33"
        Me.Tav33.Text = "Tav. 33"
        Me.Tav33.Visible = False
        '
        'Tav34
        '
        Me.Tav34.BackColor = System.Drawing.Color.Lime
        Me.Tav34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav34.Location = New System.Drawing.Point(65, 154)
        Me.Tav34.Name = "Tav34"
        Me.Tav34.Size = New System.Drawing.Size(55, 50)
        Me.Tav34.TabIndex = 33
        Me.Tav34.Tag = "34"
        Me.Tav34.Text = "Tav. 34"
        Me.Tav34.Visible = False
        '
        'Tav35
        '
        Me.Tav35.BackColor = System.Drawing.Color.Lime
        Me.Tav35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav35.Location = New System.Drawing.Point(121, 154)
        Me.Tav35.Name = "Tav35"
        Me.Tav35.Size = New System.Drawing.Size(55, 50)
        Me.Tav35.TabIndex = 34
        Me.Tav35.Tag = "35"
        Me.Tav35.Text = "Tav. 35"
        Me.Tav35.Visible = False
        '
        'Tav36
        '
        Me.Tav36.BackColor = System.Drawing.Color.Lime
        Me.Tav36.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav36.Location = New System.Drawing.Point(177, 154)
        Me.Tav36.Name = "Tav36"
        Me.Tav36.Size = New System.Drawing.Size(55, 50)
        Me.Tav36.TabIndex = 35
        Me.Tav36.Tag = "36"
        Me.Tav36.Text = "Tav. 36"
        Me.Tav36.Visible = False
        '
        'Tav37
        '
        Me.Tav37.BackColor = System.Drawing.Color.Lime
        Me.Tav37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav37.Location = New System.Drawing.Point(9, 205)
        Me.Tav37.Name = "Tav37"
        Me.Tav37.Size = New System.Drawing.Size(55, 50)
        Me.Tav37.TabIndex = 36
        Me.Tav37.Tag = "37"
        Me.Tav37.Text = "Tav. 37"
        Me.Tav37.Visible = False
        '
        'Tav38
        '
        Me.Tav38.BackColor = System.Drawing.Color.Lime
        Me.Tav38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav38.Location = New System.Drawing.Point(65, 205)
        Me.Tav38.Name = "Tav38"
        Me.Tav38.Size = New System.Drawing.Size(55, 50)
        Me.Tav38.TabIndex = 37
        Me.Tav38.Tag = "38"
        Me.Tav38.Text = "Tav. 38"
        Me.Tav38.Visible = False
        '
        'Tav39
        '
        Me.Tav39.BackColor = System.Drawing.Color.Lime
        Me.Tav39.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav39.Location = New System.Drawing.Point(121, 205)
        Me.Tav39.Name = "Tav39"
        Me.Tav39.Size = New System.Drawing.Size(55, 50)
        Me.Tav39.TabIndex = 38
        Me.Tav39.Tag = "39"
        Me.Tav39.Text = "Tav. 39"
        Me.Tav39.Visible = False
        '
        'Tav40
        '
        Me.Tav40.BackColor = System.Drawing.Color.Lime
        Me.Tav40.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav40.Location = New System.Drawing.Point(177, 205)
        Me.Tav40.Name = "Tav40"
        Me.Tav40.Size = New System.Drawing.Size(55, 50)
        Me.Tav40.TabIndex = 39
        Me.Tav40.Tag = "40"
        Me.Tav40.Text = "Tav. 40"
        Me.Tav40.Visible = False
        '
        'TabRist3
        '
        Me.TabRist3.Controls.Add(Me.Tav60)
        Me.TabRist3.Controls.Add(Me.Tav59)
        Me.TabRist3.Controls.Add(Me.Tav58)
        Me.TabRist3.Controls.Add(Me.Tav57)
        Me.TabRist3.Controls.Add(Me.Tav56)
        Me.TabRist3.Controls.Add(Me.Tav55)
        Me.TabRist3.Controls.Add(Me.Tav54)
        Me.TabRist3.Controls.Add(Me.Tav53)
        Me.TabRist3.Controls.Add(Me.Tav52)
        Me.TabRist3.Controls.Add(Me.Tav51)
        Me.TabRist3.Controls.Add(Me.Tav50)
        Me.TabRist3.Controls.Add(Me.Tav49)
        Me.TabRist3.Controls.Add(Me.Tav48)
        Me.TabRist3.Controls.Add(Me.Tav47)
        Me.TabRist3.Controls.Add(Me.Tav46)
        Me.TabRist3.Controls.Add(Me.Tav45)
        Me.TabRist3.Controls.Add(Me.Tav44)
        Me.TabRist3.Controls.Add(Me.Tav43)
        Me.TabRist3.Controls.Add(Me.Tav42)
        Me.TabRist3.Controls.Add(Me.Tav41)
        Me.TabRist3.Location = New System.Drawing.Point(0, 0)
        Me.TabRist3.Name = "TabRist3"
        Me.TabRist3.Size = New System.Drawing.Size(232, 253)
        Me.TabRist3.Text = "t.41-60"
        '
        'Tav60
        '
        Me.Tav60.BackColor = System.Drawing.Color.Lime
        Me.Tav60.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav60.Location = New System.Drawing.Point(177, 205)
        Me.Tav60.Name = "Tav60"
        Me.Tav60.Size = New System.Drawing.Size(55, 50)
        Me.Tav60.TabIndex = 59
        Me.Tav60.Tag = "60"
        Me.Tav60.Text = "Tav. 60"
        Me.Tav60.Visible = False
        '
        'Tav59
        '
        Me.Tav59.BackColor = System.Drawing.Color.Lime
        Me.Tav59.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav59.Location = New System.Drawing.Point(121, 205)
        Me.Tav59.Name = "Tav59"
        Me.Tav59.Size = New System.Drawing.Size(55, 50)
        Me.Tav59.TabIndex = 58
        Me.Tav59.Tag = "59"
        Me.Tav59.Text = "Tav. 59"
        Me.Tav59.Visible = False
        '
        'Tav58
        '
        Me.Tav58.BackColor = System.Drawing.Color.Lime
        Me.Tav58.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav58.Location = New System.Drawing.Point(65, 205)
        Me.Tav58.Name = "Tav58"
        Me.Tav58.Size = New System.Drawing.Size(55, 50)
        Me.Tav58.TabIndex = 57
        Me.Tav58.Tag = "58"
        Me.Tav58.Text = "Tav. 58"
        Me.Tav58.Visible = False
        '
        'Tav57
        '
        Me.Tav57.BackColor = System.Drawing.Color.Lime
        Me.Tav57.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav57.Location = New System.Drawing.Point(9, 205)
        Me.Tav57.Name = "Tav57"
        Me.Tav57.Size = New System.Drawing.Size(55, 50)
        Me.Tav57.TabIndex = 56
        Me.Tav57.Tag = "57"
        Me.Tav57.Text = "Tav. 57"
        Me.Tav57.Visible = False
        '
        'Tav56
        '
        Me.Tav56.BackColor = System.Drawing.Color.Lime
        Me.Tav56.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav56.Location = New System.Drawing.Point(177, 154)
        Me.Tav56.Name = "Tav56"
        Me.Tav56.Size = New System.Drawing.Size(55, 50)
        Me.Tav56.TabIndex = 55
        Me.Tav56.Tag = "56"
        Me.Tav56.Text = "Tav. 56"
        Me.Tav56.Visible = False
        '
        'Tav55
        '
        Me.Tav55.BackColor = System.Drawing.Color.Lime
        Me.Tav55.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav55.Location = New System.Drawing.Point(121, 154)
        Me.Tav55.Name = "Tav55"
        Me.Tav55.Size = New System.Drawing.Size(55, 50)
        Me.Tav55.TabIndex = 54
        Me.Tav55.Tag = "55"
        Me.Tav55.Text = "Tav. 55"
        Me.Tav55.Visible = False
        '
        'Tav54
        '
        Me.Tav54.BackColor = System.Drawing.Color.Lime
        Me.Tav54.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav54.Location = New System.Drawing.Point(65, 154)
        Me.Tav54.Name = "Tav54"
        Me.Tav54.Size = New System.Drawing.Size(55, 50)
        Me.Tav54.TabIndex = 53
        Me.Tav54.Tag = "54"
        Me.Tav54.Text = "Tav. 54"
        Me.Tav54.Visible = False
        '
        'Tav53
        '
        Me.Tav53.BackColor = System.Drawing.Color.Lime
        Me.Tav53.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav53.Location = New System.Drawing.Point(9, 154)
        Me.Tav53.Name = "Tav53"
        Me.Tav53.Size = New System.Drawing.Size(55, 50)
        Me.Tav53.TabIndex = 52
        Me.Tav53.Tag = "53"
        Me.Tav53.Text = "Tav. 53"
        Me.Tav53.Visible = False
        '
        'Tav52
        '
        Me.Tav52.BackColor = System.Drawing.Color.Lime
        Me.Tav52.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav52.Location = New System.Drawing.Point(177, 103)
        Me.Tav52.Name = "Tav52"
        Me.Tav52.Size = New System.Drawing.Size(55, 50)
        Me.Tav52.TabIndex = 51
        Me.Tav52.Tag = "52"
        Me.Tav52.Text = "Tav. 52"
        Me.Tav52.Visible = False
        '
        'Tav51
        '
        Me.Tav51.BackColor = System.Drawing.Color.Lime
        Me.Tav51.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav51.Location = New System.Drawing.Point(121, 103)
        Me.Tav51.Name = "Tav51"
        Me.Tav51.Size = New System.Drawing.Size(55, 50)
        Me.Tav51.TabIndex = 50
        Me.Tav51.Tag = "51"
        Me.Tav51.Text = "Tav. 51"
        Me.Tav51.Visible = False
        '
        'Tav50
        '
        Me.Tav50.BackColor = System.Drawing.Color.Lime
        Me.Tav50.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav50.Location = New System.Drawing.Point(65, 103)
        Me.Tav50.Name = "Tav50"
        Me.Tav50.Size = New System.Drawing.Size(55, 50)
        Me.Tav50.TabIndex = 49
        Me.Tav50.Tag = "50"
        Me.Tav50.Text = "Tav. 50"
        Me.Tav50.Visible = False
        '
        'Tav49
        '
        Me.Tav49.BackColor = System.Drawing.Color.Lime
        Me.Tav49.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav49.Location = New System.Drawing.Point(9, 103)
        Me.Tav49.Name = "Tav49"
        Me.Tav49.Size = New System.Drawing.Size(55, 50)
        Me.Tav49.TabIndex = 48
        Me.Tav49.Tag = "49"
        Me.Tav49.Text = "Tav. 49"
        Me.Tav49.Visible = False
        '
        'Tav48
        '
        Me.Tav48.BackColor = System.Drawing.Color.Lime
        Me.Tav48.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav48.Location = New System.Drawing.Point(177, 52)
        Me.Tav48.Name = "Tav48"
        Me.Tav48.Size = New System.Drawing.Size(55, 50)
        Me.Tav48.TabIndex = 47
        Me.Tav48.Tag = "48"
        Me.Tav48.Text = "Tav. 48"
        Me.Tav48.Visible = False
        '
        'Tav47
        '
        Me.Tav47.BackColor = System.Drawing.Color.Lime
        Me.Tav47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav47.Location = New System.Drawing.Point(121, 52)
        Me.Tav47.Name = "Tav47"
        Me.Tav47.Size = New System.Drawing.Size(55, 50)
        Me.Tav47.TabIndex = 46
        Me.Tav47.Tag = "47"
        Me.Tav47.Text = "Tav. 47"
        Me.Tav47.Visible = False
        '
        'Tav46
        '
        Me.Tav46.BackColor = System.Drawing.Color.Lime
        Me.Tav46.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav46.Location = New System.Drawing.Point(65, 52)
        Me.Tav46.Name = "Tav46"
        Me.Tav46.Size = New System.Drawing.Size(55, 50)
        Me.Tav46.TabIndex = 45
        Me.Tav46.Tag = "46"
        Me.Tav46.Text = "Tav. 46"
        Me.Tav46.Visible = False
        '
        'Tav45
        '
        Me.Tav45.BackColor = System.Drawing.Color.Lime
        Me.Tav45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav45.Location = New System.Drawing.Point(9, 52)
        Me.Tav45.Name = "Tav45"
        Me.Tav45.Size = New System.Drawing.Size(55, 50)
        Me.Tav45.TabIndex = 44
        Me.Tav45.Tag = "45"
        Me.Tav45.Text = "Tav. 45"
        Me.Tav45.Visible = False
        '
        'Tav44
        '
        Me.Tav44.BackColor = System.Drawing.Color.Lime
        Me.Tav44.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav44.Location = New System.Drawing.Point(177, 1)
        Me.Tav44.Name = "Tav44"
        Me.Tav44.Size = New System.Drawing.Size(55, 50)
        Me.Tav44.TabIndex = 43
        Me.Tav44.Tag = "44"
        Me.Tav44.Text = "Tav. 44"
        Me.Tav44.Visible = False
        '
        'Tav43
        '
        Me.Tav43.BackColor = System.Drawing.Color.Lime
        Me.Tav43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav43.Location = New System.Drawing.Point(121, 1)
        Me.Tav43.Name = "Tav43"
        Me.Tav43.Size = New System.Drawing.Size(55, 50)
        Me.Tav43.TabIndex = 42
        Me.Tav43.Tag = "43"
        Me.Tav43.Text = "Tav. 43"
        Me.Tav43.Visible = False
        '
        'Tav42
        '
        Me.Tav42.BackColor = System.Drawing.Color.Lime
        Me.Tav42.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav42.Location = New System.Drawing.Point(65, 1)
        Me.Tav42.Name = "Tav42"
        Me.Tav42.Size = New System.Drawing.Size(55, 50)
        Me.Tav42.TabIndex = 41
        Me.Tav42.Tag = "42"
        Me.Tav42.Text = "Tav. 42"
        Me.Tav42.Visible = False
        '
        'Tav41
        '
        Me.Tav41.BackColor = System.Drawing.Color.Lime
        Me.Tav41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav41.Location = New System.Drawing.Point(9, 1)
        Me.Tav41.Name = "Tav41"
        Me.Tav41.Size = New System.Drawing.Size(55, 50)
        Me.Tav41.TabIndex = 40
        Me.Tav41.Tag = "41"
        Me.Tav41.Text = "Tav. 41"
        Me.Tav41.Visible = False
        '
        'TabRist4
        '
        Me.TabRist4.Controls.Add(Me.Tav80)
        Me.TabRist4.Controls.Add(Me.Tav79)
        Me.TabRist4.Controls.Add(Me.Tav78)
        Me.TabRist4.Controls.Add(Me.Tav77)
        Me.TabRist4.Controls.Add(Me.Tav76)
        Me.TabRist4.Controls.Add(Me.Tav75)
        Me.TabRist4.Controls.Add(Me.Tav74)
        Me.TabRist4.Controls.Add(Me.Tav73)
        Me.TabRist4.Controls.Add(Me.Tav72)
        Me.TabRist4.Controls.Add(Me.Tav71)
        Me.TabRist4.Controls.Add(Me.Tav70)
        Me.TabRist4.Controls.Add(Me.Tav69)
        Me.TabRist4.Controls.Add(Me.Tav68)
        Me.TabRist4.Controls.Add(Me.Tav67)
        Me.TabRist4.Controls.Add(Me.Tav66)
        Me.TabRist4.Controls.Add(Me.Tav65)
        Me.TabRist4.Controls.Add(Me.Tav64)
        Me.TabRist4.Controls.Add(Me.Tav63)
        Me.TabRist4.Controls.Add(Me.Tav62)
        Me.TabRist4.Controls.Add(Me.Tav61)
        Me.TabRist4.Location = New System.Drawing.Point(0, 0)
        Me.TabRist4.Name = "TabRist4"
        Me.TabRist4.Size = New System.Drawing.Size(232, 253)
        Me.TabRist4.Text = "t.61-80"
        '
        'Tav80
        '
        Me.Tav80.BackColor = System.Drawing.Color.Lime
        Me.Tav80.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav80.Location = New System.Drawing.Point(177, 205)
        Me.Tav80.Name = "Tav80"
        Me.Tav80.Size = New System.Drawing.Size(55, 50)
        Me.Tav80.TabIndex = 79
        Me.Tav80.Tag = "80"
        Me.Tav80.Text = "Tav. 80"
        Me.Tav80.Visible = False
        '
        'Tav79
        '
        Me.Tav79.BackColor = System.Drawing.Color.Lime
        Me.Tav79.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav79.Location = New System.Drawing.Point(121, 205)
        Me.Tav79.Name = "Tav79"
        Me.Tav79.Size = New System.Drawing.Size(55, 50)
        Me.Tav79.TabIndex = 78
        Me.Tav79.Tag = "79"
        Me.Tav79.Text = "Tav. 79"
        Me.Tav79.Visible = False
        '
        'Tav78
        '
        Me.Tav78.BackColor = System.Drawing.Color.Lime
        Me.Tav78.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav78.Location = New System.Drawing.Point(65, 205)
        Me.Tav78.Name = "Tav78"
        Me.Tav78.Size = New System.Drawing.Size(55, 50)
        Me.Tav78.TabIndex = 77
        Me.Tav78.Tag = "78"
        Me.Tav78.Text = "Tav. 78"
        Me.Tav78.Visible = False
        '
        'Tav77
        '
        Me.Tav77.BackColor = System.Drawing.Color.Lime
        Me.Tav77.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav77.Location = New System.Drawing.Point(9, 205)
        Me.Tav77.Name = "Tav77"
        Me.Tav77.Size = New System.Drawing.Size(55, 50)
        Me.Tav77.TabIndex = 76
        Me.Tav77.Tag = "77"
        Me.Tav77.Text = "Tav. 77"
        Me.Tav77.Visible = False
        '
        'Tav76
        '
        Me.Tav76.BackColor = System.Drawing.Color.Lime
        Me.Tav76.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav76.Location = New System.Drawing.Point(177, 154)
        Me.Tav76.Name = "Tav76"
        Me.Tav76.Size = New System.Drawing.Size(55, 50)
        Me.Tav76.TabIndex = 75
        Me.Tav76.Tag = "76"
        Me.Tav76.Text = "Tav. 76"
        Me.Tav76.Visible = False
        '
        'Tav75
        '
        Me.Tav75.BackColor = System.Drawing.Color.Lime
        Me.Tav75.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav75.Location = New System.Drawing.Point(121, 154)
        Me.Tav75.Name = "Tav75"
        Me.Tav75.Size = New System.Drawing.Size(55, 50)
        Me.Tav75.TabIndex = 74
        Me.Tav75.Tag = "75"
        Me.Tav75.Text = "Tav. 75"
        Me.Tav75.Visible = False
        '
        'Tav74
        '
        Me.Tav74.BackColor = System.Drawing.Color.Lime
        Me.Tav74.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav74.Location = New System.Drawing.Point(65, 154)
        Me.Tav74.Name = "Tav74"
        Me.Tav74.Size = New System.Drawing.Size(55, 50)
        Me.Tav74.TabIndex = 73
        Me.Tav74.Tag = "74"
        Me.Tav74.Text = "Tav. 74"
        Me.Tav74.Visible = False
        '
        'Tav73
        '
        Me.Tav73.BackColor = System.Drawing.Color.Lime
        Me.Tav73.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav73.Location = New System.Drawing.Point(9, 154)
        Me.Tav73.Name = "Tav73"
        Me.Tav73.Size = New System.Drawing.Size(55, 50)
        Me.Tav73.TabIndex = 72
        Me.Tav73.Tag = "73"
        Me.Tav73.Text = "Tav. 73"
        Me.Tav73.Visible = False
        '
        'Tav72
        '
        Me.Tav72.BackColor = System.Drawing.Color.Lime
        Me.Tav72.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav72.Location = New System.Drawing.Point(177, 103)
        Me.Tav72.Name = "Tav72"
        Me.Tav72.Size = New System.Drawing.Size(55, 50)
        Me.Tav72.TabIndex = 71
        Me.Tav72.Tag = "72"
        Me.Tav72.Text = "Tav. 72"
        Me.Tav72.Visible = False
        '
        'Tav71
        '
        Me.Tav71.BackColor = System.Drawing.Color.Lime
        Me.Tav71.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav71.Location = New System.Drawing.Point(121, 103)
        Me.Tav71.Name = "Tav71"
        Me.Tav71.Size = New System.Drawing.Size(55, 50)
        Me.Tav71.TabIndex = 70
        Me.Tav71.Tag = "71"
        Me.Tav71.Text = "Tav. 71"
        Me.Tav71.Visible = False
        '
        'Tav70
        '
        Me.Tav70.BackColor = System.Drawing.Color.Lime
        Me.Tav70.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav70.Location = New System.Drawing.Point(65, 103)
        Me.Tav70.Name = "Tav70"
        Me.Tav70.Size = New System.Drawing.Size(55, 50)
        Me.Tav70.TabIndex = 69
        Me.Tav70.Tag = "70"
        Me.Tav70.Text = "Tav. 70"
        Me.Tav70.Visible = False
        '
        'Tav69
        '
        Me.Tav69.BackColor = System.Drawing.Color.Lime
        Me.Tav69.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav69.Location = New System.Drawing.Point(9, 103)
        Me.Tav69.Name = "Tav69"
        Me.Tav69.Size = New System.Drawing.Size(55, 50)
        Me.Tav69.TabIndex = 68
        Me.Tav69.Tag = "69"
        Me.Tav69.Text = "Tav. 69"
        Me.Tav69.Visible = False
        '
        'Tav68
        '
        Me.Tav68.BackColor = System.Drawing.Color.Lime
        Me.Tav68.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav68.Location = New System.Drawing.Point(177, 52)
        Me.Tav68.Name = "Tav68"
        Me.Tav68.Size = New System.Drawing.Size(55, 50)
        Me.Tav68.TabIndex = 67
        Me.Tav68.Tag = "68"
        Me.Tav68.Text = "Tav. 68"
        Me.Tav68.Visible = False
        '
        'Tav67
        '
        Me.Tav67.BackColor = System.Drawing.Color.Lime
        Me.Tav67.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav67.Location = New System.Drawing.Point(121, 52)
        Me.Tav67.Name = "Tav67"
        Me.Tav67.Size = New System.Drawing.Size(55, 50)
        Me.Tav67.TabIndex = 66
        Me.Tav67.Tag = "67"
        Me.Tav67.Text = "Tav. 67"
        Me.Tav67.Visible = False
        '
        'Tav66
        '
        Me.Tav66.BackColor = System.Drawing.Color.Lime
        Me.Tav66.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav66.Location = New System.Drawing.Point(65, 52)
        Me.Tav66.Name = "Tav66"
        Me.Tav66.Size = New System.Drawing.Size(55, 50)
        Me.Tav66.TabIndex = 65
        Me.Tav66.Tag = "66"
        Me.Tav66.Text = "Tav. 66"
        Me.Tav66.Visible = False
        '
        'Tav65
        '
        Me.Tav65.BackColor = System.Drawing.Color.Lime
        Me.Tav65.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav65.Location = New System.Drawing.Point(9, 52)
        Me.Tav65.Name = "Tav65"
        Me.Tav65.Size = New System.Drawing.Size(55, 50)
        Me.Tav65.TabIndex = 64
        Me.Tav65.Tag = "65"
        Me.Tav65.Text = "Tav. 65"
        Me.Tav65.Visible = False
        '
        'Tav64
        '
        Me.Tav64.BackColor = System.Drawing.Color.Lime
        Me.Tav64.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav64.Location = New System.Drawing.Point(177, 1)
        Me.Tav64.Name = "Tav64"
        Me.Tav64.Size = New System.Drawing.Size(55, 50)
        Me.Tav64.TabIndex = 63
        Me.Tav64.Tag = "64"
        Me.Tav64.Text = "Tav. 64"
        Me.Tav64.Visible = False
        '
        'Tav63
        '
        Me.Tav63.BackColor = System.Drawing.Color.Lime
        Me.Tav63.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav63.Location = New System.Drawing.Point(121, 1)
        Me.Tav63.Name = "Tav63"
        Me.Tav63.Size = New System.Drawing.Size(55, 50)
        Me.Tav63.TabIndex = 62
        Me.Tav63.Tag = "63"
        Me.Tav63.Text = "Tav. 63"
        Me.Tav63.Visible = False
        '
        'Tav62
        '
        Me.Tav62.BackColor = System.Drawing.Color.Lime
        Me.Tav62.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav62.Location = New System.Drawing.Point(65, 1)
        Me.Tav62.Name = "Tav62"
        Me.Tav62.Size = New System.Drawing.Size(55, 50)
        Me.Tav62.TabIndex = 61
        Me.Tav62.Tag = "62"
        Me.Tav62.Text = "Tav. 62"
        Me.Tav62.Visible = False
        '
        'Tav61
        '
        Me.Tav61.BackColor = System.Drawing.Color.Lime
        Me.Tav61.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav61.Location = New System.Drawing.Point(9, 1)
        Me.Tav61.Name = "Tav61"
        Me.Tav61.Size = New System.Drawing.Size(55, 50)
        Me.Tav61.TabIndex = 60
        Me.Tav61.Tag = "61"
        Me.Tav61.Text = "Tav. 61"
        Me.Tav61.Visible = False
        '
        'TabRist5
        '
        Me.TabRist5.Controls.Add(Me.Tav81)
        Me.TabRist5.Controls.Add(Me.Tav82)
        Me.TabRist5.Controls.Add(Me.Tav83)
        Me.TabRist5.Controls.Add(Me.Tav84)
        Me.TabRist5.Controls.Add(Me.Tav85)
        Me.TabRist5.Controls.Add(Me.Tav86)
        Me.TabRist5.Controls.Add(Me.Tav87)
        Me.TabRist5.Controls.Add(Me.Tav88)
        Me.TabRist5.Controls.Add(Me.Tav89)
        Me.TabRist5.Controls.Add(Me.Tav90)
        Me.TabRist5.Controls.Add(Me.Tav91)
        Me.TabRist5.Controls.Add(Me.Tav92)
        Me.TabRist5.Controls.Add(Me.Tav93)
        Me.TabRist5.Controls.Add(Me.Tav94)
        Me.TabRist5.Controls.Add(Me.Tav95)
        Me.TabRist5.Controls.Add(Me.Tav96)
        Me.TabRist5.Controls.Add(Me.Tav97)
        Me.TabRist5.Controls.Add(Me.Tav98)
        Me.TabRist5.Controls.Add(Me.Tav99)
        Me.TabRist5.Controls.Add(Me.Tav100)
        Me.TabRist5.Location = New System.Drawing.Point(0, 0)
        Me.TabRist5.Name = "TabRist5"
        Me.TabRist5.Size = New System.Drawing.Size(232, 253)
        Me.TabRist5.Tag = ""
        Me.TabRist5.Text = "t.81-100"
        '
        'Tav81
        '
        Me.Tav81.BackColor = System.Drawing.Color.Lime
        Me.Tav81.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav81.Location = New System.Drawing.Point(9, 1)
        Me.Tav81.Name = "Tav81"
        Me.Tav81.Size = New System.Drawing.Size(55, 50)
        Me.Tav81.TabIndex = 80
        Me.Tav81.Tag = "81"
        Me.Tav81.Text = "Tav. 81"
        Me.Tav81.Visible = False
        '
        'Tav82
        '
        Me.Tav82.BackColor = System.Drawing.Color.Lime
        Me.Tav82.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav82.Location = New System.Drawing.Point(65, 1)
        Me.Tav82.Name = "Tav82"
        Me.Tav82.Size = New System.Drawing.Size(55, 50)
        Me.Tav82.TabIndex = 81
        Me.Tav82.Tag = "82"
        Me.Tav82.Text = " Tav. 82"
        Me.Tav82.Visible = False
        '
        'Tav83
        '
        Me.Tav83.BackColor = System.Drawing.Color.Lime
        Me.Tav83.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav83.Location = New System.Drawing.Point(121, 1)
        Me.Tav83.Name = "Tav83"
        Me.Tav83.Size = New System.Drawing.Size(55, 50)
        Me.Tav83.TabIndex = 82
        Me.Tav83.Tag = "83"
        Me.Tav83.Text = "Tav. 83"
        Me.Tav83.Visible = False
        '
        'Tav84
        '
        Me.Tav84.BackColor = System.Drawing.Color.Lime
        Me.Tav84.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav84.Location = New System.Drawing.Point(177, 1)
        Me.Tav84.Name = "Tav84"
        Me.Tav84.Size = New System.Drawing.Size(55, 50)
        Me.Tav84.TabIndex = 83
        Me.Tav84.Tag = "84"
        Me.Tav84.Text = "Tav. 84"
        Me.Tav84.Visible = False
        '
        'Tav85
        '
        Me.Tav85.BackColor = System.Drawing.Color.Lime
        Me.Tav85.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav85.Location = New System.Drawing.Point(9, 52)
        Me.Tav85.Name = "Tav85"
        Me.Tav85.Size = New System.Drawing.Size(55, 50)
        Me.Tav85.TabIndex = 84
        Me.Tav85.Tag = "85"
        Me.Tav85.Text = "Tav. 85"
        Me.Tav85.Visible = False
        '
        'Tav86
        '
        Me.Tav86.BackColor = System.Drawing.Color.Lime
        Me.Tav86.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav86.Location = New System.Drawing.Point(65, 52)
        Me.Tav86.Name = "Tav86"
        Me.Tav86.Size = New System.Drawing.Size(55, 50)
        Me.Tav86.TabIndex = 85
        Me.Tav86.Tag = "86"
        Me.Tav86.Text = "Tav. 86"
        Me.Tav86.Visible = False
        '
        'Tav87
        '
        Me.Tav87.BackColor = System.Drawing.Color.Lime
        Me.Tav87.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav87.Location = New System.Drawing.Point(121, 52)
        Me.Tav87.Name = "Tav87"
        Me.Tav87.Size = New System.Drawing.Size(55, 50)
        Me.Tav87.TabIndex = 86
        Me.Tav87.Tag = "87"
        Me.Tav87.Text = "Tav. 87"
        Me.Tav87.Visible = False
        '
        'Tav88
        '
        Me.Tav88.BackColor = System.Drawing.Color.Lime
        Me.Tav88.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav88.Location = New System.Drawing.Point(177, 52)
        Me.Tav88.Name = "Tav88"
        Me.Tav88.Size = New System.Drawing.Size(55, 50)
        Me.Tav88.TabIndex = 87
        Me.Tav88.Tag = "88"
        Me.Tav88.Text = "Tav. 88"
        Me.Tav88.Visible = False
        '
        'Tav89
        '
        Me.Tav89.BackColor = System.Drawing.Color.Lime
        Me.Tav89.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav89.Location = New System.Drawing.Point(9, 103)
        Me.Tav89.Name = "Tav89"
        Me.Tav89.Size = New System.Drawing.Size(55, 50)
        Me.Tav89.TabIndex = 88
        Me.Tav89.Tag = "89"
        Me.Tav89.Text = "Tav. 89"
        Me.Tav89.Visible = False
        '
        'Tav90
        '
        Me.Tav90.BackColor = System.Drawing.Color.Lime
        Me.Tav90.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav90.Location = New System.Drawing.Point(65, 103)
        Me.Tav90.Name = "Tav90"
        Me.Tav90.Size = New System.Drawing.Size(55, 50)
        Me.Tav90.TabIndex = 89
        Me.Tav90.Tag = "90"
        Me.Tav90.Text = "Tav. 90"
        Me.Tav90.Visible = False
        '
        'Tav91
        '
        Me.Tav91.BackColor = System.Drawing.Color.Lime
        Me.Tav91.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav91.Location = New System.Drawing.Point(121, 103)
        Me.Tav91.Name = "Tav91"
        Me.Tav91.Size = New System.Drawing.Size(55, 50)
        Me.Tav91.TabIndex = 90
        Me.Tav91.Tag = "91"
        Me.Tav91.Text = "Tav. 91"
        Me.Tav91.Visible = False
        '
        'Tav92
        '
        Me.Tav92.BackColor = System.Drawing.Color.Lime
        Me.Tav92.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav92.Location = New System.Drawing.Point(177, 103)
        Me.Tav92.Name = "Tav92"
        Me.Tav92.Size = New System.Drawing.Size(55, 50)
        Me.Tav92.TabIndex = 91
        Me.Tav92.Tag = "92"
        Me.Tav92.Text = "Tav. 92"
        Me.Tav92.Visible = False
        '
        'Tav93
        '
        Me.Tav93.BackColor = System.Drawing.Color.Lime
        Me.Tav93.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav93.Location = New System.Drawing.Point(9, 154)
        Me.Tav93.Name = "Tav93"
        Me.Tav93.Size = New System.Drawing.Size(55, 50)
        Me.Tav93.TabIndex = 92
        Me.Tav93.Tag = "93"
        Me.Tav93.Text = "Tav. 93"
        Me.Tav93.Visible = False
        '
        'Tav94
        '
        Me.Tav94.BackColor = System.Drawing.Color.Lime
        Me.Tav94.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav94.Location = New System.Drawing.Point(65, 154)
        Me.Tav94.Name = "Tav94"
        Me.Tav94.Size = New System.Drawing.Size(55, 50)
        Me.Tav94.TabIndex = 93
        Me.Tav94.Tag = "94"
        Me.Tav94.Text = "Tav. 94"
        Me.Tav94.Visible = False
        '
        'Tav95
        '
        Me.Tav95.BackColor = System.Drawing.Color.Lime
        Me.Tav95.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav95.Location = New System.Drawing.Point(121, 154)
        Me.Tav95.Name = "Tav95"
        Me.Tav95.Size = New System.Drawing.Size(55, 50)
        Me.Tav95.TabIndex = 94
        Me.Tav95.Tag = "95"
        Me.Tav95.Text = "Tav. 95"
        Me.Tav95.Visible = False
        '
        'Tav96
        '
        Me.Tav96.BackColor = System.Drawing.Color.Lime
        Me.Tav96.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav96.Location = New System.Drawing.Point(177, 154)
        Me.Tav96.Name = "Tav96"
        Me.Tav96.Size = New System.Drawing.Size(55, 50)
        Me.Tav96.TabIndex = 95
        Me.Tav96.Tag = "96"
        Me.Tav96.Text = "Tav. 96"
        Me.Tav96.Visible = False
        '
        'Tav97
        '
        Me.Tav97.BackColor = System.Drawing.Color.Lime
        Me.Tav97.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav97.Location = New System.Drawing.Point(9, 205)
        Me.Tav97.Name = "Tav97"
        Me.Tav97.Size = New System.Drawing.Size(55, 50)
        Me.Tav97.TabIndex = 96
        Me.Tav97.Tag = "97"
        Me.Tav97.Text = "Tav. 97"
        Me.Tav97.Visible = False
        '
        'Tav98
        '
        Me.Tav98.BackColor = System.Drawing.Color.Lime
        Me.Tav98.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav98.Location = New System.Drawing.Point(65, 205)
        Me.Tav98.Name = "Tav98"
        Me.Tav98.Size = New System.Drawing.Size(55, 50)
        Me.Tav98.TabIndex = 97
        Me.Tav98.Tag = "98"
        Me.Tav98.Text = "Tav. 98"
        Me.Tav98.Visible = False
        '
        'Tav99
        '
        Me.Tav99.BackColor = System.Drawing.Color.Lime
        Me.Tav99.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav99.Location = New System.Drawing.Point(121, 205)
        Me.Tav99.Name = "Tav99"
        Me.Tav99.Size = New System.Drawing.Size(55, 50)
        Me.Tav99.TabIndex = 98
        Me.Tav99.Tag = "99"
        Me.Tav99.Text = "Tav. 99"
        Me.Tav99.Visible = False
        '
        'Tav100
        '
        Me.Tav100.BackColor = System.Drawing.Color.Lime
        Me.Tav100.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Tav100.Location = New System.Drawing.Point(177, 205)
        Me.Tav100.Name = "Tav100"
        Me.Tav100.Size = New System.Drawing.Size(55, 50)
        Me.Tav100.TabIndex = 99
        Me.Tav100.Tag = "100"
        Me.Tav100.Text = "Tav. 100"
        Me.Tav100.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.picOrologio)
        Me.pnlMain.Controls.Add(Me.LblOrario)
        Me.pnlMain.Controls.Add(Me.lblVersione)
        Me.pnlMain.Controls.Add(Me.lblUscita)
        Me.pnlMain.Controls.Add(Me.picUscita)
        Me.pnlMain.Controls.Add(Me.lblConfigurazione)
        Me.pnlMain.Controls.Add(Me.picConfigurazione)
        Me.pnlMain.Controls.Add(Me.lblPC_CE)
        Me.pnlMain.Controls.Add(Me.picPC_CE)
        Me.pnlMain.Controls.Add(Me.lblRistorante)
        Me.pnlMain.Controls.Add(Me.pictRistorante)
        Me.pnlMain.Controls.Add(Me.btnConfigurazione)
        Me.pnlMain.Controls.Add(Me.btnRiceviDatiPC_CE)
        Me.pnlMain.Controls.Add(Me.btnEnd)
        Me.pnlMain.Controls.Add(Me.btnRistorante)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(240, 320)
        '
        'picOrologio
        '
        Me.picOrologio.Image = CType(resources.GetObject("picOrologio.Image"), System.Drawing.Image)
        Me.picOrologio.Location = New System.Drawing.Point(4, 273)
        Me.picOrologio.Name = "picOrologio"
        Me.picOrologio.Size = New System.Drawing.Size(37, 41)
        Me.picOrologio.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picOrologio.Visible = False
        '
        'LblOrario
        '
        Me.LblOrario.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblOrario.Location = New System.Drawing.Point(163, 7)
        Me.LblOrario.Name = "LblOrario"
        Me.LblOrario.Size = New System.Drawing.Size(67, 21)
        Me.LblOrario.Text = "Orario"
        '
        'lblVersione
        '
        Me.lblVersione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblVersione.Location = New System.Drawing.Point(4, 5)
        Me.lblVersione.Name = "lblVersione"
        Me.lblVersione.Size = New System.Drawing.Size(161, 23)
        Me.lblVersione.Text = "RistoPalm ver 3.2"
        '
        'lblUscita
        '
        Me.lblUscita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblUscita.Location = New System.Drawing.Point(123, 228)
        Me.lblUscita.Name = "lblUscita"
        Me.lblUscita.Size = New System.Drawing.Size(112, 16)
        Me.lblUscita.Text = "Uscita"
        Me.lblUscita.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picUscita
        '
        Me.picUscita.Image = CType(resources.GetObject("picUscita.Image"), System.Drawing.Image)
        Me.picUscita.Location = New System.Drawing.Point(123, 163)
        Me.picUscita.Name = "picUscita"
        Me.picUscita.Size = New System.Drawing.Size(112, 65)
        Me.picUscita.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblConfigurazione
        '
        Me.lblConfigurazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblConfigurazione.Location = New System.Drawing.Point(6, 142)
        Me.lblConfigurazione.Name = "lblConfigurazione"
        Me.lblConfigurazione.Size = New System.Drawing.Size(112, 16)
        Me.lblConfigurazione.Text = "Configurazione"
        Me.lblConfigurazione.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picConfigurazione
        '
        Me.picConfigurazione.Image = CType(resources.GetObject("picConfigurazione.Image"), System.Drawing.Image)
        Me.picConfigurazione.Location = New System.Drawing.Point(6, 77)
        Me.picConfigurazione.Name = "picConfigurazione"
        Me.picConfigurazione.Size = New System.Drawing.Size(112, 65)
        Me.picConfigurazione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblPC_CE
        '
        Me.lblPC_CE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPC_CE.Location = New System.Drawing.Point(123, 142)
        Me.lblPC_CE.Name = "lblPC_CE"
        Me.lblPC_CE.Size = New System.Drawing.Size(112, 16)
        Me.lblPC_CE.Text = "PC --> Palmare"
        Me.lblPC_CE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picPC_CE
        '
        Me.picPC_CE.Image = CType(resources.GetObject("picPC_CE.Image"), System.Drawing.Image)
        Me.picPC_CE.Location = New System.Drawing.Point(123, 77)
        Me.picPC_CE.Name = "picPC_CE"
        Me.picPC_CE.Size = New System.Drawing.Size(112, 70)
        Me.picPC_CE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'lblRistorante
        '
        Me.lblRistorante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRistorante.Location = New System.Drawing.Point(6, 228)
        Me.lblRistorante.Name = "lblRistorante"
        Me.lblRistorante.Size = New System.Drawing.Size(112, 16)
        Me.lblRistorante.Text = "Ristorante"
        Me.lblRistorante.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pictRistorante
        '
        Me.pictRistorante.Image = CType(resources.GetObject("pictRistorante.Image"), System.Drawing.Image)
        Me.pictRistorante.Location = New System.Drawing.Point(6, 163)
        Me.pictRistorante.Name = "pictRistorante"
        Me.pictRistorante.Size = New System.Drawing.Size(112, 65)
        Me.pictRistorante.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'btnConfigurazione
        '
        Me.btnConfigurazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnConfigurazione.Location = New System.Drawing.Point(4, 75)
        Me.btnConfigurazione.Name = "btnConfigurazione"
        Me.btnConfigurazione.Size = New System.Drawing.Size(115, 85)
        Me.btnConfigurazione.TabIndex = 13
        Me.btnConfigurazione.Text = "CONFIGURAZIONE"
        '
        'btnRiceviDatiPC_CE
        '
        Me.btnRiceviDatiPC_CE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnRiceviDatiPC_CE.Location = New System.Drawing.Point(121, 75)
        Me.btnRiceviDatiPC_CE.Name = "btnRiceviDatiPC_CE"
        Me.btnRiceviDatiPC_CE.Size = New System.Drawing.Size(115, 85)
        Me.btnRiceviDatiPC_CE.TabIndex = 14
        Me.btnRiceviDatiPC_CE.Text = "TRASFERISCI DATI"
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnEnd.Location = New System.Drawing.Point(121, 161)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(115, 85)
        Me.btnEnd.TabIndex = 0
        Me.btnEnd.Text = "USCITA"
        '
        'btnRistorante
        '
        Me.btnRistorante.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnRistorante.Location = New System.Drawing.Point(4, 161)
        Me.btnRistorante.Name = "btnRistorante"
        Me.btnRistorante.Size = New System.Drawing.Size(115, 85)
        Me.btnRistorante.TabIndex = 18
        Me.btnRistorante.Text = "RISTORANTE"
        '
        'Timer2
        '
        Me.Timer2.Interval = 5000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Highlight
        Me.ClientSize = New System.Drawing.Size(580, 346)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlConfigura)
        Me.Controls.Add(Me.pnlRistorante)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlConfigura.ResumeLayout(False)
        Me.pnlRistorante.ResumeLayout(False)
        Me.TabRistorante.ResumeLayout(False)
        Me.TabRist1.ResumeLayout(False)
        Me.TabRist2.ResumeLayout(False)
        Me.TabRist3.ResumeLayout(False)
        Me.TabRist4.ResumeLayout(False)
        Me.TabRist5.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
