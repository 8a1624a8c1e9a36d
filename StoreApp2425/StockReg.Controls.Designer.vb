Namespace Global.StoreApp2425
Partial Class StockReg
    Inherits System.Windows.Forms.Form

    Friend WithEvents cnam As System.Windows.Forms.ComboBox
    Friend WithEvents God As System.Windows.Forms.ComboBox
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
End Class
End Namespace
