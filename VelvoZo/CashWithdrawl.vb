''' <summary>
''' Opened from the Cash Withdrawl From Bank button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class CashWithdrawl
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Cash Withdrawl From Bank"
    End Sub
End Class
