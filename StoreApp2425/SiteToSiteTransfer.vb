Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Transfer button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class SiteToSiteTransfer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Transfer"
    End Sub
End Class
End Namespace
