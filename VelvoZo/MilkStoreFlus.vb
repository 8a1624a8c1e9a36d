''' <summary>
''' Opened from the Flush Milk Receive button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkStoreFlus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Flush Milk Receive"
    End Sub
End Class
