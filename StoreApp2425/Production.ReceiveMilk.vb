' Two handlers work on the ProductionByMilk table through the shared cn, cmd and st: one deletes
' the row whose Id is in cNo, the other lists rows between two dates through dispMaster.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Ans As Boolean
        ' Ans is True for No or Cancel, so only Yes goes on; No is the default button.
        Ans = MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes
        If Ans = True Then Exit Sub

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' An empty Id leaves through Exit Sub, and Finally still closes cn.
            Ans = cNo.Text = ""
            If Ans = True Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  ProductionByMilk where Id=?"
            cmd = New OleDbCommand(st, cn)
            ' OleDb binds parameters by position, not by name.
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ' cdate on both sides makes BatchDate compare as a date, not as text.
        st = "select * from ProductionByMilk where cdate(BatchDate)" & " between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & " order by cdate(BatchDate)"
        dispMaster(st)
    End Sub
End Class
End Namespace
