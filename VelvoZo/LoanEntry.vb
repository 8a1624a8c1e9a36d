''' <summary>
''' Opened from the Loan Entry button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class LoanEntry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Loan Entry"
    End Sub
End Class
