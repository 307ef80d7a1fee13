' Declares the controls and one shared data reader for a Windows CE form, with designer-managed
' cleanup. The controls are several panels, a two-page tab control, numbered button series, list
' views with column headers, a numeric up-down, a text box and a soft input panel. Each control
' field is declared WithEvents, so any Handles clause in the class binds to its events. The public
' reader drTalrenia is the only field here not tied to a control. Dispose releases the component
' container before the base form tears down its child controls.
Imports System.Data.SqlServerCe
Imports Microsoft.WindowsCE.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields rebind their Handles handlers automatically when reassigned, so replacing
    ''' a control instance keeps its event wiring.
    ''' </summary>
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    ''' <summary>
    ''' The tab control's two pages are declared right below it as separate TabPage fields.
    ''' </summary>
    Friend WithEvents TabCuinaBar As System.Windows.Forms.TabControl
    Friend WithEvents TabCucina As System.Windows.Forms.TabPage
    Friend WithEvents TabBar As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Button numbers in this series are not formatted uniformly: 1 to 9 carry an underscore
    ''' (btnMenuBar_9) and 10 to 25 do not (btnMenuBar10). Any code that builds these names from an
    ''' index must handle both forms.
    ''' </summary>
    Friend WithEvents btnMenuBar11 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar10 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_9 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_8 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_7 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_6 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_5 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_4 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_3 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_2 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The btnPiattoCucina series uses the underscore form for every number from 1 to 25, unlike
    ''' the btnMenuBar series.
    ''' </summary>
    Friend WithEvents pnlPiatti As System.Windows.Forms.Panel
    Friend WithEvents btnPiattoCucina_11 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_10 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_9 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_8 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_7 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_6 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_5 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_4 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_3 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_2 As System.Windows.Forms.Button
    Friend WithEvents pnlCoperti As System.Windows.Forms.Panel
    Friend WithEvents pnlPulsantiBottoni As System.Windows.Forms.Panel
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnVariante As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite the txt prefix this is a NumericUpDown. Its Value is a Decimal kept between Minimum
    ''' and Maximum, so reading it as an integer needs a conversion.
    ''' </summary>
    Friend WithEvents txtNumCoperti As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCoperti As System.Windows.Forms.Label
    Friend WithEvents pnlComanda As System.Windows.Forms.Panel
    Friend WithEvents pnlTotaleConto As System.Windows.Forms.Panel
    Friend WithEvents lblTotale As System.Windows.Forms.Label
    Friend WithEvents lblTotaleConto As System.Windows.Forms.Label
    ''' <summary>
    ''' ListView columns appear in the order they are added to its Columns collection, not in the
    ''' order these fields are declared.
    ''' </summary>
    Friend WithEvents listaPietanze As System.Windows.Forms.ListView
    ''' <summary>
    ''' Thirteen ColumnHeader fields share the CHlista prefix, CHlistaPrezzoUnit among them further
    ''' down. Column indexes used with SubItems depend on the order in which they are added.
    ''' </summary>
    Friend WithEvents CHlistaDescrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaQta As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaComanda As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaCameriere As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaCod_Portata As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaCod_Piatto As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaCod_Palmare As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaPrezzo As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaCod_Tavolo As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaStato As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaVariante As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHlistaProg As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Buttons such as btn_Dimezza and btn_2X through btn_7x also mix case in their names (btn_5X
    ''' versus btn_6x), so exact-name lookups must match each spelling.
    ''' </summary>
    Friend WithEvents btn_Dimezza As System.Windows.Forms.Button
    Friend WithEvents btn_2X As System.Windows.Forms.Button
    Friend WithEvents btn_4X As System.Windows.Forms.Button
    Friend WithEvents btn_3X As System.Windows.Forms.Button
    Friend WithEvents CHlistaPrezzoUnit As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCompatta As System.Windows.Forms.Button
    Friend WithEvents btnInvia As System.Windows.Forms.Button
    Friend WithEvents btnSU As System.Windows.Forms.Button
    Friend WithEvents btnRaggruppa As System.Windows.Forms.Button
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents btnAttesa As System.Windows.Forms.Button
    Friend WithEvents btnChiusura As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_15 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_14 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_13 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_12 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar16 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar15 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar14 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar13 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar12 As System.Windows.Forms.Button
    Friend WithEvents pnlNumTavolo As System.Windows.Forms.Panel
    Friend WithEvents lblNumTavolo As System.Windows.Forms.Label
    ''' <summary>
    ''' pnlVarianti is a separate panel holding its own list view and buttons, so it can be shown or
    ''' hidden as one unit.
    ''' </summary>
    Friend WithEvents pnlVarianti As System.Windows.Forms.Panel
    Friend WithEvents btnVarianteOK As System.Windows.Forms.Button
    ''' <summary>
    ''' Five ColumnHeader fields with the CHListaVar prefix follow, including CHListaVarSiNo.
    ''' </summary>
    Friend WithEvents ListaVariantiDisp As System.Windows.Forms.ListView
    Friend WithEvents CHListaVarDispCodPietanza As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHListaVarDispCodVariante As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHListaVarDispPrezzo As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHListaVarDispDescrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHListaVarSiNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnVarianteClear As System.Windows.Forms.Button
    Friend WithEvents btnVarianteMeno As System.Windows.Forms.Button
    Friend WithEvents btnVariantePiu As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_16 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_25 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_24 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_23 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_22 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_21 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_20 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_19 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_18 As System.Windows.Forms.Button
    Friend WithEvents btnPiattoCucina_17 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar25 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar24 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar23 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar22 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar21 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar20 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar19 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar18 As System.Windows.Forms.Button
    Friend WithEvents btnMenuBar17 As System.Windows.Forms.Button
    ''' <summary>
    ''' ListaPiatti has two column header fields declared with it, CHCodice and CHDescrizione.
    ''' </summary>
    Friend WithEvents ListaPiatti As System.Windows.Forms.ListView
    Friend WithEvents CHCodice As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHDescrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCucina As System.Windows.Forms.Button
    Friend WithEvents btn_7x As System.Windows.Forms.Button
    Friend WithEvents btn_6x As System.Windows.Forms.Button
    Friend WithEvents btn_5X As System.Windows.Forms.Button
    Friend WithEvents btnVarianteNuova As System.Windows.Forms.Button
    Friend WithEvents btnVarianteMolto As System.Windows.Forms.Button
    Friend WithEvents btnVariantePoco As System.Windows.Forms.Button
    ''' <summary>
    ''' pnlNewVariante groups a label, a text box and two buttons that work as one input block.
    ''' </summary>
    Friend WithEvents pnlNewVariante As System.Windows.Forms.Panel
    Friend WithEvents lblNewVariante As System.Windows.Forms.Label
    Friend WithEvents btnAnnullaNewVariante As System.Windows.Forms.Button
    Friend WithEvents btnNewVariante As System.Windows.Forms.Button
    Friend WithEvents txtNewVariante As System.Windows.Forms.TextBox
    ''' <summary>
    ''' InputPanel drives the Windows Mobile on-screen keyboard. Setting its Enabled property shows
    ''' or hides the keyboard, which covers the lower part of the screen.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    ''' <summary>
    ''' btnPiattoCucina_1 is declared apart from the rest of its series; declaration order has no
    ''' effect on layout or tab order.
    ''' </summary>
    Friend WithEvents btnPiattoCucina_1 As System.Windows.Forms.Button

    ''' <summary>
    ''' A SqlCeDataReader keeps its connection in use until it is closed. Dispose below never
    ''' touches this field, so whichever code opens it must also close it.
    ''' </summary>
    Public drTalrenia As SqlCeDataReader

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, so managed
        ' components are released only then. components stays Nothing when the form holds no
        ' non-control components, which is why it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component registered in it, such as timers or
            ' the input panel, if they were added to it.
            components.Dispose()
        End If
        ' The base call disposes the form's child controls and window handle. It runs last so the
        ' container is already released when the form goes away.
        MyBase.Dispose(disposing)
    End Sub

End Class
