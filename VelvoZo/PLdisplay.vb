''' <summary>
''' Opened from the Profit &amp; Loss A/c menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class PLdisplay
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Profit & Loss A/c"
    End Sub
End Class
