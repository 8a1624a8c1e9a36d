''' <summary>
''' Opened from the Receive Against Invoice button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BankDepositAttaParty
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Receive Against Invoice"
    End Sub
End Class
