Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Purchase Return report button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class PurchaseReturnReport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Purchase Return"
    End Sub
End Class
End Namespace
