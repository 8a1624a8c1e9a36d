''' <summary>
''' Opened from the Credit Note Register menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class CreditNoteReg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Credit Note Register"
    End Sub
End Class
