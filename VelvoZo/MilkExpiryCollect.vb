''' <summary>
''' Opened from the Expiry-Other to Process button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkExpiryCollect
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Expiry-Other to Process"
    End Sub
End Class
