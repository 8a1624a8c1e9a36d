''' <summary>
''' Opened from the Driver Entry menu item; its caption is that control's. Enters the workers of WorkerDriver.
''' </summary>
Public Class WorkerDriver
    Inherits WorkerEntry

    Public Sub New()
        MyBase.New("WorkerDriver", "Driver Entry")
    End Sub
End Class
