' Builds the order form, then on load fixes it at 240 by 320 pixels and places its panels at set
' offsets.
Imports System.Data.SqlServerCe
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

    'Modifiche Generali 

    Private Sub ResizeComponent()
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ResizeComponent()
    End Sub

    ''' <summary>
    ''' One slot per button: buttons per tab times restaurant tabs; slots start as Nothing.
    ''' </summary>
    Dim arrayBottoniMenu As Array = Array.CreateInstance(GetType(System.Windows.Forms.Button), ModVar.NUMERO_BOTTONI_X_TAB * ModVar.NUMERO_TAB_RISTORANTE)
    ''' <summary>
    ''' -1 means no item is active yet.
    ''' </summary>
    Dim activeItem As Integer = -1

    Private Sub frmComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 240
        Me.Height = 320

        'Sposto le Funzionalita
        pnlPiatti.Top = 0
        pnlPiatti.Left = 0

        pnlNumTavolo.Top = 4
        pnlNumTavolo.Left = 0
        pnlTotaleConto.Top = 4
        ' At 193 this panel sits near the right edge of the 240-pixel form.
        pnlTotaleConto.Left = 193
    End Sub


End Class
