''' <summary>
''' Opened from the Salesman Entry menu item; its caption is that control's. Enters the workers of WorkerSales.
''' </summary>
Public Class WorkerSalesman
    Inherits WorkerEntry

    Public Sub New()
        MyBase.New("WorkerSales", "Salesman Entry")
    End Sub
End Class
