''' <summary>
''' Opened from the Expiry-Product Receive button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkExpiryReceive
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Expiry-Product Receive"
    End Sub
End Class
