''' <summary>
''' The support and licence notice. The licence checks put their message in mes before
''' ShowDialog; the Support menu item shows it without one.
''' </summary>
Public Class Developer
    Inherits System.Windows.Forms.Form

    Friend WithEvents mes As New Label

    Public Sub New()
        Text = "Support"
        mes.SetBounds(12, 12, 460, 60)
        Controls.Add(mes)
        ClientSize = New Size(484, 84)
    End Sub
End Class
