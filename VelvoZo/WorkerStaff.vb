''' <summary>
''' Opened from the Staff Entry menu item; its caption is that control's. Enters the workers of WorkerStaff.
''' </summary>
Public Class WorkerStaff
    Inherits WorkerEntry

    Public Sub New()
        MyBase.New("WorkerStaff", "Staff Entry")
    End Sub
End Class
