''' <summary>
''' The MILL OWNER A/c entry; the button calls CommonExp_Load and shows it.
''' </summary>
Public Class DrawExp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "MILL OWNER A/c"
    End Sub

    ''' <summary>
    ''' Runs on Load and is called by the menu before Show; there is nothing to prepare.
    ''' </summary>
    Public Sub CommonExp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
End Class
