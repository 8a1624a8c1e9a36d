''' <summary>
''' Opened from the Debit Note Register menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DebitNoteReg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Debit Note Register"
    End Sub
End Class
