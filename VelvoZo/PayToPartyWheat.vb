''' <summary>
''' Opened from the Payment Against Bill No button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class PayToPartyWheat
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Payment Against Bill No"
    End Sub
End Class
