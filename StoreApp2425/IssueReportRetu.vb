Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Issue Return report button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class IssueReportRetu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Issue Return"
    End Sub
End Class
End Namespace
