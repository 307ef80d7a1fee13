' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the device's soft keyboard. A desktop has a
' real keyboard, so the panel only keeps the Enabled state that the forms set.
Namespace Global.Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Public Property Enabled() As Boolean
    End Class

End Namespace
