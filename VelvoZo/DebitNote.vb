''' <summary>
''' Opened from the Debit Note button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DebitNote
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Debit Note for By-Mistake undercharged of Sale Items."
    End Sub
End Class
