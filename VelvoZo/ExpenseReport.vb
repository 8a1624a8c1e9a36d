''' <summary>
''' Opened from the Monthwise Expenses menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class ExpenseReport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Monthwise Expenses"
    End Sub
End Class
