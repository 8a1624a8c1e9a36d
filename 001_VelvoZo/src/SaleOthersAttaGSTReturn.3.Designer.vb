Partial Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

End Class
