''' <summary>
''' Opened from the Labour Entry menu item; its caption is that control's. Enters the workers of WorkerLabour.
''' </summary>
Public Class WorkerLabour
    Inherits WorkerEntry

    Public Sub New()
        MyBase.New("WorkerLabour", "Labour Entry")
    End Sub
End Class
