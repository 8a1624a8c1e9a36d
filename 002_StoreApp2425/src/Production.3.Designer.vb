Partial Class Production
    Inherits System.Windows.Forms.Form

End Class
