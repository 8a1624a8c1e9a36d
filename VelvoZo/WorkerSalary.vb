''' <summary>
''' Salary payment to staff, labour, drivers or salesmen: the caller sets the caption, ti and
''' lna and fills payTo with the worker names.
''' </summary>
Public Class WorkerSalary
    Inherits System.Windows.Forms.Form

    Friend WithEvents ti As New Label
    Friend WithEvents lna As New TextBox
    Friend WithEvents payTo As New ComboBox

    Public Sub New()
        Text = "Staff Salary"
        ti.SetBounds(12, 9, 460, 23)
        lna.SetBounds(12, 38, 250, 20)
        payTo.SetBounds(12, 64, 250, 21)
        Controls.AddRange(New Control() {ti, lna, payTo})
        ClientSize = New Size(484, 97)
    End Sub
End Class
