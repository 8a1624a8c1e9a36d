''' <summary>
''' Opened from the Vehicle Report button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DashBoardVehicle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Vehicle Report"
    End Sub
End Class
