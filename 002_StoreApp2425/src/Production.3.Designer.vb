Namespace Global.StoreApp2425
Partial Class Production
    Inherits System.Windows.Forms.Form

End Class
End Namespace
