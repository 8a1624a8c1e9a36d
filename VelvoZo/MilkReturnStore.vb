' Maintains the MilkStoreReturn table from a Windows form; each record is keyed by TransferNo and
' holds a date, site, name, litres, quantity, fat and SNF percentages and amounts, a rate and a
' remark. On load the form fills the site list, the list of existing transfer numbers and the next
' free number. Choosing a number loads that record into the controls, and save, update and delete
' write through the shared cn connection before redisplaying the table in dg1. Handlers reuse the
' st, adp, ds1, cmd and r fields, so each one overwrites what the previous one left there. Helpers
' derive quantity, fat and SNF amounts and the litres still available for return, list or filter
' rows, total selected grid cells and export the grid to Excel.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class MilkReturnStore
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds twelve positional parameters in the column order of MilkStoreReturn, which both insert
    ''' statements rely on because they give no column list; cNo_SelectedIndexChanged reads the
    ''' columns back by the same ordinals 0 to 11. Numeric fields go through CDbl, so a blank or
    ''' non-numeric entry throws here, before any command runs.
    ''' </summary>
    Private Sub addReturnValues(ByVal command As OleDb.OleDbCommand)
        command.Parameters.AddWithValue("?", CDbl(cNo.Text))
        command.Parameters.AddWithValue("?", cdat.Text)
        command.Parameters.AddWithValue("?", stack.Text)
        command.Parameters.AddWithValue("?", cnam.Text)
        command.Parameters.AddWithValue("?", CDbl(qtLtr.Text))
        command.Parameters.AddWithValue("?", CDbl(qt.Text))
        command.Parameters.AddWithValue("?", CDbl(fatP.Text))
        command.Parameters.AddWithValue("?", CDbl(snfP.Text))
        command.Parameters.AddWithValue("?", CDbl(fatQ.Text))
        command.Parameters.AddWithValue("?", CDbl(snfQ.Text))
        command.Parameters.AddWithValue("?", CDbl(rat.Text))
        command.Parameters.AddWithValue("?", crem.Text)
    End Sub

    Private Sub csave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csave.Click
        Try
            ' Or evaluates every operand; Val turns blank or non-numeric text into 0, so a missing
            ' quantity is rejected here while the other numeric fields are only checked later by
            ' CDbl.
            If stack.Text = "" Or stack.Text = "NA" Or Val(qt.Text) = 0 Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            ' The connection is opened only when closed, and the Finally block closes it again, so
            ' each save leaves cn closed.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "insert into MilkStoreReturn values(?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            addReturnValues(cmd)
            cmd.ExecuteNonQuery()
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Already Present Receive-No." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdisp.Click
        Try
            ' The grid is first pointed at an empty DataSet, then rebound to the filled one under
            ' table "cha"; the row count returned by Fill goes to co.
            ds1 = New DataSet
            dg1.DataSource = ds1
            st = "select * from MilkStoreReturn order by TransferNo"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try
    End Sub

    Private Sub cupdat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cupdat.Click
        Try
            If stack.Text = "" Or stack.Text = "NA" Or Val(qt.Text) = 0 Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The insert command and its converted parameters are built before the delete runs, so
            ' a bad numeric field throws before the old row is removed.
            st = "insert into MilkStoreReturn values(?,?,?,?,?,?,?,?,?,?,?,?)"
            Dim insCmd As New OleDb.OleDbCommand(st, cn)
            addReturnValues(insCmd)
            ' An update is a delete by TransferNo followed by a fresh insert of every column, so
            ' the stored key stays whatever cNo holds.
            st = "delete from MilkStoreReturn where TransferNo=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()

            cmd = insCmd
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully  Updated.")
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Duplicate Data Input." & Environment.NewLine & ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdele.Click
        Try
            ' Only an empty number is checked here; a non-numeric one fails in CDbl and reaches
            ' the Catch.
            If cNo.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            ' Answering No keeps the record; Yes deletes every row with this TransferNo.
            If MessageBox.Show("Confirm Delete?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from MilkStoreReturn where TransferNo=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Deleted.")
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub refre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refre.Click
        ' Clears the entry fields, reloads cNo's list with every TransferNo in ascending order,
        ' then cnew_Click puts the next free number in its text.
        init()
        st = "select  TransferNo from MilkStoreReturn order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            cNo.Items.Add((ds1.Tables("cha").Rows(i).Item(0).ToString()))
        Next
        cnew_Click(sender, e)
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick

        Try
            ' Header clicks (row index -1) and the grid's last row are rejected.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' When this value matches a list item, the combo box selects it, which raises
            ' cNo_SelectedIndexChanged to load the record.
            cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try
    End Sub

    Private Sub fatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatQ.Click, fatP.Leave
        Try
            ' Fat amount is quantity times fat percentage over 100, to two decimals: qt 103.2 and
            ' fatP 4.5 give 4.644, shown as 4.64. Non-numeric input throws and is swallowed,
            ' leaving fatQ unchanged. Clicking fatQ also recomputes it.
            fatQ.Text = Format(qt.Text * fatP.Text / 100, "0.00")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub fatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.TextChanged

    End Sub
    Private Sub snfP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfQ.Click, snfP.Leave
        Try
            ' Same rule for SNF: qt 103.2 and snfP 8.5 give 8.772, shown as 8.77.
            snfQ.Text = Format(qt.Text * snfP.Text / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub snfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfP.TextChanged
    End Sub

    Private Sub SetOpeningMilk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each site name from CommoMilk is listed once; refre_Click then fills the transfer
        ' numbers and the next free one.
        st = "select distinct SiteName from CommoMilk order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            stack.Items.Add((ds1.Tables("cha").Rows(i).Item(0).ToString()))
        Next
        refre_Click(sender, e)
    End Sub

    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        st = "select max(TransferNo) from MilkStoreReturn"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        adp.Fill(ds1, "cha")
        ' MAX over an empty table is NULL, whose string is empty, so numbering starts at 1;
        ' otherwise a maximum of 41 gives 42.
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim mx As Integer
            mx = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = mx
        End If
    End Sub

    ''' <summary>
    ''' Resets the numeric fields to 0 and the site to empty, and clears the grid by binding an
    ''' empty DataSet; cdat, cnam and crem keep their values.
    ''' </summary>
    Sub init()
        retLtr.Text = 0
        qtLtr.Text = 0
        stack.Text = ""
        rat.Text = 0
        qt.Text = 0
        fatP.Text = 0
        fatQ.Text = 0
        snfP.Text = 0
        snfQ.Text = 0
        Dim ds As New DataSet
        dg1.DataSource = ds
    End Sub
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' Fields are reset first, so a failed or empty lookup leaves them cleared instead of
        ' showing the previous record.
        init()
        Try
            st = "select  * from MilkStoreReturn where TransferNo=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Receive.")
                Exit Sub
            End If
            ' Ordinals 1 to 11 follow the same column order that addReturnValues writes, from the
            ' transfer date to the remark.
            cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString()
            stack.Text = ds.Tables("cha").Rows(0).Item(2).ToString()
            cnam.Text = ds.Tables("cha").Rows(0).Item(3).ToString()
            qtLtr.Text = ds.Tables("cha").Rows(0).Item(4).ToString()
            qt.Text = ds.Tables("cha").Rows(0).Item(5).ToString()
            fatP.Text = ds.Tables("cha").Rows(0).Item(6).ToString()
            snfP.Text = ds.Tables("cha").Rows(0).Item(7).ToString()
            fatQ.Text = ds.Tables("cha").Rows(0).Item(8).ToString()
            snfQ.Text = ds.Tables("cha").Rows(0).Item(9).ToString()
            rat.Text = ds.Tables("cha").Rows(0).Item(10).ToString()
            crem.Text = ds.Tables("cha").Rows(0).Item(11).ToString()
        Catch exp As Exception
            MsgBox(" Selection Error" & exp.ToString)
        Finally
        End Try
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim indx As Integer
        Select Case cNo.Text
            Case ""
                Exit Sub

            Case Else
                If cNo.Items.Count = 0 Then Exit Sub

        End Select

        ' IndexOf gives -1 when the text is not in the list and 0 for the first item; both stop
        ' here. Otherwise the previous number is put into the text.
        indx = cNo.Items.IndexOf(cNo.Text)
        If indx < 1 Then Exit Sub
        indx = indx - 1
        cNo.Text = cNo.Items(indx)
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim indx As Integer

        ' Empty text starts at the first item. Unknown text gives IndexOf -1, which the +1 also
        ' turns into the first item. At the last item nothing changes.
        Select Case cNo.Text
            Case ""
                If cNo.Items.Count = 0 Then Exit Sub
                indx = 0
            Case Else
                If cNo.Items.Count = 0 Then Exit Sub
                indx = cNo.Items.IndexOf(cNo.Text)
                If indx = cNo.Items.Count - 1 Then Exit Sub
                indx = indx + 1
        End Select
        cNo.Text = cNo.Items(indx)

    End Sub
    ''' <summary>
    ''' Releases one COM reference held by the Excel export; any failure in the release is ignored,
    ''' and a garbage collection is forced either way.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i, j As Integer

        Dim missValue = System.Reflection.Missing.Value
        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks = oExcel.Workbooks
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' The report path is report.xls resolved against the process's current directory.
        Dim reportPath As String = IO.Path.GetFullPath("report.xls")
        Try
            oBook = oBooks.Add(missValue)
            oSheet = oBook.Sheets("sheet1")

        ' worksheet header
        For i = 0 To dg1.ColumnCount - 1
            ' Row 1 holds the grid's column headers; grid row i, column j goes to sheet row i+2,
            ' column j+1.
            oSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
        Next

        ' fill sheet by data
        For i = 0 To dg1.RowCount - 2
            For j = 0 To dg1.ColumnCount - 1

                ' The row loop stops at RowCount - 2, leaving out the grid's last row. Columns
                ' whose header contains "dat" or "code" get a leading apostrophe so Excel stores
                ' the value as text instead of converting it.
                If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                    oSheet.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString
                Else
                    oSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                End If

                If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                    oSheet.Cells(i + 2, j + 1) = "'" & dg1.Item(j, i).Value.ToString
                    Continue For
                End If

            Next
        Next

        ' Saving the modified Excel file of current user 
        oSheet.Cells.EntireColumn.AutoFit()
            ' With alerts off, SaveAs overwrites an existing report.xls without prompting.
            oExcel.DisplayAlerts = False
            oSheet.SaveAs(reportPath)
        Finally
            ' Cleanup runs even if the export fails. The workbook closes without saving again,
            ' Excel quits, and COM references are released from the sheet out to the application
            ' before two collect-and-finalize passes.
            If oBook IsNot Nothing Then oBook.Close(False)
            'Release the references...
            oExcel.Quit()
            releaseObject(oSheet)
            releaseObject(oBook)
            releaseObject(oBooks)
            releaseObject(oExcel)
            GC.WaitForPendingFinalizers()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try

        MsgBox("You can find the file " & reportPath)
        ' Opens the saved file in Excel; the path is quoted so that spaces in it survive.
        System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
    End Sub


    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        ' When every cell is selected, only that fact is reported; otherwise each selected value
        ' is listed and summed.
        Dim cnt As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cnt > 0 Then
            MessageBox.Show("No of cells selected=" & cnt)
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & cnt, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder()
                    Dim sum As Double = 0
                    For i As Integer = 0 To cnt - 1
                        sb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Each value is converted from its string to Double; a blank or
                        ' non-numeric cell throws and ends in the Invalid Data message.
                        sum += 0 + dg1.SelectedCells(i).Value.ToString()
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns a string that is converted back to Double, which rounds the
                    ' total to five decimals: 1.234567 becomes 1.23457.
                    sum = Format(sum, "0.00000")
                    sb.Append("Total:" & "(" & cnt & ")" & " = " & sum)
                    Dim sd As New Sum_Display
                    sd.t1.Text = sb.ToString()
                    sd.Text = "Selected Cells Values."

                    sd.Show()
                    sd.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        st = "select * from MilkStoreReturn order by TransferNo "
        showItem(st)
    End Sub
    ''' <summary>
    ''' Runs the given SELECT text and binds its rows to dg1 through dsDepo under table "cha", with
    ''' the row count shown in co; errors show the full exception.
    ''' </summary>
    Sub showItem(ByVal ddd As String)

        Try
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click
        ' Keeps rows whose TransferDate falls between the two pickers' texts, both ends included,
        ' after cdate converts each side to a date.
        st = "select * from MilkStoreReturn where " & _
                " cdate(TransferDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') " & _
                 " order by TransferNo "
        showItem(st)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If stack.Text = "" Or stack.Text = "NA" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        ' Same date range, limited to the chosen site; single quotes in the site name are doubled
        ' so the literal stays intact.
        st = "select * from MilkStoreReturn where SiteName='" & stack.Text.Replace("'", "''") & "' and " & _
                        " cdate(TransferDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') " & _
                         " order by TransferNo "
        showItem(st)
    End Sub

    Private Sub qt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Leave
    End Sub

    Private Sub qt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.TextChanged
    End Sub

    Private Sub qtLtr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Click, qtLtr.Leave
        ' Quantity is litres times 1.032, so 100 litres give 103.2; clicking qt also recomputes
        ' it.
        qt.Text = 1.032 * qtLtr.Text
    End Sub

    Private Sub qtLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtLtr.TextChanged

    End Sub

    Private Sub retLtr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles retLtr.Click
        ' Sums the returned pieces per milk commodity from SaleMasterProRetuRec for the listed
        ' name patterns.
        st = "select Commodity, sum(ReProcessPC)  from SaleMasterProRetuRec " &
    " where (Commodity like '%_CM%' or Commodity like '%_SM%'  or Commodity like '%_TM%' or Commodity like '%_DTM%'  or Commodity like '%CHHANA_MILK%' or Commodity like '%T_SPECIAL%') group by Commodity"


        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        Dim cnt As Integer = adp.Fill(ds, "cha")
        If cnt = 0 Then
            MsgBox("No Return for Process.")
            Exit Sub
        End If
        Dim milk As String
        Dim ml, literCon As Double
        Dim pc As Integer
        literCon = 0
        For i = 0 To cnt - 1
            milk = ds.Tables("cha").Rows(i).Item(0).ToString
            pc = ds.Tables("cha").Rows(i).Item(1).ToString

            ml = 0

            ' Pack size in millilitres is read from the commodity name, and the first match in
            ' this order wins; a name containing none of these sizes adds nothing. For example, 10
            ' pieces of a 500 pack give 5000 ml, or 5 litres.
            If milk.Contains("500") Then
                ml = pc * (500)
            ElseIf milk.Contains("400") Then
                ml = pc * (400)
            ElseIf milk.Contains("450") Then
                ml = pc * (450)
            ElseIf milk.Contains("1000") Then
                ml = pc * (1000)
            ElseIf milk.Contains("200") Then
                ml = pc * (200)
            ElseIf milk.Contains("250") Then
                ml = pc * (250)
            ElseIf milk.Contains("150") Then
                ml = pc * (150)
            ElseIf milk.Contains("80") Then
                ml = pc * (80)
            End If
            literCon = literCon + ml / 1000
        Next
        Dim alr, totalLTR As Double
        alr = 0
        totalLTR = 0
        ' Subtracts the litres already recorded in MilkStoreReturn. On an empty table the sum is
        ' NULL, which reads as empty text, so nothing is subtracted.
        st = "select sum(QtyLtr) from MilkStoreReturn"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds2 As New DataSet
        cnt = adp.Fill(ds2, "com")
        If ds2.Tables("com").Rows(0).Item(0).ToString <> "" Then
            alr = ds2.Tables("com").Rows(0).Item(0).ToString
        End If
        totalLTR = literCon - alr

        ' The result has three decimals: 12.5 litres returned less 4.25 stored gives 8.250, which
        ' is also copied into qtLtr as the quantity.
        retLtr.Text = Format(totalLTR, "0.000")

        qtLtr.Text = retLtr.Text
    End Sub

    Private Sub retLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles retLtr.TextChanged

    End Sub

    Private Sub cdat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdat.ValueChanged

    End Sub
End Class
