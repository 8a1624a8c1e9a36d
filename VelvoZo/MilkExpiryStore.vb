''' <summary>
''' Opened from the Expiry-Milk to Process button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkExpiryStore
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Expiry-Milk to Process"
    End Sub
End Class
