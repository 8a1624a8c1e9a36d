' Records daily employee attendance by employment type and builds monthly attendance summaries,
' all through the shared OLE DB connection cn and the shared members st, cmd, adp, ds, ds1 and r.
' Choosing a type and date and loading it runs showitem, which fills the scratch table
' WorkerAttendTemp. The rows come either from saved WorkerAttend rows or, when none are saved,
' from the worker master table of that type. The grid then shows them with a "Present" tick column
' that btnsave turns back into WorkerAttend rows. The month buttons rebuild WorkerAttendMonth with
' one text column per day; summRepo calls OffDayUpdate to mark weekly off days, then writes the
' times and totals. Methods that open cn close it in Finally, so summRepo has to reopen it after
' OffDayUpdate returns.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.AccessControl
Imports System.Text
Imports System.Environment
Imports Microsoft.Office.Interop
''' <summary>
''' st, ds1, adp and cmd are overwritten by almost every handler, so each method sets them itself
''' right before use and never relies on a value left by another method.
''' </summary>
Public Class Attendence

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal; for example, it's
    ''' becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    Private Sub BtnAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAtt.Click
        ' The second assignment replaces the numeric weekday, so aWee ends up with the full day
        ' name of the picker's date, for example "Monday", and this is what the inserts store as
        ' the weekday.
        aWee.Text = CDate(aDat.Text).DayOfWeek
        aWee.Text = aDat.Value.Date.ToString("dddd")
        ' Both an empty type and "NA" are refused, because the type picks the master table and
        ' filters every attendance query.
        If typ.Text = "" Or typ.Text = "NA" Then
            MsgBox("Empty Type of Employment.")
            Exit Sub
        End If
        ' This query is used by showitem only to test whether any attendance is already saved for
        ' this date and type.
        st = "Select * from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "' order by EName"
        showitem(st, typ.Text)
    End Sub
    ''' <summary>
    ''' Rebuilds WorkerAttendTemp for the date in aDat and the type ty, binds the grid to it and
    ''' adds a tick column; ss must be a query whose row count tells whether attendance already
    ''' exists.
    ''' </summary>
    Public Sub showitem(ss As String, ty As String)
        Try
            Try
                ' The tick column is removed first so that a repeated load does not stack a second
                ' "Present" column; the empty Catch covers the first load, when no such column
                ' exists yet.
                dg1.Columns.Remove("checkBoxColumn")
            Catch ex As Exception
            End Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The scratch table is emptied on every call so that it holds only the rows of the
            ' current date and type.
            st = "delete from  WorkerAttendTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Fill returns the number of rows read; zero means nothing is saved yet, so a blank
            ' sheet is built from the worker master table instead.
            Dim jjj As Integer = adp.Fill(ds1, "com")
            If jjj = 0 Then
                MsgBox("No-Attendance-Present for the Date.")
                ' If ty matches none of the four types, st still holds ss from above, the refill
                ' again returns zero rows and the scratch table stays empty.
                If ty = "Staff" Then
                    st = "Select * from WorkerStaff order by ID"
                ElseIf ty = "Driver" Then
                    st = "Select * from WorkerDriver order by ID"
                ElseIf ty = "Labour" Then
                    st = "Select * from WorkerLabour order by ID"
                ElseIf ty = "Salesman" Then
                    st = "Select * from WorkerSales order by ID"
                End If
                adp = New OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                jjj = adp.Fill(ds1, "com")
                For ii As Integer = 0 To jjj - 1
                    ' Master columns are read by position: index 0 gives the worker ID, 2 the code
                    ' and 3 the name.
                    Dim wid As String = ds1.Tables("com").Rows(ii)(0).ToString()
                    Dim ecode As String = ds1.Tables("com").Rows(ii)(2).ToString()
                    Dim ena As String = ds1.Tables("com").Rows(ii)(3).ToString()
                    ' Builds one blank attendance row per worker, with the values in the same
                    ' positional order btnsave later writes to WorkerAttend: date, weekday, type,
                    ' name, code, in time, out time, status, OT 0, remark, title, worker ID and a
                    ' final blank; wid is not quoted, so it must be numeric text.
                    st = "insert into WorkerAttendTemp values('" & aDat.Text & "','" & SqlText(aWee.Text) & "','" & SqlText(ty) & "','" & SqlText(ena) & "','" & SqlText(ecode) & "','','','',0,'',''," & wid & ",'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Else
                ' Copies the saved rows unchanged with Select *, which depends on WorkerAttendTemp
                ' having the same column order as WorkerAttend.
                st = "insert into WorkerAttendTemp Select * from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(ty) & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            st = "Select * from WorkerAttendTemp order by EName"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            dg1.DataSource = ds1
            ' r keeps the row count for the label below.
            r = adp.Fill(ds1, "com")
            dg1.DataSource = ds1
            dg1.DataMember = "com"
            co.Text = "Record Found : " & r


            Dim check As New DataGridViewCheckBoxColumn
            check.HeaderText = "Present"
            check.Width = 60
            check.Name = "checkBoxColumn"
            ' Inserting the tick column at index 0 shifts every bound column one place right: grid
            ' column 1 is the table's date, 4 the name, 6 the in time and 8 the status. btnsave
            ' depends on exactly these offsets.
            dg1.Columns.Insert(0, check)

            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            dg1.Columns(4).Width = 200
            ' Grid column 8 is the table's status column, which btnsave fills with "Present" or
            ' "Not".
            dg1.Columns(8).DefaultCellStyle.BackColor = Color.LightPink

            Dim ct As Integer = 0
            ' A row with a non-empty in time is ticked as present, so reloading saved attendance
            ' restores the ticks. The Catch covers the empty new-row placeholder, whose Value is
            ' Nothing and so fails on ToString.
            For Each row As DataGridViewRow In dg1.Rows
                Try
                    Dim inTime As String = row.Cells(6).Value.ToString()
                    If inTime <> "" Then
                        row.Cells("checkBoxColumn").Value = True
                        ct = ct + 1
                    End If
                Catch ex As Exception

                End Try

            Next


        Catch ex As Exception
            ' Any failure during the rebuild ends here and is shown with the full exception text,
            ' and Finally closes cn on both paths.
            MsgBox("Duplicate Data. " & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shared by a click on the weekday box and leaving the date picker, so aWee follows the chosen
    ''' date before any load or save uses it.
    ''' </summary>
    Private Sub aDat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aWee.Click, aDat.Leave
        aWee.Text = CDate(aDat.Text).DayOfWeek
        aWee.Text = aDat.Value.Date.ToString("dddd")
    End Sub

    Private Sub aDat_ValueChanged(sender As Object, e As EventArgs) Handles aDat.ValueChanged

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid and its tick column and resets the count label, leaving WorkerAttendTemp and
    ''' WorkerAttend untouched.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            dg1.Columns.Remove("checkBoxColumn")
        Catch ex As Exception
        End Try
        ds1 = New DataSet
        dg1.DataSource = ds1
        co.Text = 0
    End Sub

    ''' <summary>
    ''' Ticks every row and then unticks the last one, which in an editable grid is the new-row
    ''' placeholder. The outer Catch covers an empty grid, where Rows.Count - 1 is -1.
    ''' </summary>
    Private Sub selectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles selectAll.Click
        Try
            For Each row As DataGridViewRow In dg1.Rows
                Try
                    row.Cells("checkBoxColumn").Value = True
                Catch ex As Exception

                End Try
            Next
            dg1.Rows(dg1.Rows.Count - 1).Cells("checkBoxColumn").Value = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The per-row Catch lets this run on grids that have no tick column, such as those filled by
    ''' displayAtt or summRepo.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        For Each row As DataGridViewRow In dg1.Rows
            Try
                row.Cells("checkBoxColumn").Value = False
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub Attendence_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The months are stored in financial-year order, so index 1 is April and index 12 is
        ' March.
        mon(1) = "Apr." : mon(2) = "May." : mon(3) = "Jun." : mon(4) = "Jul." : mon(5) = "Aug."
        mon(6) = "Sep." : mon(7) = "Oct." : mon(8) = "Nov." : mon(9) = "Dec." : mon(10) = "Jan." : mon(11) = "Feb." : mon(12) = "Mar."
        cMon.Items.Clear()
        ' Format returns padded text that is converted back to Integer here; i first holds the
        ' current month and is then reused as the loop counter.
        Dim x As Integer = Format(Now.Date.Year, "0000")
        Dim i As Integer = Format(Now.Date.Month, "00")
        ' Before April the financial year began in the previous calendar year. For a February in
        ' year Y, x starts at Y-1, giving Apr.(Y-1) to Dec.(Y-1), and from i = 10 it becomes Y,
        ' giving Jan.Y to Mar.Y.
        If i < 4 Then x = x - 1
        For i = 1 To 12
            If i = 10 Then x = x + 1
            cMon.Items.Add(mon(i) & x)
        Next
    End Sub

    ''' <summary>
    ''' Each item is a four-character month prefix followed by the year, so Substring(0, 4) picks
    ''' the month and Substring(4) the year; dp1 and dp2 get the first and last day of that month as
    ''' dd-MM-yyyy text.
    ''' </summary>
    Private Sub cMon_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cMon.SelectedIndexChanged
        Dim ss As String = cMon.Text
        Select Case ss.Substring(0, 4)
            Case "Jan."
                dp1.Text = "01-01-" & ss.Substring(4)
                dp2.Text = "31-01-" & ss.Substring(4)
            Case "Feb."
                dp1.Text = "01-02-" & ss.Substring(4)
                ' Val turns the year text into a number; a year divisible by 4 gives 29 February
                ' as the end date, and any other year gives 28.
                If Val(ss.Substring(4)) Mod 4 = 0 Then
                    dp2.Text = "29-02-" & ss.Substring(4)
                Else
                    dp2.Text = "28-02-" & ss.Substring(4)
                End If
            Case "Mar."
                dp1.Text = "01-03-" & ss.Substring(4)
                dp2.Text = "31-03-" & ss.Substring(4)
            Case "Apr."
                dp1.Text = "01-04-" & ss.Substring(4)
                dp2.Text = "30-04-" & ss.Substring(4)
            Case "May."
                dp1.Text = "01-05-" & ss.Substring(4)
                dp2.Text = "31-05-" & ss.Substring(4)
            Case "Jun."
                dp1.Text = "01-06-" & ss.Substring(4)
                dp2.Text = "30-06-" & ss.Substring(4)
            Case "Jul."
                dp1.Text = "01-07-" & ss.Substring(4)
                dp2.Text = "31-07-" & ss.Substring(4)
            Case "Aug."
                dp1.Text = "01-08-" & ss.Substring(4)
                dp2.Text = "31-08-" & ss.Substring(4)
            Case "Sep."
                dp1.Text = "01-09-" & ss.Substring(4)
                dp2.Text = "30-09-" & ss.Substring(4)
            Case "Oct."
                dp1.Text = "01-10-" & ss.Substring(4)
                dp2.Text = "31-10-" & ss.Substring(4)
            Case "Nov."
                dp1.Text = "01-11-" & ss.Substring(4)
                dp2.Text = "30-11-" & ss.Substring(4)
            Case "Dec."
                dp1.Text = "01-12-" & ss.Substring(4)
                dp2.Text = "31-12-" & ss.Substring(4)
        End Select
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        Try
            If typ.Text = "" Or typ.Text = "NA" Then
                MsgBox("Empty Type of Employment.")
                Exit Sub
            End If

            ' A first pass only confirms that at least one row is ticked, before anything is
            ' deleted or written.
            Dim vcheck As Integer = 0
            For Each row As DataGridViewRow In dg1.Rows
                Try
                    Dim ch As Boolean = Convert.ToBoolean(row.Cells("checkBoxColumn").Value)
                    If ch = False Then Continue For
                    vcheck = 1
                Catch ex As Exception
                End Try
            Next
            If vcheck = 0 Then
                MsgBox("Row Not Selected.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' If this date and type already has saved rows, they are all deleted after
            ' confirmation and the whole grid is inserted again, so a save replaces the set rather
            ' than merging into it.
            st = "Select * from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim jjj As Integer = adp.Fill(ds1, "com")
            If Not jjj = 0 Then
                MsgBox("Attendance-Present for the Date of " & typ.Text)
                ' With YesNoCancel and No as the default, any answer other than Yes stops the
                ' save; Exit Sub inside Try still runs Finally, which closes cn.
                If MessageBox.Show("Confirm Update. yes/no.", "Save", MessageBoxButtons.YesNoCancel, _
                                 MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                st = "delete from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If

            vcheck = 0
            Dim ce As Integer = 0
            ' Every grid row is written, ticked or not; the cell indices are one higher than the
            ' table columns because of the tick column at index 0.
            For Each row As DataGridViewRow In dg1.Rows
                Try
                    If row.IsNewRow Then Continue For
                    Dim check As Boolean = Convert.ToBoolean(row.Cells("checkBoxColumn").Value)
                    Dim edat, stype, ena, wee, time, ecode, outTime As String
                    ' Blank cells fall back to defaults: the date to aDat, the weekday to aWee,
                    ' the in time to "9:00", OT to "0", the title to aTit and the worker ID to 0.
                    ' For example, a ticked row with no in time is saved as "9:00".
                    edat = IIf(row.Cells(1).Value.ToString() = "", aDat.Text, row.Cells(1).Value.ToString())
                    wee = IIf(row.Cells(2).Value.ToString() = "", aWee.Text, row.Cells(2).Value.ToString())
                    stype = IIf(row.Cells(3).Value.ToString() = "", "", row.Cells(3).Value.ToString())
                    ena = IIf(row.Cells(4).Value.ToString() = "", "", row.Cells(4).Value.ToString())
                    ecode = IIf(row.Cells(5).Value.ToString() = "", "", row.Cells(5).Value.ToString())
                    time = IIf(row.Cells(6).Value.ToString() = "", "9:00", row.Cells(6).Value.ToString())
                    outTime = IIf(row.Cells(7).Value.ToString() = "", "", row.Cells(7).Value.ToString())
                    ' The stored status cell (grid column 8) is never read; the status comes only
                    ' from the tick.
                    Dim pres As String = "Present"
                    Dim ot, remarkText As String
                    ot = IIf(row.Cells(9).Value.ToString() = "", "0", row.Cells(9).Value.ToString())
                    remarkText = IIf(row.Cells(10).Value.ToString() = "", "", row.Cells(10).Value.ToString())
                    Dim tit, wid As String
                    tit = IIf(row.Cells(11).Value.ToString() = "", aTit.Text, row.Cells(11).Value.ToString())
                    wid = IIf(row.Cells(12).Value.ToString() = "", 0, row.Cells(12).Value.ToString())
                    ' An unticked row is still saved, but with status "Not", blank in and out
                    ' times and OT 0.
                    If check = False Then
                        time = "" : outTime = "" : pres = "Not" : ot = 0
                    Else
                        vcheck = 1
                    End If
                    ' OLE DB parameters are positional, so the order of the AddWithValue calls
                    ' must match the table's column order, and the thirteenth column is filled
                    ' with the literal ''.
                    st = "insert into WorkerAttend values(?,?,?,?,?,?,?,?,?,?,?,?,'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", edat)
                    cmd.Parameters.AddWithValue("?", wee)
                    cmd.Parameters.AddWithValue("?", stype)
                    cmd.Parameters.AddWithValue("?", ena)
                    cmd.Parameters.AddWithValue("?", ecode)
                    cmd.Parameters.AddWithValue("?", time)
                    cmd.Parameters.AddWithValue("?", outTime)
                    cmd.Parameters.AddWithValue("?", pres)
                    ' CDbl throws on OT text that is not numeric. The Catch below reports that row
                    ' and the loop goes on with the next one, so the other rows are still
                    ' inserted.
                    cmd.Parameters.AddWithValue("?", CDbl(ot))
                    cmd.Parameters.AddWithValue("?", remarkText)
                    cmd.Parameters.AddWithValue("?", tit)
                    cmd.Parameters.AddWithValue("?", CDbl(wid))
                    cmd.ExecuteNonQuery()
                    ' ce counts only ticked rows that reached this point, meaning rows actually
                    ' inserted.
                    If check Then ce = ce + 1
                Catch ex As Exception
                    MsgBox("Row Not Saved. " & ex.Message)
                End Try
            Next
            ' vcheck was reset above and is set again only by ticked rows in the insert loop.
            If vcheck = 0 Then
                MsgBox("Row Not Selected.")
            Else
                MsgBox(" Successfully Saved. No.of Row=" & ce)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes all saved attendance for the date and type, after confirming that rows exist.
    ''' </summary>
    Private Sub cdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdele.Click
        Try
            If typ.Text = "" Or typ.Text = "NA" Then
                MsgBox("Empty Type of Employment.")
                Exit Sub
            End If


            st = "Select * from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' DataAdapter.Fill opens a closed connection itself and closes it again, so this check
            ' works before cn is opened below.
            Dim jjj As Integer = adp.Fill(ds1, "com")
            If Not jjj = 0 Then
                ' Yes is the default button here, and only an explicit No cancels.
                If MessageBox.Show("Attendance-Present for the Date. Confirm Delete ? Master and Item data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                st = "delete from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Delete.")
            Else
                MsgBox("No-Data Present.")
            End If
        Catch ex As Exception

            MsgBox(ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With no type chosen, every type for the date is listed, sorted by type and then name.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If typ.Text = "" Or typ.Text = "NA" Then
            st = "Select * from WorkerAttend where JobDate='" & aDat.Text & "' order by EType,EName"
        Else
            st = "Select * from WorkerAttend where JobDate='" & aDat.Text & "' and EType='" & SqlText(typ.Text) & "' order by EName"
        End If
        displayAtt(st)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If typ.Text = "" Or typ.Text = "NA" Then
            ' JobDate is stored as text, so the column and both picker bounds pass through cdate
            ' in the query, making the between test compare dates rather than strings.
            st = "Select * from WorkerAttend where cdate(JobDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by EType,EName"
        Else
            st = "Select * from WorkerAttend where cdate(JobDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and EType='" & SqlText(typ.Text) & "' order by EName"
        End If
        displayAtt(st)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If eNam.Text = "" Then
            MsgBox("Empty Emp. Name.")
            Exit Sub
        End If
        ' Lists one employee's whole history across all types, in date order.
        st = "Select * from WorkerAttend where EName='" & SqlText(eNam.Text) & "' order by cdate(JobDate)"
        displayAtt(st)
    End Sub
    ''' <summary>
    ''' Shows a read-only result without a tick column, so grid columns map directly to table
    ''' columns here. cn is never opened in this method; Fill opens and closes it.
    ''' </summary>
    Public Sub displayAtt(ss As String)
        Try
            dg1.Columns.Remove("checkBoxColumn")
        Catch ex As Exception
        End Try
        ds1 = New DataSet
        dg1.DataSource = ds1
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        Dim jjj As Integer = adp.Fill(ds1, "cha")
        If jjj = 0 Then
            MsgBox("No-Attendance-Present for the Date.")
        Else
            Dim ka As Integer = 0
            ' Rows with a non-empty table column 5 (the in time) count as attended. For example,
            ' 10 rows with 7 in times show "Record Found : 10  (Attendance = 7)".
            For i As Integer = 0 To jjj - 1
                Dim hh As String = ds1.Tables("cha").Rows(i)(5).ToString()
                If Not hh = "" Then ka = ka + 1
            Next
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            co.Text = "Record Found : " & jjj & "  (Attendance = " & ka & ")"
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            dg1.Columns(3).Width = 200
        End If
    End Sub

    ''' <summary>
    ''' ReleaseComObject drops the runtime's reference to the Excel object. Setting obj to Nothing
    ''' only clears this ByVal copy, and GC.Collect then cleans up whatever was released.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the grid, whatever it currently shows, to an Excel sheet: headers go in row 1 and
    ''' data from row 2, using one-based Excel cells for zero-based grid indexes.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim i, j As Integer

        Try
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlWorkBook = xlApp.Workbooks.Add(misValue)
        xlWorkSheet = xlWorkBook.Sheets("sheet1")

        For i = 0 To (dg1.ColumnCount - 1)
            xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next

        ' The loop stops at RowCount - 2, leaving out the grid's last row, which in an editable
        ' grid is the empty new-row placeholder.
        For i = 0 To (dg1.RowCount - 2)
            For j = 0 To (dg1.ColumnCount - 1)
                ' A leading apostrophe makes Excel keep the value as text, so date columns are not
                ' converted and a code such as 007 keeps its leading zeros.
                If dg1.Columns(j).HeaderText.ToLower().Contains("dat") Then
                    xlWorkSheet.Cells(i + 2, j + 1) = "'" & Convert.ToString(dg1(j, i).Value)
                Else
                    xlWorkSheet.Cells(i + 2, j + 1) = Convert.ToString(dg1(j, i).Value)
                End If

                If dg1.Columns(j).HeaderText.ToLower().Contains("code") Then
                    xlWorkSheet.Cells(i + 2, j + 1) = "'" & Convert.ToString(dg1(j, i).Value)
                End If
            Next
        Next

        xlWorkSheet.Cells.EntireColumn.AutoFit()
        ' The file is saved in the current working folder, and the same full path is passed to
        ' excel.exe below.
        Dim rpt As String = Path.Combine(Directory.GetCurrentDirectory(), "report.xls")
        ' The sheet is saved before the workbook is closed and Excel is quit, and the COM objects
        ' are released only after that.
        xlWorkSheet.SaveAs(rpt)
        xlWorkBook.Close()
        xlApp.Quit()

        releaseObject(xlApp)
        xlApp = Nothing
        releaseObject(xlWorkBook)
        releaseObject(xlWorkSheet)

        MsgBox("You can find the file report.xls")
        ' The path is wrapped in quotes so that a folder name with spaces reaches excel.exe as a
        ' single argument.
        System.Diagnostics.Process.Start("excel.Exe", """" & rpt & """")
        Catch ex As Exception
            ' DisplayAlerts is turned off so that Quit does not stop on a prompt about the unsaved
            ' workbook.
            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                releaseObject(xlApp)
            End If
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Lists the selected cells and their numeric total in a Sum_Display window; when every cell is
    ''' selected only the count is shown.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim noOfcellsSelected As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If noOfcellsSelected > 0 Then

            MessageBox.Show("No of cells selected=" + noOfcellsSelected.ToString())
            If dg1.AreAllCellsSelected(True) Then

                MessageBox.Show("All cells are selected." + noOfcellsSelected.ToString(), "Selected Cells")

            Else

                Try

                    Dim strItem As New StringBuilder()
                    Dim sum As Double = 0

                    For i As Integer = 0 To noOfcellsSelected - 1

                        strItem.Append("Item " + (i + 1).ToString() + " : " + dg1.SelectedCells(i).Value.ToString())
                        ' Adding text to 0 makes Visual Basic convert the text to a number.
                        ' Non-numeric text, or an empty cell whose Value is Nothing, throws and
                        ' ends in "Invalid Data."
                        sum += 0 + dg1.SelectedCells(i).Value.ToString()
                        strItem.Append(Environment.NewLine)

                    Next
                    ' Format rounds to five decimals, and assigning the text back to a Double
                    ' drops trailing zeros, so 2.5 + 3 is shown as 5.5.
                    sum = Format(sum, "0.00000")
                    strItem.Append("Total:(" & noOfcellsSelected & ") = " & sum)
                    Dim frm_choice As New Sum_Display()
                    frm_choice.t1.Text = strItem.ToString()
                    frm_choice.Text = "Selected Cells Values."
                    frm_choice.Show()
                    frm_choice.Show()

                Catch ex As Exception
                    MsgBox("Invalid Data.")

                End Try

            End If

        End If

    End Sub

    ''' <summary>
    ''' Refills the employee name list from master column 3 of the chosen type's table; "NA" only
    ''' clears the list.
    ''' </summary>
    Private Sub typ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles typ.SelectedIndexChanged
        eNam.Text = ""
        If typ.Text = "Staff" Then
            st = "Select * from WorkerStaff order by ID"
        ElseIf typ.Text = "Driver" Then
            st = "Select * from WorkerDriver order by ID"
        ElseIf typ.Text = "Labour" Then
            st = "Select * from WorkerLabour order by ID"
        ElseIf typ.Text = "Salesman" Then
            st = "Select * from WorkerSales order by ID"
        ElseIf typ.Text = "NA" Then
            eNam.Items.Clear()
            Exit Sub
        End If
        adp = New OleDbDataAdapter(st, cn)
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        eNam.Items.Clear()
        For i = 0 To r - 1
            eNam.Items.Add(ds.Tables("cha").Rows(i)(3).ToString())
        Next
    End Sub

    ''' <summary>
    ''' Builds the monthly summary for all four types between dp1 and dp2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cMon.Text = "NA" Or cMon.Text = "" Then
            MsgBox("Month not selected.")
            Exit Sub
        End If
        ds1 = New DataSet
        dg1.DataSource = ds1
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        ' The previous summary table is dropped first, and the empty Catch covers the case where
        ' it does not exist yet.
        Try
            st = "drop table WorkerAttendMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            Dim d1 As Date = CDate(dp1.Text), d2 As Date = CDate(dp2.Text)
            If d2 < d1 Then
                MsgBox("Invalid Date Range.")
                Exit Sub
            End If
            Dim strt As String = ""
            strt = "CREATE TABLE WorkerAttendMonth(EType text, Eid Number, EName text"

            ' Adds one text column per day, named by the two-digit day and the weekday name, such
            ' as "01_" followed by that day's name; summRepo and OffDayUpdate later find columns
            ' by these names.
            While (True)
                Dim dayw As String = d1.ToString("dddd")
                Dim clm As String = Format(d1.Day, "00") & "_" & dayw
                strt = strt & ", " & clm & " text"

                d1 = d1.AddDays(1)
                If d1 > d2 Then Exit While
            End While

            ' The total columns default to 0, so workers with no attendance still show zeros.
            strt = strt & ", No_of_Present Number default 0, RatePerDay Number default 0, No_of_OT Number default 0, Rate_OT Number default 0, NetAmount Double default 0)"

            cmd = New OleDbCommand(strt, cn)
            cmd.ExecuteNonQuery()

            ' Each insert adds one row per worker, tagged with its type, and leaves the day
            ' columns empty until OffDayUpdate and summRepo fill them.
            st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Staff',ID,WName from WorkerStaff order by ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Driver',ID,WName from WorkerDriver order by ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Labour',ID,WName from WorkerLabour order by ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Salesman',ID,WName from WorkerSales order by ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            summRepo()
        Catch ex As Exception
            MsgBox("" & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills every row of WorkerAttendMonth from the attendance in the dp1 to dp2 range, then
    ''' displays the table. The table must already exist, with the day columns built from the same
    ''' range.
    ''' </summary>
    Public Sub summRepo()
        Try
            ' Off days are marked first, so a day with recorded attendance overwrites its "Offday"
            ' mark further down. OffDayUpdate closes cn when it ends, which is why it is reopened
            ' just below.
            OffDayUpdate()
            Dim d1 As Date = CDate(dp1.Text), d2 As Date = CDate(dp2.Text)
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "select * from WorkerAttendMonth order by EType,EiD"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim jjj As Integer = adp.Fill(ds1, "cha")
            For i As Integer = 0 To jjj - 1
                Dim stype As String = ds1.Tables("cha").Rows(i)(0).ToString()
                Dim eid As String = ds1.Tables("cha").Rows(i)(1).ToString()
                Dim ena As String = ds1.Tables("cha").Rows(i)(2).ToString()

                Dim perdayrate As Single = 0, perdayOT As Single = 0
                ' The worker's master row is found by name within the table of its type, and only
                ' the first match is read.
                If stype = "Staff" Then
                    st = "select * from WorkerStaff where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Driver" Then
                    st = "select * from WorkerDriver where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Labour" Then
                    st = "select * from WorkerLabour where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Salesman" Then
                    st = "select * from WorkerSales where WName='" & SqlText(ena) & "'"
                End If
                Dim ja As Integer
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1a As New DataSet
                ja = adp.Fill(ds1a, "cha")
                If Not ja = 0 Then
                    ' Master columns 14 and 15 hold the day rate and the OT rate; both stay 0 when
                    ' no master row is found.
                    perdayrate = ds1a.Tables("cha").Rows(0)(14).ToString()
                    perdayOT = ds1a.Tables("cha").Rows(0)(15).ToString()
                End If

                'attend table read
                st = "Select * from WorkerAttend where cdate(JobDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and EType='" & stype & "' and EName='" & SqlText(ena) & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1b As New DataSet
                Dim ar As Integer = adp.Fill(ds1b, "cha")
                Dim presentDays As Integer = 0, otTotal As Single = 0
                For j As Integer = 0 To ar - 1
                    Dim dat1, inTime, outTime As String
                    dat1 = ds1b.Tables("cha").Rows(j)(0).ToString() 'jobdate
                    inTime = ds1b.Tables("cha").Rows(j)(5).ToString() 'intime
                    outTime = ds1b.Tables("cha").Rows(j)(6).ToString() 'out
                    Dim nt As String = ds1b.Tables("cha").Rows(j)(8).ToString() 'OT
                    Dim clm As String
                    ' Only rows with an in time count as present, so rows saved with status "Not"
                    ' are ignored.
                    If inTime <> "" Then
                        ' d1 is reused here, since the range bound is no longer needed; the column
                        ' name is built exactly as in CREATE TABLE, so it matches an existing
                        ' column for any date inside the range.
                        d1 = CDate(dat1)
                        clm = Format(d1.Day, "00") & "_" & d1.ToString("dddd")
                        ' The day cell gets text such as "In=9:00, Out=18:00, OT=2", and the same
                        ' OT value is added to otTotal.
                        Dim upT As String = "In=" & inTime & ", Out=" & outTime & ", OT=" & nt
                        ' stype is not escaped because the summary table's EType is filled only
                        ' with the four fixed type names.
                        st = "update  WorkerAttendMonth  set " & clm & "='" & SqlText(upT) & "' where EType='" & stype & "' and EName='" & SqlText(ena) & "'"
                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                        presentDays = presentDays + 1
                        otTotal = otTotal + Val(nt)
                    End If
                Next
                st = "update  WorkerAttendMonth  set No_of_Present=" & presentDays & ", No_of_OT=" & otTotal & ", RatePerDay=" & perdayrate & ",Rate_OT=" & perdayOT & " where EType='" & stype & "' and EName='" & SqlText(ena) & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next

            ' NetAmount is computed in one statement for all rows; for example, 20 present days at
            ' 500 plus 4 OT at 50 gives 10200, which Format renders as "10200.00".
            st = "update  WorkerAttendMonth  set NetAmount =Format( No_of_Present * RatePerDay + No_of_OT * Rate_OT,'0.00')"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            Try
                dg1.Columns.Remove("checkBoxColumn")
            Catch ex As Exception
            End Try

            ds1 = New DataSet
            dg1.DataSource = ds1
            st = "select * from WorkerAttendMonth"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds1c As New DataSet
            dg1.DataSource = ds1
            Dim jb As Integer = adp.Fill(ds1c, "cha")
            co.Text = "Record Found : " + jb.ToString
            dg1.DataSource = ds1c
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 80
            dg1.Columns(1).Width = 50
            dg1.Columns(2).Width = 200
            ' The name column is frozen so that it stays visible while the day columns scroll.
            dg1.Columns(2).Frozen = True

            ' Day columns start at index 3, and any header containing "Sun" is shaded pink.
            For i As Integer = 3 To dg1.ColumnCount - 1
                If dg1.Columns(i).HeaderText.Contains("Sun") Then dg1.Columns(i).DefaultCellStyle.BackColor = Color.LightPink
            Next


        Catch ex As Exception
            MsgBox("" & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same summary as Button1, but only for workers of the selected type.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If cMon.Text = "NA" Or cMon.Text = "" Then
            MsgBox("Month not selected.")
            Exit Sub
        End If
        If typ.Text = "" Or typ.Text = "NA" Then
            MsgBox("Type not selected.")
            Exit Sub
        End If
        ds1 = New DataSet
        dg1.DataSource = ds1
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Try
            st = "drop table WorkerAttendMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            Dim d1 As Date = CDate(dp1.Text), d2 As Date = CDate(dp2.Text)
            If d2 < d1 Then
                MsgBox("Invalid Date Range.")
                Exit Sub
            End If
            Dim strt As String = ""
            strt = "CREATE TABLE WorkerAttendMonth(EType text, Eid Number, EName text"

            While (True)
                Dim dayw As String = d1.ToString("dddd")
                Dim clm As String = Format(d1.Day, "00") & "_" & dayw
                strt = strt & ", " & clm & " text"

                d1 = d1.AddDays(1)
                If d1 > d2 Then Exit While
            End While

            strt = strt & ", No_of_Present Number default 0, RatePerDay Number default 0, No_of_OT Number default 0, Rate_OT Number default 0, NetAmount Number default 0)"

            cmd = New OleDbCommand(strt, cn)
            cmd.ExecuteNonQuery()

            ' Only one master table is copied into the summary, so summRepo and OffDayUpdate see
            ' only that type.
            If typ.Text = "Staff" Then
                st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Staff',ID,WName from WorkerStaff order by ID"
            ElseIf typ.Text = "Driver" Then
                st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Driver',ID,WName from WorkerDriver order by ID"
            ElseIf typ.Text = "Labour" Then
                st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Labour',ID,WName from WorkerLabour order by ID"
            ElseIf typ.Text = "Salesman" Then
                st = "INSERT INTO WorkerAttendMonth(EType,Eid,EName) select 'Salesman',ID,WName from WorkerSales order by ID"

            End If
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            summRepo()
        Catch ex As Exception
            MsgBox("" & ex.ToString())
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes "Offday" into every day column of a worker whose name contains that worker's weekly
    ''' off day, taken from master column 16. For example, an off day of "Sunday" marks every column
    ''' ending in "_Sunday".
    ''' </summary>
    Public Sub OffDayUpdate()

        Try


            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "select * from WorkerAttendMonth order by EType,EiD"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds9 As New DataSet
            Dim jjj As Integer = adp.Fill(ds9, "cha")
            For i As Integer = 0 To jjj - 1
                Dim stype As String = ds9.Tables("cha").Rows(i)(0).ToString()
                Dim eid As String = ds9.Tables("cha").Rows(i)(1).ToString()
                Dim ena As String = ds9.Tables("cha").Rows(i)(2).ToString()
                Dim wOff As String = ""
                If stype = "Staff" Then
                    st = "select * from WorkerStaff where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Driver" Then
                    st = "select * from WorkerDriver where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Labour" Then
                    st = "select * from WorkerLabour where WName='" & SqlText(ena) & "'"
                ElseIf stype = "Salesman" Then
                    st = "select * from WorkerSales where WName='" & SqlText(ena) & "'"
                End If
                Dim jb As Integer
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1a As New DataSet
                jb = adp.Fill(ds1a, "cha")
                If Not jb = 0 Then
                    wOff = ds1a.Tables("cha").Rows(0)(16).ToString()
                End If

                ' Workers with no master row or a blank off day are skipped; a blank value would
                ' otherwise match every column.
                If jb = 0 Or wOff = "" Then Continue For


                ' The scan runs to the last column, including the total columns, and the
                ' per-column Catch lets one failed update pass without stopping the others.
                For q As Integer = 3 To ds9.Tables("cha").Columns.Count - 1
                    Try


                        Dim chi As String = ds9.Tables("cha").Columns(q).ColumnName
                        If chi.Contains(wOff) Then

                            st = "update  WorkerAttendMonth  set " & chi & "='Offday' where EType='" & stype & "' and EName='" & SqlText(ena) & "'"
                            cmd = New OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception

                    End Try
                Next

            Next


        Catch ex As Exception
            MsgBox("" & ex.ToString())
        Finally
            ' cn is closed here even when the caller still needs it, so summRepo reopens it right
            ' after this call.
            cn.Close()
        End Try
    End Sub


End Class
