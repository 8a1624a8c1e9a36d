''' <summary>
''' Opened from the Bank: A/c Handle button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BankAccHandle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bank: A/c Handle"
    End Sub
End Class
