''' <summary>
''' BMC Expense: the button fills lna with the BMC ledgers before Show.
''' </summary>
Public Class BmcExpense
    Inherits System.Windows.Forms.Form

    Friend WithEvents lna As New ComboBox

    Public Sub New()
        Text = "BMC Expense"
        lna.SetBounds(12, 12, 250, 21)
        Controls.Add(lna)
    End Sub
End Class
