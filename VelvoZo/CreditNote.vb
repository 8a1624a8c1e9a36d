''' <summary>
''' Opened from the Credit Note button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class CreditNote
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Credit Note for Sale-Return, overcharged, discount or Others."
    End Sub
End Class
