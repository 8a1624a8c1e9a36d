Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Return from Production button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class IssueRetu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Return from Production"
    End Sub
End Class
End Namespace
