Partial Class Production_ExcSho
    Inherits System.Windows.Forms.Form

End Class
