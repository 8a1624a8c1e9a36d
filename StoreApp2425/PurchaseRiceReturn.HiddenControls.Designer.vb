Namespace Global.StoreApp2425
Partial Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    Public WithEvents rd22 As System.Windows.Forms.RadioButton
    Private WithEvents showPost As System.Windows.Forms.Button
    Private WithEvents checkPost As System.Windows.Forms.Button
    Public WithEvents po_no As System.Windows.Forms.ComboBox
    Private WithEvents other_loca As System.Windows.Forms.Button
End Class
End Namespace
