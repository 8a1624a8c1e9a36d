Partial Class ProcessMilk
    Inherits System.Windows.Forms.Form

End Class
