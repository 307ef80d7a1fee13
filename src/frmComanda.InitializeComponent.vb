Partial Public Class frmComanda

    Inherits System.Windows.Forms.Form

    '!!! <NOTE>: The following procedure is required by the Windows Form Designer
    '!!! It can be modified using the Windows Form Designer.  
    '!!! Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComanda))
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.btnAttesa = New System.Windows.Forms.Button()
        Me.btnRaggruppa = New System.Windows.Forms.Button()
        Me.btnGiu = New System.Windows.Forms.Button()
        Me.btnSU = New System.Windows.Forms.Button()
        Me.btnInvia = New System.Windows.Forms.Button()
        Me.TabCuinaBar = New System.Windows.Forms.TabControl()
        Me.TabCucina = New System.Windows.Forms.TabPage()
        Me.btnPiattoCucina_25 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_24 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_23 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_22 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_21 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_20 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_19 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_18 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_17 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_16 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_15 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_14 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_13 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_12 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_11 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_10 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_9 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_8 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_7 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_6 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_5 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_4 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_3 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_2 = New System.Windows.Forms.Button()
        Me.btnPiattoCucina_1 = New System.Windows.Forms.Button()
        Me.TabBar = New System.Windows.Forms.TabPage()
        Me.btnMenuBar25 = New System.Windows.Forms.Button()
        Me.btnMenuBar24 = New System.Windows.Forms.Button()
        Me.btnMenuBar23 = New System.Windows.Forms.Button()
        Me.btnMenuBar22 = New System.Windows.Forms.Button()
        Me.btnMenuBar21 = New System.Windows.Forms.Button()
        Me.btnMenuBar20 = New System.Windows.Forms.Button()
        Me.btnMenuBar19 = New System.Windows.Forms.Button()
        Me.btnMenuBar18 = New System.Windows.Forms.Button()
        Me.btnMenuBar17 = New System.Windows.Forms.Button()
        Me.btnMenuBar16 = New System.Windows.Forms.Button()
        Me.btnMenuBar15 = New System.Windows.Forms.Button()
        Me.btnMenuBar14 = New System.Windows.Forms.Button()
        Me.btnMenuBar13 = New System.Windows.Forms.Button()
        Me.btnMenuBar12 = New System.Windows.Forms.Button()
        Me.btnMenuBar11 = New System.Windows.Forms.Button()
        Me.btnMenuBar10 = New System.Windows.Forms.Button()
        Me.btnMenuBar_9 = New System.Windows.Forms.Button()
        Me.btnMenuBar_8 = New System.Windows.Forms.Button()
        Me.btnMenuBar_7 = New System.Windows.Forms.Button()
        Me.btnMenuBar_6 = New System.Windows.Forms.Button()
        Me.btnMenuBar_5 = New System.Windows.Forms.Button()
        Me.btnMenuBar_4 = New System.Windows.Forms.Button()
        Me.btnMenuBar_3 = New System.Windows.Forms.Button()
        Me.btnMenuBar_2 = New System.Windows.Forms.Button()
        Me.btnMenuBar_1 = New System.Windows.Forms.Button()
        Me.pnlPiatti = New System.Windows.Forms.Panel()
        Me.ListaPiatti = New System.Windows.Forms.ListView()
        Me.CHCodice = New System.Windows.Forms.ColumnHeader()
        Me.CHDescrizione = New System.Windows.Forms.ColumnHeader()
        Me.pnlCoperti = New System.Windows.Forms.Panel()
        Me.btnCucina = New System.Windows.Forms.Button()
        Me.pnlNumTavolo = New System.Windows.Forms.Panel()
        Me.lblNumTavolo = New System.Windows.Forms.Label()
        Me.pnlTotaleConto = New System.Windows.Forms.Panel()
        Me.lblTotaleConto = New System.Windows.Forms.Label()
        Me.txtNumCoperti = New System.Windows.Forms.NumericUpDown()
        Me.lblCoperti = New System.Windows.Forms.Label()
        Me.lblTotale = New System.Windows.Forms.Label()
        Me.pnlPulsantiBottoni = New System.Windows.Forms.Panel()
        Me.btn_7x = New System.Windows.Forms.Button()
        Me.btn_6x = New System.Windows.Forms.Button()
        Me.btnChiusura = New System.Windows.Forms.Button()
        Me.btn_5X = New System.Windows.Forms.Button()
        Me.btn_4X = New System.Windows.Forms.Button()
        Me.btn_3X = New System.Windows.Forms.Button()
        Me.btn_2X = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btn_Dimezza = New System.Windows.Forms.Button()
        Me.btnVariante = New System.Windows.Forms.Button()
        Me.btnCompatta = New System.Windows.Forms.Button()
        Me.pnlComanda = New System.Windows.Forms.Panel()
        Me.listaPietanze = New System.Windows.Forms.ListView()
        Me.CHlistaProg = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaCod_Tavolo = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaCod_Palmare = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaComanda = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaCameriere = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaCod_Portata = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaCod_Piatto = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaStato = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaDescrizione = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaPrezzo = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaQta = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaVariante = New System.Windows.Forms.ColumnHeader()
        Me.CHlistaPrezzoUnit = New System.Windows.Forms.ColumnHeader()
        Me.pnlVarianti = New System.Windows.Forms.Panel()
        Me.btnVarianteNuova = New System.Windows.Forms.Button()
        Me.btnVarianteMolto = New System.Windows.Forms.Button()
        Me.btnVariantePoco = New System.Windows.Forms.Button()
        Me.btnVarianteOK = New System.Windows.Forms.Button()
        Me.btnVarianteMeno = New System.Windows.Forms.Button()
        Me.btnVariantePiu = New System.Windows.Forms.Button()
        Me.btnVarianteClear = New System.Windows.Forms.Button()
        Me.ListaVariantiDisp = New System.Windows.Forms.ListView()
        Me.CHListaVarDispCodPietanza = New System.Windows.Forms.ColumnHeader()
        Me.CHListaVarDispCodVariante = New System.Windows.Forms.ColumnHeader()
        Me.CHListaVarDispPrezzo = New System.Windows.Forms.ColumnHeader()
        Me.CHListaVarDispDescrizione = New System.Windows.Forms.ColumnHeader()
        Me.CHListaVarSiNo = New System.Windows.Forms.ColumnHeader()
        Me.pnlNewVariante = New System.Windows.Forms.Panel()
        Me.btnAnnullaNewVariante = New System.Windows.Forms.Button()
        Me.btnNewVariante = New System.Windows.Forms.Button()
        Me.txtNewVariante = New System.Windows.Forms.TextBox()
        Me.lblNewVariante = New System.Windows.Forms.Label()
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.pnlMain.SuspendLayout()
        Me.TabCuinaBar.SuspendLayout()
        Me.TabCucina.SuspendLayout()
        Me.TabBar.SuspendLayout()
        Me.pnlPiatti.SuspendLayout()
        Me.pnlCoperti.SuspendLayout()
        Me.pnlNumTavolo.SuspendLayout()
        Me.pnlTotaleConto.SuspendLayout()
        Me.pnlPulsantiBottoni.SuspendLayout()
        Me.pnlComanda.SuspendLayout()
        Me.pnlVarianti.SuspendLayout()
        Me.pnlNewVariante.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Gray
        Me.pnlMain.Controls.Add(Me.btnAttesa)
        Me.pnlMain.Controls.Add(Me.btnRaggruppa)
        Me.pnlMain.Controls.Add(Me.btnGiu)
        Me.pnlMain.Controls.Add(Me.btnSU)
        Me.pnlMain.Controls.Add(Me.btnInvia)
        resources.ApplyResources(Me.pnlMain, "pnlMain")
        Me.pnlMain.Name = "pnlMain"
        '
        'btnAttesa
        '
        Me.btnAttesa.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnAttesa, "btnAttesa")
        Me.btnAttesa.Name = "btnAttesa"
        '
        'btnRaggruppa
        '
        Me.btnRaggruppa.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnRaggruppa, "btnRaggruppa")
        Me.btnRaggruppa.Name = "btnRaggruppa"
        '
        'btnGiu
        '
        Me.btnGiu.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnGiu, "btnGiu")
        Me.btnGiu.Name = "btnGiu"
        '
        'btnSU
        '
        Me.btnSU.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnSU, "btnSU")
        Me.btnSU.Name = "btnSU"
        '
        'btnInvia
        '
        Me.btnInvia.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnInvia, "btnInvia")
        Me.btnInvia.Name = "btnInvia"
        '
        'TabCuinaBar
        '
        Me.TabCuinaBar.Controls.Add(Me.TabCucina)
        Me.TabCuinaBar.Controls.Add(Me.TabBar)
        resources.ApplyResources(Me.TabCuinaBar, "TabCuinaBar")
        Me.TabCuinaBar.Name = "TabCuinaBar"
        Me.TabCuinaBar.SelectedIndex = 0
        '
        'TabCucina
        '
        resources.ApplyResources(Me.TabCucina, "TabCucina")
        Me.TabCucina.BackColor = System.Drawing.Color.LawnGreen
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_25)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_24)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_23)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_22)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_21)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_20)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_19)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_18)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_17)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_16)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_15)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_14)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_13)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_12)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_11)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_10)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_9)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_8)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_7)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_6)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_5)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_4)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_3)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_2)
        Me.TabCucina.Controls.Add(Me.btnPiattoCucina_1)
        Me.TabCucina.Name = "TabCucina"
        '
        'btnPiattoCucina_25
        '
        Me.btnPiattoCucina_25.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_25, "btnPiattoCucina_25")
        Me.btnPiattoCucina_25.Name = "btnPiattoCucina_25"
        '
        'btnPiattoCucina_24
        '
        Me.btnPiattoCucina_24.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_24, "btnPiattoCucina_24")
        Me.btnPiattoCucina_24.Name = "btnPiattoCucina_24"
        '
        'btnPiattoCucina_23
        '
        Me.btnPiattoCucina_23.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_23, "btnPiattoCucina_23")
        Me.btnPiattoCucina_23.Name = "btnPiattoCucina_23"
        '
        'btnPiattoCucina_22
        '
        Me.btnPiattoCucina_22.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_22, "btnPiattoCucina_22")
        Me.btnPiattoCucina_22.Name = "btnPiattoCucina_22"
        '
        'btnPiattoCucina_21
        '
        Me.btnPiattoCucina_21.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_21, "btnPiattoCucina_21")
        Me.btnPiattoCucina_21.Name = "btnPiattoCucina_21"
        '
        'btnPiattoCucina_20
        '
        Me.btnPiattoCucina_20.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_20, "btnPiattoCucina_20")
        Me.btnPiattoCucina_20.Name = "btnPiattoCucina_20"
        '
        'btnPiattoCucina_19
        '
        Me.btnPiattoCucina_19.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_19, "btnPiattoCucina_19")
        Me.btnPiattoCucina_19.Name = "btnPiattoCucina_19"
        '
        'btnPiattoCucina_18
        '
        Me.btnPiattoCucina_18.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_18, "btnPiattoCucina_18")
        Me.btnPiattoCucina_18.Name = "btnPiattoCucina_18"
        '
        'btnPiattoCucina_17
        '
        Me.btnPiattoCucina_17.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_17, "btnPiattoCucina_17")
        Me.btnPiattoCucina_17.Name = "btnPiattoCucina_17"
        '
        'btnPiattoCucina_16
        '
        Me.btnPiattoCucina_16.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_16, "btnPiattoCucina_16")
        Me.btnPiattoCucina_16.Name = "btnPiattoCucina_16"
        '
        'btnPiattoCucina_15
        '
        Me.btnPiattoCucina_15.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_15, "btnPiattoCucina_15")
        Me.btnPiattoCucina_15.Name = "btnPiattoCucina_15"
        '
        'btnPiattoCucina_14
        '
        Me.btnPiattoCucina_14.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_14, "btnPiattoCucina_14")
        Me.btnPiattoCucina_14.Name = "btnPiattoCucina_14"
        '
        'btnPiattoCucina_13
        '
        Me.btnPiattoCucina_13.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_13, "btnPiattoCucina_13")
        Me.btnPiattoCucina_13.Name = "btnPiattoCucina_13"
        '
        'btnPiattoCucina_12
        '
        Me.btnPiattoCucina_12.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_12, "btnPiattoCucina_12")
        Me.btnPiattoCucina_12.Name = "btnPiattoCucina_12"
        '
        'btnPiattoCucina_11
        '
        Me.btnPiattoCucina_11.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_11, "btnPiattoCucina_11")
        Me.btnPiattoCucina_11.Name = "btnPiattoCucina_11"
        '
        'btnPiattoCucina_10
        '
        Me.btnPiattoCucina_10.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_10, "btnPiattoCucina_10")
        Me.btnPiattoCucina_10.Name = "btnPiattoCucina_10"
        '
        'btnPiattoCucina_9
        '
        Me.btnPiattoCucina_9.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_9, "btnPiattoCucina_9")
        Me.btnPiattoCucina_9.Name = "btnPiattoCucina_9"
        '
        'btnPiattoCucina_8
        '
        Me.btnPiattoCucina_8.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_8, "btnPiattoCucina_8")
        Me.btnPiattoCucina_8.Name = "btnPiattoCucina_8"
        '
        'btnPiattoCucina_7
        '
        Me.btnPiattoCucina_7.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_7, "btnPiattoCucina_7")
        Me.btnPiattoCucina_7.Name = "btnPiattoCucina_7"
        '
        'btnPiattoCucina_6
        '
        Me.btnPiattoCucina_6.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_6, "btnPiattoCucina_6")
        Me.btnPiattoCucina_6.Name = "btnPiattoCucina_6"
        '
        'btnPiattoCucina_5
        '
        Me.btnPiattoCucina_5.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_5, "btnPiattoCucina_5")
        Me.btnPiattoCucina_5.Name = "btnPiattoCucina_5"
        '
        'btnPiattoCucina_4
        '
        Me.btnPiattoCucina_4.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_4, "btnPiattoCucina_4")
        Me.btnPiattoCucina_4.Name = "btnPiattoCucina_4"
        '
        'btnPiattoCucina_3
        '
        Me.btnPiattoCucina_3.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_3, "btnPiattoCucina_3")
        Me.btnPiattoCucina_3.Name = "btnPiattoCucina_3"
        '
        'btnPiattoCucina_2
        '
        Me.btnPiattoCucina_2.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_2, "btnPiattoCucina_2")
        Me.btnPiattoCucina_2.Name = "btnPiattoCucina_2"
        '
        'btnPiattoCucina_1
        '
        Me.btnPiattoCucina_1.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnPiattoCucina_1, "btnPiattoCucina_1")
        Me.btnPiattoCucina_1.Name = "btnPiattoCucina_1"
        '
        'TabBar
        '
        resources.ApplyResources(Me.TabBar, "TabBar")
        Me.TabBar.BackColor = System.Drawing.Color.LawnGreen
        Me.TabBar.Controls.Add(Me.btnMenuBar25)
        Me.TabBar.Controls.Add(Me.btnMenuBar24)
        Me.TabBar.Controls.Add(Me.btnMenuBar23)
        Me.TabBar.Controls.Add(Me.btnMenuBar22)
        Me.TabBar.Controls.Add(Me.btnMenuBar21)
        Me.TabBar.Controls.Add(Me.btnMenuBar20)
        Me.TabBar.Controls.Add(Me.btnMenuBar19)
        Me.TabBar.Controls.Add(Me.btnMenuBar18)
        Me.TabBar.Controls.Add(Me.btnMenuBar17)
        Me.TabBar.Controls.Add(Me.btnMenuBar16)
        Me.TabBar.Controls.Add(Me.btnMenuBar15)
        Me.TabBar.Controls.Add(Me.btnMenuBar14)
        Me.TabBar.Controls.Add(Me.btnMenuBar13)
        Me.TabBar.Controls.Add(Me.btnMenuBar12)
        Me.TabBar.Controls.Add(Me.btnMenuBar11)
        Me.TabBar.Controls.Add(Me.btnMenuBar10)
        Me.TabBar.Controls.Add(Me.btnMenuBar_9)
        Me.TabBar.Controls.Add(Me.btnMenuBar_8)
        Me.TabBar.Controls.Add(Me.btnMenuBar_7)
        Me.TabBar.Controls.Add(Me.btnMenuBar_6)
        Me.TabBar.Controls.Add(Me.btnMenuBar_5)
        Me.TabBar.Controls.Add(Me.btnMenuBar_4)
        Me.TabBar.Controls.Add(Me.btnMenuBar_3)
        Me.TabBar.Controls.Add(Me.btnMenuBar_2)
        Me.TabBar.Controls.Add(Me.btnMenuBar_1)
        Me.TabBar.Name = "TabBar"
        '
        'btnMenuBar25
        '
        Me.btnMenuBar25.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar25, "btnMenuBar25")
        Me.btnMenuBar25.Name = "btnMenuBar25"
        '
        'btnMenuBar24
        '
        Me.btnMenuBar24.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar24, "btnMenuBar24")
        Me.btnMenuBar24.Name = "btnMenuBar24"
        '
        'btnMenuBar23
        '
        Me.btnMenuBar23.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar23, "btnMenuBar23")
        Me.btnMenuBar23.Name = "btnMenuBar23"
        '
        'btnMenuBar22
        '
        Me.btnMenuBar22.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar22, "btnMenuBar22")
        Me.btnMenuBar22.Name = "btnMenuBar22"
        '
        'btnMenuBar21
        '
        Me.btnMenuBar21.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar21, "btnMenuBar21")
        Me.btnMenuBar21.Name = "btnMenuBar21"
        '
        'btnMenuBar20
        '
        Me.btnMenuBar20.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar20, "btnMenuBar20")
        Me.btnMenuBar20.Name = "btnMenuBar20"
        '
        'btnMenuBar19
        '
        Me.btnMenuBar19.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar19, "btnMenuBar19")
        Me.btnMenuBar19.Name = "btnMenuBar19"
        '
        'btnMenuBar18
        '
        Me.btnMenuBar18.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar18, "btnMenuBar18")
        Me.btnMenuBar18.Name = "btnMenuBar18"
        '
        'btnMenuBar17
        '
        Me.btnMenuBar17.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar17, "btnMenuBar17")
        Me.btnMenuBar17.Name = "btnMenuBar17"
        '
        'btnMenuBar16
        '
        Me.btnMenuBar16.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar16, "btnMenuBar16")
        Me.btnMenuBar16.Name = "btnMenuBar16"
        '
        'btnMenuBar15
        '
        Me.btnMenuBar15.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar15, "btnMenuBar15")
        Me.btnMenuBar15.Name = "btnMenuBar15"
        '
        'btnMenuBar14
        '
        Me.btnMenuBar14.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar14, "btnMenuBar14")
        Me.btnMenuBar14.Name = "btnMenuBar14"
        '
        'btnMenuBar13
        '
        Me.btnMenuBar13.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar13, "btnMenuBar13")
        Me.btnMenuBar13.Name = "btnMenuBar13"
        '
        'btnMenuBar12
        '
        Me.btnMenuBar12.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar12, "btnMenuBar12")
        Me.btnMenuBar12.Name = "btnMenuBar12"
        '
        'btnMenuBar11
        '
        Me.btnMenuBar11.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar11, "btnMenuBar11")
        Me.btnMenuBar11.Name = "btnMenuBar11"
        '
        'btnMenuBar10
        '
        Me.btnMenuBar10.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar10, "btnMenuBar10")
        Me.btnMenuBar10.Name = "btnMenuBar10"
        '
        'btnMenuBar_9
        '
        Me.btnMenuBar_9.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_9, "btnMenuBar_9")
        Me.btnMenuBar_9.Name = "btnMenuBar_9"
        '
        'btnMenuBar_8
        '
        Me.btnMenuBar_8.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_8, "btnMenuBar_8")
        Me.btnMenuBar_8.Name = "btnMenuBar_8"
        '
        'btnMenuBar_7
        '
        Me.btnMenuBar_7.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_7, "btnMenuBar_7")
        Me.btnMenuBar_7.Name = "btnMenuBar_7"
        '
        'btnMenuBar_6
        '
        Me.btnMenuBar_6.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_6, "btnMenuBar_6")
        Me.btnMenuBar_6.Name = "btnMenuBar_6"
        '
        'btnMenuBar_5
        '
        Me.btnMenuBar_5.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_5, "btnMenuBar_5")
        Me.btnMenuBar_5.Name = "btnMenuBar_5"
        '
        'btnMenuBar_4
        '
        Me.btnMenuBar_4.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_4, "btnMenuBar_4")
        Me.btnMenuBar_4.Name = "btnMenuBar_4"
        '
        'btnMenuBar_3
        '
        Me.btnMenuBar_3.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_3, "btnMenuBar_3")
        Me.btnMenuBar_3.Name = "btnMenuBar_3"
        '
        'btnMenuBar_2
        '
        Me.btnMenuBar_2.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_2, "btnMenuBar_2")
        Me.btnMenuBar_2.Name = "btnMenuBar_2"
        '
        'btnMenuBar_1
        '
        Me.btnMenuBar_1.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnMenuBar_1, "btnMenuBar_1")
        Me.btnMenuBar_1.Name = "btnMenuBar_1"
        '
        'pnlPiatti
        '
        resources.ApplyResources(Me.pnlPiatti, "pnlPiatti")
        Me.pnlPiatti.BackColor = System.Drawing.Color.ForestGreen
        Me.pnlPiatti.Controls.Add(Me.TabCuinaBar)
        Me.pnlPiatti.Controls.Add(Me.ListaPiatti)
        Me.pnlPiatti.Name = "pnlPiatti"
        '
        'ListaPiatti
        '
        Me.ListaPiatti.Columns.Add(Me.CHCodice)
        Me.ListaPiatti.Columns.Add(Me.CHDescrizione)
        resources.ApplyResources(Me.ListaPiatti, "ListaPiatti")
        Me.ListaPiatti.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListaPiatti.Name = "ListaPiatti"
        Me.ListaPiatti.View = System.Windows.Forms.View.Details
        '
        'CHCodice
        '
        resources.ApplyResources(Me.CHCodice, "CHCodice")
        '
        'CHDescrizione
        '
        resources.ApplyResources(Me.CHDescrizione, "CHDescrizione")
        '
        'pnlCoperti
        '
        Me.pnlCoperti.BackColor = System.Drawing.Color.ForestGreen
        Me.pnlCoperti.Controls.Add(Me.btnCucina)
        Me.pnlCoperti.Controls.Add(Me.pnlNumTavolo)
        Me.pnlCoperti.Controls.Add(Me.pnlTotaleConto)
        Me.pnlCoperti.Controls.Add(Me.txtNumCoperti)
        Me.pnlCoperti.Controls.Add(Me.lblCoperti)
        Me.pnlCoperti.Controls.Add(Me.lblTotale)
        resources.ApplyResources(Me.pnlCoperti, "pnlCoperti")
        Me.pnlCoperti.Name = "pnlCoperti"
        '
        'btnCucina
        '
        Me.btnCucina.BackColor = System.Drawing.Color.LawnGreen
        resources.ApplyResources(Me.btnCucina, "btnCucina")
        Me.btnCucina.Name = "btnCucina"
        '
        'pnlNumTavolo
        '
        resources.ApplyResources(Me.pnlNumTavolo, "pnlNumTavolo")
        Me.pnlNumTavolo.BackColor = System.Drawing.Color.Yellow
        Me.pnlNumTavolo.Controls.Add(Me.lblNumTavolo)
        Me.pnlNumTavolo.Name = "pnlNumTavolo"
        '
        'lblNumTavolo
        '
        Me.lblNumTavolo.BackColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblNumTavolo, "lblNumTavolo")
        Me.lblNumTavolo.ForeColor = System.Drawing.Color.Black
        Me.lblNumTavolo.Name = "lblNumTavolo"
        '
        'pnlTotaleConto
        '
        resources.ApplyResources(Me.pnlTotaleConto, "pnlTotaleConto")
        Me.pnlTotaleConto.BackColor = System.Drawing.Color.Red
        Me.pnlTotaleConto.Controls.Add(Me.lblTotaleConto)
        Me.pnlTotaleConto.Name = "pnlTotaleConto"
        '
        'lblTotaleConto
        '
        resources.ApplyResources(Me.lblTotaleConto, "lblTotaleConto")
        Me.lblTotaleConto.Name = "lblTotaleConto"
        '
        'txtNumCoperti
        '
        resources.ApplyResources(Me.txtNumCoperti, "txtNumCoperti")
        Me.txtNumCoperti.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtNumCoperti.Name = "txtNumCoperti"
        Me.txtNumCoperti.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblCoperti
        '
        Me.lblCoperti.BackColor = System.Drawing.Color.ForestGreen
        resources.ApplyResources(Me.lblCoperti, "lblCoperti")
        Me.lblCoperti.ForeColor = System.Drawing.Color.White
        Me.lblCoperti.Name = "lblCoperti"
        '
        'lblTotale
        '
        Me.lblTotale.BackColor = System.Drawing.Color.ForestGreen
        resources.ApplyResources(Me.lblTotale, "lblTotale")
        Me.lblTotale.ForeColor = System.Drawing.Color.White
        Me.lblTotale.Name = "lblTotale"
        '
        'pnlPulsantiBottoni
        '
        Me.pnlPulsantiBottoni.BackColor = System.Drawing.Color.Gray
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_7x)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_6x)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btnChiusura)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_5X)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_4X)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_3X)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_2X)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btnElimina)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btn_Dimezza)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btnVariante)
        Me.pnlPulsantiBottoni.Controls.Add(Me.btnCompatta)
        resources.ApplyResources(Me.pnlPulsantiBottoni, "pnlPulsantiBottoni")
        Me.pnlPulsantiBottoni.Name = "pnlPulsantiBottoni"
        '
        'btn_7x
        '
        Me.btn_7x.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_7x, "btn_7x")
        Me.btn_7x.Name = "btn_7x"
        '
        'btn_6x
        '
        Me.btn_6x.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_6x, "btn_6x")
        Me.btn_6x.Name = "btn_6x"
        '
        'btnChiusura
        '
        Me.btnChiusura.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnChiusura, "btnChiusura")
        Me.btnChiusura.Name = "btnChiusura"
        '
        'btn_5X
        '
        Me.btn_5X.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_5X, "btn_5X")
        Me.btn_5X.Name = "btn_5X"
        '
        'btn_4X
        '
        Me.btn_4X.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_4X, "btn_4X")
        Me.btn_4X.Name = "btn_4X"
        '
        'btn_3X
        '
        Me.btn_3X.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_3X, "btn_3X")
        Me.btn_3X.Name = "btn_3X"
        '
        'btn_2X
        '
        Me.btn_2X.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_2X, "btn_2X")
        Me.btn_2X.Name = "btn_2X"
        '
        'btnElimina
        '
        Me.btnElimina.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        Me.btnElimina.Name = "btnElimina"
        '
        'btn_Dimezza
        '
        Me.btn_Dimezza.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btn_Dimezza, "btn_Dimezza")
        Me.btn_Dimezza.Name = "btn_Dimezza"
        '
        'btnVariante
        '
        Me.btnVariante.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnVariante, "btnVariante")
        Me.btnVariante.Name = "btnVariante"
        '
        'btnCompatta
        '
        Me.btnCompatta.BackColor = System.Drawing.Color.Orange
        resources.ApplyResources(Me.btnCompatta, "btnCompatta")
        Me.btnCompatta.Name = "btnCompatta"
        '
        'pnlComanda
        '
        Me.pnlComanda.BackColor = System.Drawing.Color.Red
        Me.pnlComanda.Controls.Add(Me.listaPietanze)
        Me.pnlComanda.Controls.Add(Me.pnlPiatti)
        Me.pnlComanda.Controls.Add(Me.pnlVarianti)
        resources.ApplyResources(Me.pnlComanda, "pnlComanda")
        Me.pnlComanda.Name = "pnlComanda"
        '
        'listaPietanze
        '
        Me.listaPietanze.BackColor = System.Drawing.Color.White
        Me.listaPietanze.Columns.Add(Me.CHlistaProg)
        Me.listaPietanze.Columns.Add(Me.CHlistaCod_Tavolo)
        Me.listaPietanze.Columns.Add(Me.CHlistaCod_Palmare)
        Me.listaPietanze.Columns.Add(Me.CHlistaComanda)
        Me.listaPietanze.Columns.Add(Me.CHlistaCameriere)
        Me.listaPietanze.Columns.Add(Me.CHlistaCod_Portata)
        Me.listaPietanze.Columns.Add(Me.CHlistaCod_Piatto)
        Me.listaPietanze.Columns.Add(Me.CHlistaStato)
        Me.listaPietanze.Columns.Add(Me.CHlistaDescrizione)
        Me.listaPietanze.Columns.Add(Me.CHlistaPrezzo)
        Me.listaPietanze.Columns.Add(Me.CHlistaQta)
        Me.listaPietanze.Columns.Add(Me.CHlistaVariante)
        Me.listaPietanze.Columns.Add(Me.CHlistaPrezzoUnit)
        resources.ApplyResources(Me.listaPietanze, "listaPietanze")
        Me.listaPietanze.FullRowSelect = True
        Me.listaPietanze.Name = "listaPietanze"
        Me.listaPietanze.View = System.Windows.Forms.View.Details
        '
        'CHlistaProg
        '
        resources.ApplyResources(Me.CHlistaProg, "CHlistaProg")
        '
        'CHlistaCod_Tavolo
        '
        resources.ApplyResources(Me.CHlistaCod_Tavolo, "CHlistaCod_Tavolo")
        '
        'CHlistaCod_Palmare
        '
        resources.ApplyResources(Me.CHlistaCod_Palmare, "CHlistaCod_Palmare")
        '
        'CHlistaComanda
        '
        resources.ApplyResources(Me.CHlistaComanda, "CHlistaComanda")
        '
        'CHlistaCameriere
        '
        resources.ApplyResources(Me.CHlistaCameriere, "CHlistaCameriere")
        '
        'CHlistaCod_Portata
        '
        resources.ApplyResources(Me.CHlistaCod_Portata, "CHlistaCod_Portata")
        '
        'CHlistaCod_Piatto
        '
        resources.ApplyResources(Me.CHlistaCod_Piatto, "CHlistaCod_Piatto")
        '
        'CHlistaStato
        '
        resources.ApplyResources(Me.CHlistaStato, "CHlistaStato")
        '
        'CHlistaDescrizione
        '
        resources.ApplyResources(Me.CHlistaDescrizione, "CHlistaDescrizione")
        '
        'CHlistaPrezzo
        '
        resources.ApplyResources(Me.CHlistaPrezzo, "CHlistaPrezzo")
        '
        'CHlistaQta
        '
        resources.ApplyResources(Me.CHlistaQta, "CHlistaQta")
        '
        'CHlistaVariante
        '
        resources.ApplyResources(Me.CHlistaVariante, "CHlistaVariante")
        '
        'CHlistaPrezzoUnit
        '
        resources.ApplyResources(Me.CHlistaPrezzoUnit, "CHlistaPrezzoUnit")
        '
        'pnlVarianti
        '
        Me.pnlVarianti.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.pnlVarianti.Controls.Add(Me.btnVarianteNuova)
        Me.pnlVarianti.Controls.Add(Me.btnVarianteMolto)
        Me.pnlVarianti.Controls.Add(Me.btnVariantePoco)
        Me.pnlVarianti.Controls.Add(Me.btnVarianteOK)
        Me.pnlVarianti.Controls.Add(Me.btnVarianteMeno)
        Me.pnlVarianti.Controls.Add(Me.btnVariantePiu)
        Me.pnlVarianti.Controls.Add(Me.btnVarianteClear)
        Me.pnlVarianti.Controls.Add(Me.ListaVariantiDisp)
        Me.pnlVarianti.Controls.Add(Me.pnlNewVariante)
        resources.ApplyResources(Me.pnlVarianti, "pnlVarianti")
        Me.pnlVarianti.Name = "pnlVarianti"
        '
        'btnVarianteNuova
        '
        resources.ApplyResources(Me.btnVarianteNuova, "btnVarianteNuova")
        Me.btnVarianteNuova.Name = "btnVarianteNuova"
        '
        'btnVarianteMolto
        '
        resources.ApplyResources(Me.btnVarianteMolto, "btnVarianteMolto")
        Me.btnVarianteMolto.Name = "btnVarianteMolto"
        '
        'btnVariantePoco
        '
        resources.ApplyResources(Me.btnVariantePoco, "btnVariantePoco")
        Me.btnVariantePoco.Name = "btnVariantePoco"
        '
        'btnVarianteOK
        '
        resources.ApplyResources(Me.btnVarianteOK, "btnVarianteOK")
        Me.btnVarianteOK.Name = "btnVarianteOK"
        '
        'btnVarianteMeno
        '
        resources.ApplyResources(Me.btnVarianteMeno, "btnVarianteMeno")
        Me.btnVarianteMeno.Name = "btnVarianteMeno"
        '
        'btnVariantePiu
        '
        resources.ApplyResources(Me.btnVariantePiu, "btnVariantePiu")
        Me.btnVariantePiu.Name = "btnVariantePiu"
        '
        'btnVarianteClear
        '
        resources.ApplyResources(Me.btnVarianteClear, "btnVarianteClear")
        Me.btnVarianteClear.Name = "btnVarianteClear"
        '
        'ListaVariantiDisp
        '
        Me.ListaVariantiDisp.Columns.Add(Me.CHListaVarDispCodPietanza)
        Me.ListaVariantiDisp.Columns.Add(Me.CHListaVarDispCodVariante)
        Me.ListaVariantiDisp.Columns.Add(Me.CHListaVarDispPrezzo)
        Me.ListaVariantiDisp.Columns.Add(Me.CHListaVarDispDescrizione)
        Me.ListaVariantiDisp.Columns.Add(Me.CHListaVarSiNo)
        resources.ApplyResources(Me.ListaVariantiDisp, "ListaVariantiDisp")
        Me.ListaVariantiDisp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListaVariantiDisp.Name = "ListaVariantiDisp"
        Me.ListaVariantiDisp.View = System.Windows.Forms.View.Details
        '
        'CHListaVarDispCodPietanza
        '
        resources.ApplyResources(Me.CHListaVarDispCodPietanza, "CHListaVarDispCodPietanza")
        '
        'CHListaVarDispCodVariante
        '
        resources.ApplyResources(Me.CHListaVarDispCodVariante, "CHListaVarDispCodVariante")
        '
        'CHListaVarDispPrezzo
        '
        resources.ApplyResources(Me.CHListaVarDispPrezzo, "CHListaVarDispPrezzo")
        '
        'CHListaVarDispDescrizione
        '
        resources.ApplyResources(Me.CHListaVarDispDescrizione, "CHListaVarDispDescrizione")
        '
        'CHListaVarSiNo
        '
        resources.ApplyResources(Me.CHListaVarSiNo, "CHListaVarSiNo")
        '
        'pnlNewVariante
        '
        Me.pnlNewVariante.BackColor = System.Drawing.SystemColors.MenuText
        Me.pnlNewVariante.Controls.Add(Me.btnAnnullaNewVariante)
        Me.pnlNewVariante.Controls.Add(Me.btnNewVariante)
        Me.pnlNewVariante.Controls.Add(Me.txtNewVariante)
        Me.pnlNewVariante.Controls.Add(Me.lblNewVariante)
        resources.ApplyResources(Me.pnlNewVariante, "pnlNewVariante")
        Me.pnlNewVariante.Name = "pnlNewVariante"
        '
        'btnAnnullaNewVariante
        '
        resources.ApplyResources(Me.btnAnnullaNewVariante, "btnAnnullaNewVariante")
        Me.btnAnnullaNewVariante.Name = "btnAnnullaNewVariante"
        '
        'btnNewVariante
        '
        resources.ApplyResources(Me.btnNewVariante, "btnNewVariante")
        Me.btnNewVariante.Name = "btnNewVariante"
        '
        'txtNewVariante
        '
        resources.ApplyResources(Me.txtNewVariante, "txtNewVariante")
        Me.txtNewVariante.Name = "txtNewVariante"
        '
        'lblNewVariante
        '
        resources.ApplyResources(Me.lblNewVariante, "lblNewVariante")
        Me.lblNewVariante.ForeColor = System.Drawing.Color.White
        Me.lblNewVariante.Name = "lblNewVariante"
        '
        'frmComanda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.Red
        Me.Controls.Add(Me.pnlComanda)
        Me.Controls.Add(Me.pnlPulsantiBottoni)
        Me.Controls.Add(Me.pnlCoperti)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmComanda"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlMain.ResumeLayout(False)
        Me.TabCuinaBar.ResumeLayout(False)
        Me.TabCucina.ResumeLayout(False)
        Me.TabBar.ResumeLayout(False)
        Me.pnlPiatti.ResumeLayout(False)
        Me.pnlCoperti.ResumeLayout(False)
        Me.pnlNumTavolo.ResumeLayout(False)
        Me.pnlTotaleConto.ResumeLayout(False)
        Me.pnlPulsantiBottoni.ResumeLayout(False)
        Me.pnlComanda.ResumeLayout(False)
        Me.pnlVarianti.ResumeLayout(False)
        Me.pnlNewVariante.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
