' Declares the controls of a partial Windows Forms form as Friend WithEvents fields, so Handles
' clauses anywhere in the class can bind to their events and other code in the same assembly can
' reach them. The fields include a combo box, a timer, labelled buttons and a check box, a tab
' control with pages of numbered buttons, a panel of text boxes with confirm and cancel controls,
' and a Windows CE input panel. Each field stays Nothing until an instance is assigned. Assigning
' a new instance moves any Handles-bound handlers from the old control to the new one.
Imports System.Threading
Imports System.Data.SqlServerCe


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Its selection can only be read once an instance is assigned and populated, because the field
    ''' starts as Nothing.
    ''' </summary>
    Friend WithEvents cmbCamerieri As System.Windows.Forms.ComboBox
    Friend WithEvents lblCameriere As System.Windows.Forms.Label


    ''' <summary>
    ''' This Windows Forms timer raises Tick on the UI thread, so Tick handlers can update these
    ''' controls directly without marshalling through Invoke.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lblTavPr As System.Windows.Forms.Label
    ''' <summary>
    ''' Although the name starts with lbl, this is a Button, so unlike the Label beside it, it can
    ''' raise Click and take focus.
    ''' </summary>
    Friend WithEvents lblTavPrenotato As System.Windows.Forms.Button
    Friend WithEvents lblTavP As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the field above, this is a Button paired with the preceding Label, not a Label itself.
    ''' </summary>
    Friend WithEvents lblTavPagamento As System.Windows.Forms.Button
    ''' <summary>
    ''' Checked and CheckState change together, so a handler can react through either CheckedChanged
    ''' or CheckStateChanged.
    ''' </summary>
    Friend WithEvents chk_TipoSelezione As System.Windows.Forms.CheckBox
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents picOrologio As System.Windows.Forms.PictureBox
    Friend WithEvents LblOrario As System.Windows.Forms.Label
    Friend WithEvents btnUscitaRistorante As System.Windows.Forms.Button
    ''' <summary>
    ''' The next twenty Button fields run from Tav80 down to Tav61. Their declaration order has no
    ''' effect on layout or tab order, which depend on control properties.
    ''' </summary>
    Friend WithEvents TabRist4 As System.Windows.Forms.TabPage
    Friend WithEvents Tav80 As System.Windows.Forms.Button
    Friend WithEvents Tav79 As System.Windows.Forms.Button
    Friend WithEvents Tav78 As System.Windows.Forms.Button
    Friend WithEvents Tav77 As System.Windows.Forms.Button
    Friend WithEvents Tav76 As System.Windows.Forms.Button
    Friend WithEvents Tav75 As System.Windows.Forms.Button
    Friend WithEvents Tav74 As System.Windows.Forms.Button
    Friend WithEvents Tav73 As System.Windows.Forms.Button
    Friend WithEvents Tav72 As System.Windows.Forms.Button
    Friend WithEvents Tav71 As System.Windows.Forms.Button
    Friend WithEvents Tav70 As System.Windows.Forms.Button
    Friend WithEvents Tav69 As System.Windows.Forms.Button
    Friend WithEvents Tav68 As System.Windows.Forms.Button
    Friend WithEvents Tav67 As System.Windows.Forms.Button
    Friend WithEvents Tav66 As System.Windows.Forms.Button
    Friend WithEvents Tav65 As System.Windows.Forms.Button
    Friend WithEvents Tav64 As System.Windows.Forms.Button
    Friend WithEvents Tav63 As System.Windows.Forms.Button
    Friend WithEvents Tav62 As System.Windows.Forms.Button
    Friend WithEvents Tav61 As System.Windows.Forms.Button
    ''' <summary>
    ''' The next twenty Button fields run from Tav100 down to Tav81, one contiguous block of twenty
    ''' numbers.
    ''' </summary>
    Friend WithEvents TabRist5 As System.Windows.Forms.TabPage
    Friend WithEvents Tav100 As System.Windows.Forms.Button
    Friend WithEvents Tav99 As System.Windows.Forms.Button
    Friend WithEvents Tav98 As System.Windows.Forms.Button
    Friend WithEvents Tav97 As System.Windows.Forms.Button
    Friend WithEvents Tav96 As System.Windows.Forms.Button
    Friend WithEvents Tav95 As System.Windows.Forms.Button
    Friend WithEvents Tav94 As System.Windows.Forms.Button
    Friend WithEvents Tav93 As System.Windows.Forms.Button
    Friend WithEvents Tav92 As System.Windows.Forms.Button
    Friend WithEvents Tav91 As System.Windows.Forms.Button
    Friend WithEvents Tav90 As System.Windows.Forms.Button
    Friend WithEvents Tav89 As System.Windows.Forms.Button
    Friend WithEvents Tav88 As System.Windows.Forms.Button
    Friend WithEvents Tav87 As System.Windows.Forms.Button
    Friend WithEvents Tav86 As System.Windows.Forms.Button
    Friend WithEvents Tav85 As System.Windows.Forms.Button
    Friend WithEvents Tav84 As System.Windows.Forms.Button
    Friend WithEvents Tav83 As System.Windows.Forms.Button
    Friend WithEvents Tav82 As System.Windows.Forms.Button
    Friend WithEvents Tav81 As System.Windows.Forms.Button


    ''' <summary>
    ''' The labels, text boxes and confirm and cancel controls declared below this panel are
    ''' separate fields. Putting them inside the panel depends on adding them to its Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents pnlConfigura As System.Windows.Forms.Panel
    Friend WithEvents lblCodAttivazione As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is an empty string rather than Nothing on a freshly created TextBox, so length checks
    ''' work before any input.
    ''' </summary>
    Friend WithEvents txtCodAttivazione As System.Windows.Forms.TextBox
    Friend WithEvents lblConfermaConfig As System.Windows.Forms.Label
    Friend WithEvents lblAnnullaConfig As System.Windows.Forms.Label
    Friend WithEvents picAnnullaConfig As System.Windows.Forms.PictureBox
    Friend WithEvents picConfermaConfig As System.Windows.Forms.PictureBox
    Friend WithEvents btConferma As System.Windows.Forms.Button
    Friend WithEvents btAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    ''' <summary>
    ''' Masking of typed characters depends on PasswordChar, not on this declaration.
    ''' </summary>
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPalmare As System.Windows.Forms.Label
    Friend WithEvents txtPalmare As System.Windows.Forms.TextBox
    Friend WithEvents lblNomeComputer As System.Windows.Forms.Label
    Friend WithEvents txtComputer As System.Windows.Forms.TextBox
    Friend WithEvents pnlRistorante As System.Windows.Forms.Panel
    ''' <summary>
    ''' TabPages only appear as tabs once added to this control's TabPages collection; SelectedIndex
    ''' is -1 while that collection is empty.
    ''' </summary>
    Friend WithEvents TabRistorante As System.Windows.Forms.TabControl
    Friend WithEvents TabRist1 As System.Windows.Forms.TabPage
    Friend WithEvents TabRist2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The numbered Button fields in this block are not contiguous: Tav1 to Tav6, Tav49 down to
    ''' Tav41, then Tav56 to Tav60.
    ''' </summary>
    Friend WithEvents Tav1 As System.Windows.Forms.Button
    Friend WithEvents Tav2 As System.Windows.Forms.Button
    Friend WithEvents Tav3 As System.Windows.Forms.Button
    Friend WithEvents Tav4 As System.Windows.Forms.Button
    Friend WithEvents Tav5 As System.Windows.Forms.Button
    Friend WithEvents Tav6 As System.Windows.Forms.Button
    Friend WithEvents Tav49 As System.Windows.Forms.Button
    Friend WithEvents Tav48 As System.Windows.Forms.Button
    Friend WithEvents Tav47 As System.Windows.Forms.Button
    Friend WithEvents Tav46 As System.Windows.Forms.Button
    Friend WithEvents Tav45 As System.Windows.Forms.Button
    Friend WithEvents Tav44 As System.Windows.Forms.Button
    Friend WithEvents Tav43 As System.Windows.Forms.Button
    Friend WithEvents Tav42 As System.Windows.Forms.Button
    Friend WithEvents Tav41 As System.Windows.Forms.Button
    Friend WithEvents Tav56 As System.Windows.Forms.Button
    Friend WithEvents Tav60 As System.Windows.Forms.Button
    Friend WithEvents Tav59 As System.Windows.Forms.Button
    Friend WithEvents Tav58 As System.Windows.Forms.Button
    Friend WithEvents Tav57 As System.Windows.Forms.Button
    ''' <summary>
    ''' On Windows CE devices, setting Enabled shows or hides the soft input panel and raises
    ''' EnabledChanged.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel

End Class
