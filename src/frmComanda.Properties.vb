Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

#Region "---------------- PROPRIETA'"

#End Region
End Class
