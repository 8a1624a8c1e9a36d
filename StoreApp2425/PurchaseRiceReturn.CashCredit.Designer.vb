Namespace Global.StoreApp2425
Partial Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    Public WithEvents rd33 As System.Windows.Forms.RadioButton
    Public WithEvents rd11 As System.Windows.Forms.RadioButton

End Class
End Namespace
