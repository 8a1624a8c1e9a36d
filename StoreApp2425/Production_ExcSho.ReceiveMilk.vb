' Handles the milk-production records on this form: deleting a ProductionByMilk row, listing rows
' in a date range, and loading a grid row into the edit fields. These steps share form-level state
' declared elsewhere in the class, namely the connection cn, the command cmd, the query string st
' and the ID box cNo. Deletion takes its ID from cNo, which the double-click handler fills when a
' listed row is picked. The listing passes its query to dispMaster.
Imports System
Imports System.Data
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production_ExcSho
    Inherits System.Windows.Forms.Form

    Private Sub dg4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg4.CellContentClick

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim cho As Boolean
        ' The default button is No, so pressing Enter declines. Cancel also refuses, because any
        ' answer other than Yes exits.
        cho = MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes
        If cho = True Then Exit Sub
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' An empty ID returns here after the connection has been opened, and the Finally block
            ' still closes it.
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.") : Exit Sub
            End If
            st = "delete from  ProductionByMilk where Id=?"
            cmd = New OleDbCommand(st, cn)
            ' OleDb binds parameters by position to the ? marker, so the name given here plays no
            ' part in matching.
            cmd.Parameters.AddWithValue("@Id", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' cdate turns the stored BatchDate and both picker texts into dates, so the range is
        ' compared and sorted as dates, not text. BETWEEN includes both ends.
        st = "select * from ProductionByMilk where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate)"
        dispMaster(st)
    End Sub

    Private Sub dg4_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg4.CellDoubleClick
        Try
            ' Header clicks give RowIndex -1, and the grid's last row is refused as well.
            If e.RowIndex < 0 Or (e.RowIndex = dg4.RowCount - 1) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Rows of the Period and itemBase lists (ProcessMaster joined with ProductionExcSho)
            ' are not in the ProductionExcSho layout: their batch is loaded, which binds dg4 to its
            ' ProductionExcSho rows, and the row of the same product is read from there.
            If dg4.Columns.Contains("BatchName") Then
                Dim prod As String = dg4.Rows(e.RowIndex).Cells("Commodity").Value.ToString
                cNo.Text = dg4.Rows(e.RowIndex).Cells("ID").Value.ToString
                ' Setting a listed ID that is not already selected loads the batch; otherwise
                ' it is loaded here.
                If dg4.Columns.Contains("BatchName") Then cNo_SelectedIndexChanged(cNo, e)
                For Each row As DataGridViewRow In dg4.Rows
                    ' String.Equals(Object) matches only a String cell with the same text. The
                    ' recursive call sees the ProductionExcSho layout and takes the filling path
                    ' below. If no row matches, no field is filled.
                    If prod.Equals(row.Cells(1).Value) Then dg4_CellDoubleClick(sender, New DataGridViewCellEventArgs(1, row.Index)) : Exit Sub
                Next
                Exit Sub
            End If

            ' Cells are read by position, so columns 1 to 13 must keep this order. A cell that
            ' cannot become text jumps to the outer handler, and fields already set keep their
            ' values.
            comm3.Text = dg4.Rows(e.RowIndex).Cells(1).Value
            uni3.Text = dg4.Rows(e.RowIndex).Cells(2).Value
            pcs3.Text = dg4.Rows(e.RowIndex).Cells(3).Value
            qt3.Text = dg4.Rows(e.RowIndex).Cells(4).Value
            mrp3.Text = dg4.Rows(e.RowIndex).Cells(5).Value
            rate3.Text = dg4.Rows(e.RowIndex).Cells(6).Value
            exDat.Text = dg4.Rows(e.RowIndex).Cells(7).Value
            pBatNo.Text = dg4.Rows(e.RowIndex).Cells(8).Value
            qt.Text = dg4.Rows(e.RowIndex).Cells(9).Value
            fatP.Text = dg4.Rows(e.RowIndex).Cells(10).Value
            snfP.Text = dg4.Rows(e.RowIndex).Cells(11).Value
            fatQ.Text = dg4.Rows(e.RowIndex).Cells(12).Value
            snfQ.Text = dg4.Rows(e.RowIndex).Cells(13).Value
            Try
                ' If the points cell is empty, missing or unreadable, 0 is shown.
                Pts.Text = dg4.Rows(e.RowIndex).Cells(14).Value
                If Pts.Text = "" Then
                    Pts.Text = 0
                End If
            Catch exPt As Exception
                Pts.Text = 0
            End Try

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally

        End Try
    End Sub

End Class
End Namespace
