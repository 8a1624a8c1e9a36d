Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Check Apprroval Request menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class ApproveCheck
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Check Apprroval Request"
    End Sub
End Class
End Namespace
