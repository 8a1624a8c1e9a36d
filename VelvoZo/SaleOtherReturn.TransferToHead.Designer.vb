Partial Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    Friend WithEvents toHead As System.Windows.Forms.ComboBox
    Friend WithEvents ToAmt As System.Windows.Forms.TextBox
End Class
