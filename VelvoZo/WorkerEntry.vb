Imports System.Data.OleDb
''' <summary>
''' The worker master that Staff Entry, Driver Entry, Labour Entry and Salesman Entry open, each on
''' its own table. Attendence and the salary forms read the rows by position: 0 ID, 2 code, 3 name,
''' 14 day rate, 15 OT rate and 16 weekly off day; the other columns are left empty.
''' </summary>
Public Class WorkerEntry
    Private tbl As String

    Public Sub New(ByVal table As String, ByVal caption As String)
        InitializeComponent()
        tbl = table
        Text = caption
        Label3.Text = caption
        ' Attendence names its month sheet's day columns with the weekday of the current culture
        ' and marks Offday where a column name contains the weekly off text.
        woff.Items.AddRange(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DayNames)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>Runs the insert or the update with the worker's boxes as typed, the ID last.</summary>
    Private Function WriteWorker(ByVal sql As String) As Integer
        cmd = New OleDbCommand(sql, cn)
        For Each t As Control In {ecod, wnam, rat, ratOT, woff, wid}
            cmd.Parameters.AddWithValue("?", t.Text)
        Next
        Return cmd.ExecuteNonQuery()
    End Function

    Private Sub csave_Click(sender As Object, e As EventArgs) Handles csave.Click
        Try
            Try
                If wid.Text.Trim = "" Or wnam.Text.Trim = "" Then MsgBox("Empty ID or Name.") : Exit Sub
                st = "select * from " & tbl & " where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", wid.Text)
                If adp.Fill(New DataSet, "cha") <> 0 Then MsgBox("ID already present.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                WriteWorker("insert into " & tbl & " (ECode, WName, RatePerDay, RateOT, WeeklyOff, ID) values(?,?,?,?,?,?)")
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cupdat_Click(sender As Object, e As EventArgs) Handles cupdat.Click
        Try
            Try
                If wid.Text.Trim = "" Or wnam.Text.Trim = "" Then MsgBox("Empty ID or Name.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                If WriteWorker("update " & tbl & " set ECode=?, WName=?, RatePerDay=?, RateOT=?, WeeklyOff=? where ID=?") = 0 Then MsgBox("ID not present. Save New.") : Exit Sub
                MsgBox(" Successfully Updated.")
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(sender As Object, e As EventArgs) Handles cdele.Click
        Try
            Try
                If wid.Text.Trim = "" Then MsgBox("Empty ID.") : Exit Sub
                If MessageBox.Show("The worker will be deleted, Confirm Delete?", "Delete", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "delete from " & tbl & " where ID=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", wid.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Deleted.")
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdisp_Click(sender As Object, e As EventArgs) Handles cdisp.Click
        Try
            st = "select * from " & tbl & " order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dg1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' The last grid row is the blank new-row line, skipped along with header clicks.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then MsgBox("Selection is wrong. Click on a row.") : Exit Sub
            With dg1.Rows(e.RowIndex)
                wid.Text = .Cells(0).Value.ToString
                ecod.Text = .Cells(2).Value.ToString
                wnam.Text = .Cells(3).Value.ToString
                rat.Text = .Cells(14).Value.ToString
                ratOT.Text = .Cells(15).Value.ToString
                woff.Text = .Cells(16).Value.ToString
            End With
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        wid.Text = ""
        ecod.Text = ""
        wnam.Text = ""
        rat.Text = 0
        ratOT.Text = 0
        woff.Text = ""
        dg1.DataSource = New DataSet
    End Sub
End Class
