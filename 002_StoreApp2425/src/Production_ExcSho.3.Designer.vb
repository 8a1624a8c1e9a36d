Namespace Global.StoreApp2425
Partial Class Production_ExcSho
    Inherits System.Windows.Forms.Form

End Class
End Namespace
