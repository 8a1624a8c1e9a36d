' Builds two production reports in the grid dg1 from batches whose BatchDate falls between dp1 and
' dp2, and sums the grid cells the user has selected. Each report rebuilds a scratch table,
' SaleRegTemp, with one NUMBER column per product code used in those batches. It then adds each
' batch's Production quantities into the matching row, either one row per batch or one row per
' Type. A second pass adds a TotalQty column, binds the table to dg1, fills the row totals and
' appends a TOTAL row of column sums. All of this shares the form's cn, cmd, adp, ds1, st and r,
' and each phase opens cn if needed and closes it in its Finally.
Imports System.Data.OleDb
Imports System.Text
Namespace Global.StoreApp2425
Partial Public Class Production
    Inherits System.Windows.Forms.Form

#Region "Reports"
    ''' <summary>
    ''' Per-batch report: one SaleRegTemp row per ProcessMaster batch in the date range, with that
    ''' batch's product quantities spread across the product-code columns.
    ''' </summary>
    Private Sub detail_Click(sender As System.Object, e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The drop sits in its own empty Catch so that a missing SaleRegTemp, as on the first
            ' run, does not stop the rebuild.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' The distinct product codes become the table's columns, so each product appears once.
            ' The codes are limited to commodities produced in batches within the range, and the
            ' columns follow the order given by "order by 1".
            st = "select distinct ProductCode from Commo where Commodity in" & _
            "(select Commodity from Production where ID in" & _
            "(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb binds "?" placeholders by position and ignores the names, so the from date
            ' must be added before the to date.
            adp.SelectCommand.Parameters.AddWithValue("@fromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@toDate", dp2.Text)
            r = adp.Fill(ds1, "cha")

            Dim createSql As String = ""
            createSql = "CREATE TABLE SaleRegTemp" & _
            "(Type text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            ' With no matching products, r is 0 and the table keeps only its four fixed columns.
            For i As Integer = 0 To r - 1
                Dim col As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' The product code, in brackets, is the column name. "default 0" makes the
                ' later "column + ?" updates start from zero instead of null.
                createSql = createSql + ", [" + col + "] NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            ' Seeds one row per batch, so the later updates, which match on ID, have a row to add
            ' into.
            st = "INSERT INTO SaleRegTemp(Type, BatchQty, BatchDate, ID) "
            st = st + "select  Type, BatchQty, BatchDate, ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@fromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@toDate", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@fromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@toDate", dp2.Text)

            Dim dsBatch = New DataSet()
            ' Item(0) of each row below is read as the batch ID, so it relies on ID being the
            ' first column of ProcessMaster.
            Dim n As Integer = adp.Fill(dsBatch, "cha")

            For i As Integer = 0 To n - 1
                Dim batchId As String = dsBatch.Tables("cha").Rows(i).Item(0).ToString
                st = "select  ProductCode, Qty from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=?"

                adp = New OleDbDataAdapter(st, cn)
                ' The ID is passed as a Double to match the NUMBER column. A non-numeric ID makes
                ' CDbl throw, which ends this whole phase in the Catch.
                adp.SelectCommand.Parameters.AddWithValue("@id", CDbl(batchId))
                dsDepo = New DataSet
                Dim m As Integer = adp.Fill(dsDepo, "cha")
                Dim productCode As String, qtyValue As Double
                For j As Integer = 0 To m - 1
                    productCode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    Dim qty As String = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    qtyValue = CDbl(qty)
                    ' Adds rather than sets, so several Production rows with the same product in
                    ' one batch accumulate. For example, quantities 2.5 and 1 for product A in
                    ' batch 7 leave 0 + 2.5 + 1 = 3.5 in column A of row 7.
                    st = "Update SaleRegTemp set [" & productCode & "]=[" & productCode & "]+? where ID=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@qty", qtyValue)
                    cmd.Parameters.AddWithValue("@id", CDbl(batchId))
                    cmd.ExecuteNonQuery()
                Next
            Next

        Catch ex As Exception
            ' Any failure in this phase shows this message with the exception text. The Finally
            ' still closes cn, and the display phase below runs anyway.
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Fails if the table was not created above, and that failure lands in the "Empty No
            ' error." handler.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            ' co shows the number of report rows, before the TOTAL row is added.
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            ' Column 3 is ID.
            dg1.Columns(3).Width = 50

            Dim s2 As Double, s As Double
            ' Stops at RowCount - 2 because the grid's last row is its empty new-row line.
            For j As Integer = 0 To dg1.RowCount - 2
                s2 = 0 : s = 0
                ' Product columns run from 4 to the column before TotalQty. When the loop ends, p
                ' is one past its limit, ColumnCount - 1, which is TotalQty. With no product
                ' columns the loop never runs and p stays at 4, which is again TotalQty.
                For p = 4 To dg1.ColumnCount - 2
                    Try
                        ' A null cell makes ToString throw, and the empty Catch skips it. Val
                        ' reads the leading number of the text.
                        If dg1.Rows(j).Cells(p).Value.ToString <> "" Then
                            s2 = s2 + Val(dg1.Rows(j).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                ' A row with product values 3.5 and 2 gets TotalQty 5.50000.
                dg1.Rows(j).Cells(p).Value = Format(s2, "0.00000")
                dg1.Rows(j).Cells(p).Style.BackColor = Color.LightPink
            Next

            ' An added row receives the label and the per-column sums, from column 4 through
            ' TotalQty.
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim rowIndex As Integer = dg1.Rows.Count - 2
            Dim BatchQty As Double = 0, TotalQty As Double = 0
            Dim theRow = dg1.Rows(rowIndex)
            theRow.Cells(0).Value = "  TOTAL ="
            theRow.DefaultCellStyle.BackColor = Color.LightPink
            theRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Totals every column from the first product column through TotalQty. BatchQty in
            ' column 1 is not totaled.
            For j As Integer = 4 To dg1.ColumnCount - 1
                TotalQty = 0
                ' The TOTAL row and the new-row line are included, but their cells in column j are
                ' still empty here and are skipped. Column j's total is written only after its sum
                ' is done.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            TotalQty = TotalQty + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                theRow.Cells(j).Value = Format(TotalQty, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Summary report: the same steps as detail_Click, but with one SaleRegTemp row per batch Type,
    ''' holding the summed BatchQty and the product quantities of all batches of that Type.
    ''' </summary>
    Private Sub Summa_Click(sender As System.Object, e As System.EventArgs) Handles Summa.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in" & _
            "(select Commodity from Production where ID in" & _
            "(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@fromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@toDate", dp2.Text)
            r = adp.Fill(ds1, "cha")

            Dim createSql As String = ""
            ' Only Type and BatchQty are fixed here, so the product columns start at index 2.
            createSql = "CREATE TABLE SaleRegTemp" & _
            "(Type text, BatchQty NUMBER"
            For i As Integer = 0 To r - 1
                Dim col As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                createSql = createSql + ", [" + col + "] NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            ' group by Type makes one row per Type, so each later update matches exactly one row
            ' per Type.
            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "
            st = st + "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) group by Type"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@fromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@toDate", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@fromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@toDate", dp2.Text)

            Dim dsBatch = New DataSet()
            Dim n As Integer = adp.Fill(dsBatch, "cha")

            For i As Integer = 0 To n - 1
                Dim batchId As String = dsBatch.Tables("cha").Rows(i).Item(0).ToString
                ' The fourth column of the ProcessMaster row is read as the batch's Type. It must
                ' equal the Type values grouped above for the update to find its row.
                Dim stype As String = dsBatch.Tables("cha").Rows(i).Item(3).ToString
                st = "select  ProductCode, Qty from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=?"

                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@id", CDbl(batchId))
                dsDepo = New DataSet
                Dim m As Integer = adp.Fill(dsDepo, "cha")
                Dim productCode As String, qtyValue As Double
                For j As Integer = 0 To m - 1
                    productCode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    Dim qty As String = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    qtyValue = CDbl(qty)
                    ' Quantities from every batch of a Type add into the same row. For example,
                    ' two batches of one Type with 2 and 3 of product A give 5 in column A.
                    st = "Update SaleRegTemp set [" & productCode & "]=[" & productCode & "]+? where Type=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@qty", qtyValue)
                    cmd.Parameters.AddWithValue("@type", stype)
                    cmd.ExecuteNonQuery()
                Next
            Next

        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80

            Dim s2 As Double, s As Double
            For j As Integer = 0 To dg1.RowCount - 2
                s2 = 0 : s = 0
                ' Starts at column 2, the first product column. As in detail_Click, p ends on
                ' TotalQty.
                For p = 2 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(j).Cells(p).Value.ToString <> "" Then
                            s2 = s2 + Val(dg1.Rows(j).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(j).Cells(p).Value = Format(s2, "0.00000")
                dg1.Rows(j).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            Dim rowIndex As Integer = dg1.Rows.Count - 2
            Dim BatchQty As Double = 0, TotalQty As Double = 0
            Dim theRow = dg1.Rows(rowIndex)
            theRow.Cells(0).Value = "  TOTAL ="
            theRow.DefaultCellStyle.BackColor = Color.LightPink
            theRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Starts at column 2, so BatchQty is again left out of the TOTAL row.
            For j As Integer = 2 To dg1.ColumnCount - 1
                TotalQty = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            TotalQty = TotalQty + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                theRow.Cells(j).Value = Format(TotalQty, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the selected cells' values and their total in a Sum_Display window.
    ''' </summary>
    Private Sub dgSum_Click(sender As System.Object, e As System.EventArgs) Handles dgSum.Click
        ' Counts only selected cells; SelectedCells is then indexed from 0 to this count minus 1.
        Dim selectedItemTotal As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If selectedItemTotal > 0 Then
            MessageBox.Show("No of cells selected=" & selectedItemTotal)
            ' When every cell is selected, only the count is shown and no sum is made.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectedItemTotal, "Selected Cells")
            Else
                Try
                    Dim sb As New StringBuilder()
                    Dim total As Double = 0
                    For i As Integer = 0 To selectedItemTotal - 1
                        ' & binds more loosely than +, so i + 1 is computed before the text is
                        ' joined.
                        sb.Append("Item " & i + 1 & " : " + dg1.SelectedCells(i).Value.ToString())
                        ' "0 + text" converts the cell text to a number. Text that is not numeric,
                        ' or a null cell, throws and shows "Invalid Data." instead of the list.
                        total += 0 + dg1.SelectedCells(i).Value.ToString()
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns text, which is converted back into the Double, so the total
                    ' shown is rounded to five decimals.
                    total = Format(total, "0.00000")
                    sb.Append("Total:(" & selectedItemTotal & ") = " & total)
                    Dim frmSelect As New Sum_Display()
                    ' t1 on the new Sum_Display form receives the whole list, one item per line,
                    ' followed by the total.
                    frmSelect.t1.Text = sb.ToString()
                    frmSelect.Text = "Selected Cells Values."
                    frmSelect.Show()
                    frmSelect.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

#End Region
End Class
End Namespace
