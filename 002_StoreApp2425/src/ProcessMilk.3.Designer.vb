Namespace Global.StoreApp2425
Partial Class ProcessMilk
    Inherits System.Windows.Forms.Form

End Class
End Namespace
