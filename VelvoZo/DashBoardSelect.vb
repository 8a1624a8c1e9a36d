' Declares the controls of a dashboard form: seven data grids with count labels, two date pickers,
' combo boxes, a text box and many buttons. The shown handlers close the form, and sum the
' selected cells of the first grid into a separate display window. A helper releases COM objects.
' The form and its controls are declared with WithEvents so that the Handles clauses on the event
' methods can bind to them.
Imports System
Imports Microsoft.Office.Interop
Imports System.Text
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security
Partial Public Class DashBoardSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public controls can be read and filled by other forms; Friend ones are reachable only within
    ''' this assembly.
    ''' </summary>
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents dgSum As System.Windows.Forms.Button
    Friend WithEvents exp_excel As System.Windows.Forms.Button
    Public WithEvents co As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents dg1 As System.Windows.Forms.DataGridView
    Public WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents dg2 As System.Windows.Forms.DataGridView
    Public WithEvents co3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents dg3 As System.Windows.Forms.DataGridView
    Public WithEvents co4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents dg4 As System.Windows.Forms.DataGridView
    Public WithEvents co5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents dg5 As System.Windows.Forms.DataGridView
    Public WithEvents co6 As System.Windows.Forms.Label
    Public WithEvents dg6 As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents co7 As System.Windows.Forms.Label
    Public WithEvents dg7 As System.Windows.Forms.DataGridView
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents rBuy As System.Windows.Forms.ComboBox
    Public WithEvents Sal As System.Windows.Forms.Button
    Public WithEvents dp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents dp1 As System.Windows.Forms.DateTimePicker
    Public WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents frightRepo As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Tamt As System.Windows.Forms.TextBox
    Friend WithEvents comm As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tno As System.Windows.Forms.ComboBox
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents sMan As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button

    ''' <summary>
    ''' Closes the dashboard with no confirmation or cleanup.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sums the selected cells of dg1 only. It reports the count first, then builds one text line
    ''' per cell plus a total and shows it in a Sum_Display window. If nothing is selected, nothing
    ''' happens.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim noOfCellsSelected As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If noOfCellsSelected > 0 Then
            MessageBox.Show("No of cells selected=" & noOfCellsSelected)
            ' When every cell is selected, hidden ones included, only a message is shown and no
            ' sum is worked out.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & noOfCellsSelected, "Selected Cells")
            Else
                Try
                    Dim sb As StringBuilder = New StringBuilder()
                    Dim SUM As Double = 0.0
                    ' Item numbers follow the order of the SelectedCells collection, which need
                    ' not match the order the cells appear on screen.
                    For i As Integer = 0 To noOfCellsSelected - 1 Step 1
                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells.Item(i).Value.ToString())
                        ' A blank, text or empty (Nothing) cell makes this line throw, so one bad
                        ' cell stops the whole sum and lands in the catch below.
                        SUM += 0.0 + CDbl(dg1.SelectedCells.Item(i).Value.ToString())
                        sb.Append(Environment.NewLine)
                    Next
                    ' Rounds to five decimals to hide binary floating-point noise. For example,
                    ' 0.1 + 0.2 gives 0.30000000000000004, which formats as "0.30000" and converts
                    ' back to 0.3.
                    SUM = CDbl(Format(SUM, "0.00000"))
                    sb.Append("Total:(" & noOfCellsSelected & ") = " & SUM)
                    ' A new window is created for each click, so several summaries can be open at
                    ' once.
                    Dim s As New Sum_Display
                    s.t1.Text = sb.ToString()
                    s.Text = "Selected Cells Values."
                    s.Show()
                    s.Show()

                Catch ex As Exception
                    ' Any failure while reading or converting the cells gives only this generic
                    ' message, and no partial total is shown.
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes any COM object, such as those from the Excel interop this file imports. Exceptions
    ''' from the release are swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' Decrements the runtime callable wrapper's reference count, so the COM server can
            ' free the object once the count reaches zero.
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs in Finally, so a full collection is forced whether the release succeeded or
            ' failed.
            GC.Collect()
        End Try
    End Sub
End Class
