' Builds two production reports for batches whose BatchDate falls between the dates in dp1 and
' dp2, and sums the grid cells a user selects. Each report handler rebuilds the scratch table
' SaleRegTemp: it drops the table, creates one NUMBER column per product code used in the period,
' inserts base rows from ProcessMaster, then adds each Production quantity into its product
' column. A second phase adds a TotalQty column, binds the table to dg1 and writes row and column
' totals into the grid only. The handlers share the connection cn and the fields st, cmd, adp,
' ds1, dsDepo and r, and each handler closes cn when it finishes.
Imports Microsoft.Office.Interop

Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production_ExcSho
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-batch report: one SaleRegTemp row per ProcessMaster batch in the range, with one column
    ''' per product code holding that batch's quantity.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click

        Try

            ' Binding an empty DataSet first clears the grid, so a failed run does not leave the
            ' previous report on screen.
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The drop fails when the table does not exist yet, for example on the first run, so
            ' its error is swallowed and the build continues.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' Collects the product codes used by any batch in the range. Each code becomes a
            ' column name below, so the codes must be distinct and must not contain square
            ' brackets.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from Production where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb placeholders are positional, so the start date must be added before the end
            ' date. Both are passed as text and converted by cdate inside the query.
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            r = adp.Fill(ds1, "cha")


            Dim st1 As String

            Dim i As Integer
            st1 = ""
            ' Four fixed columns come first. The row-total loop below starts at index 4 because of
            ' this layout.
            st1 = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For i = 0 To r - 1
                Dim data As String = ds1.Tables("cha").Rows(i).Item(0).ToString

                ' The default of 0 lets the later updates add with col=col+? instead of having to
                ' test for an empty value.
                st1 += ", " & QuoteName(data) & " NUMBER default 0"
            Next i
            st1 += ")"
            cmd = New OleDbCommand(st1, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleRegTemp(Type, BatchQty, BatchDate, ID) "
            ' Fills only the four fixed columns. Every product column starts at 0.
            st += "select  Type, BatchQty, BatchDate, ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()


            Dim ID As String
            Dim ds As DataSet
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            Dim j, k As Integer
            j = adp.Fill(ds, "cha")

            Dim productCode As String
            Dim qty As String
            Dim qtyValue As Double

            For i = 0 To j - 1

                ID = ds.Tables("cha").Rows(i).Item(0).ToString
                ' The raw ID object is kept as the parameter so that its type matches the ID
                ' column in the WHERE clauses.
                Dim idValue As Object = ds.Tables("cha").Rows(i).Item(0)
                st = "select  ProductCode, Qty from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", idValue)
                dsDepo = New DataSet
                k = adp.Fill(dsDepo, "cha")
                For kk = 0 To k - 1
                    productCode = dsDepo.Tables("cha").Rows(kk).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(kk).Item(1).ToString
                    ' CDbl throws on a blank or non-numeric Qty. The outer Catch then shows its
                    ' message and leaves SaleRegTemp partly filled.
                    qtyValue = CDbl(qty)
                    ' Adds this Production quantity to the batch's product column, so several
                    ' Production rows with the same code and ID accumulate.
                    st = "Update SaleRegTemp set " & QuoteName(productCode) & "=" & QuoteName(productCode) & "+? where ID=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qtyValue)
                    cmd.Parameters.AddWithValue("?", idValue)
                    cmd.ExecuteNonQuery()
                Next
            Next

        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        ' This phase runs even when the build above failed. If SaleRegTemp was never created, the
        ' ALTER fails and this phase's message is shown instead.
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' TotalQty is added after all data is loaded so that it becomes the last column. The
            ' row totals are written into the last column.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(3).Width = 50

            'Total
            Dim QtyRow As DataGridViewRow
            Dim j As Integer
            Dim QtyTotal95 As Double
            Dim QtyTotal71 As Double
            Dim N As Integer


            ' The last grid row is skipped because it is the empty new-row line.
            For j = 0 To dg1.RowCount - 2

                QtyTotal71 = 0
                QtyTotal95 = 0
                ' After the loop, p equals ColumnCount-1, the TotalQty column, so the total lands
                ' there. Example with 7 columns (Type, BatchQty, BatchDate, ID, A, B, TotalQty): p
                ' sums 4 and 5 and then writes to 6.
                For p = 4 To dg1.ColumnCount - 2
                    Try
                        ' An empty or missing cell is skipped, either by this test or through the
                        ' swallowed exception. Val turns text that is not a number into 0.
                        If dg1.Rows(j).Cells(p).Value.ToString() <> "" Then
                            QtyTotal71 = QtyTotal71 + Val(dg1.Rows(j).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(j).Cells(p).Value = Format(QtyTotal71, "0.00000")
                dg1.Rows(j).Cells(p).Style.BackColor = Color.LightPink

            Next

            'Total Row
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The added blank row is the last data row, just above the new-row line, so Count-2
            ' points at it.
            N = dg1.Rows.Count - 2

            QtyRow = dg1.Rows(N)

            QtyTotal95 = 0
            QtyTotal71 = 0
            QtyRow.Cells(0).Value = "  TOTAL ="
            QtyRow.DefaultCellStyle.BackColor = Color.LightPink
            QtyRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Column totals run from the first product column through TotalQty. The blank totals
            ' row and the new-row line add nothing to them.
            For j = 4 To dg1.ColumnCount - 1
                QtyTotal71 = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString() <> "" Then
                            QtyTotal71 = QtyTotal71 + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                QtyRow.Cells(j).Value = Format(QtyTotal71, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Summary report: one SaleRegTemp row per Type, with BatchQty summed and the product
    ''' quantities of every batch of that Type added together.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click

        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from Production where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            r = adp.Fill(ds1, "cha")

            Dim st1 As String

            Dim i As Integer
            st1 = ""
            ' Only Type and BatchQty are fixed here, so the product columns start at index 2.
            st1 = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER"
            For i = 0 To r - 1
                Dim data As String = ds1.Tables("cha").Rows(i).Item(0).ToString

                st1 += ", " & QuoteName(data) & " NUMBER default 0"
            Next i
            st1 += ")"
            cmd = New OleDbCommand(st1, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "
            ' Group by Type gives exactly one row per Type. The later updates match on Type, so
            ' every batch's quantities land in that row.
            st += "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) group by Type"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()


            Dim ID As String
            Dim Type As String
            Dim ds As DataSet
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            Dim j, k As Integer
            j = adp.Fill(ds, "cha")

            Dim productCode As String
            Dim qty As String
            Dim qtyValue As Double

            For i = 0 To j - 1

                ID = ds.Tables("cha").Rows(i).Item(0).ToString
                ' Item(3) is read as the batch's Type, which depends on the column order of
                ' ProcessMaster in the select *.
                Type = ds.Tables("cha").Rows(i).Item(3).ToString
                Dim idValue As Object = ds.Tables("cha").Rows(i).Item(0)
                st = "select  ProductCode, Qty from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", idValue)
                dsDepo = New DataSet
                k = adp.Fill(dsDepo, "cha")
                For kk = 0 To k - 1
                    productCode = dsDepo.Tables("cha").Rows(kk).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(kk).Item(1).ToString
                    qtyValue = CDbl(qty)
                    ' Matches by Type, not by ID. Two batches of the same Type with product X both
                    ' add to the same X cell.
                    st = "Update SaleRegTemp set " & QuoteName(productCode) & "=" & QuoteName(productCode) & "+? where Type=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qtyValue)
                    cmd.Parameters.AddWithValue("?", Type)
                    cmd.ExecuteNonQuery()

                Next
            Next

        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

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

            'Total
            Dim QtyRow As DataGridViewRow
            Dim j As Integer
            Dim QtyTotal95 As Double
            Dim QtyTotal71 As Double
            Dim N As Integer


            For j = 0 To dg1.RowCount - 2

                QtyTotal71 = 0
                QtyTotal95 = 0
                ' Starts at 2 so that BatchQty is left out of the row total. After the loop, p is
                ' the TotalQty column index.
                For p = 2 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(j).Cells(p).Value.ToString() <> "" Then
                            QtyTotal71 = QtyTotal71 + Val(dg1.Rows(j).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(j).Cells(p).Value = Format(QtyTotal71, "0.00000")
                dg1.Rows(j).Cells(p).Style.BackColor = Color.LightPink

            Next

            'Total Row
            ds1.Tables("cha").Rows.Add()
            N = dg1.Rows.Count - 2

            QtyRow = dg1.Rows(N)

            QtyTotal95 = 0
            QtyTotal71 = 0
            QtyRow.Cells(0).Value = "  TOTAL ="
            QtyRow.DefaultCellStyle.BackColor = Color.LightPink
            QtyRow.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Starts at 2, so the totals row also includes the summed BatchQty column.
            For j = 2 To dg1.ColumnCount - 1
                QtyTotal71 = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString() <> "" Then
                            QtyTotal71 = QtyTotal71 + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                QtyRow.Cells(j).Value = Format(QtyTotal71, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a product code in square brackets so it can be used as a column name. A name that
    ''' already contains a bracket is rejected with ArgumentException, which the calling handler's
    ''' Catch reports.
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid column name: " & name)
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' Lists the selected cells and their sum in a Sum_Display window. When every cell is selected,
    ''' only the count is shown.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgSum.Click

        Dim noOfCellsSelected As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If noOfCellsSelected > 0 Then
            MessageBox.Show("No of cells selected=" & noOfCellsSelected)

            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & noOfCellsSelected, "Selected Cells")
            Else
                Try
                    Dim addText As System.Text.StringBuilder = New System.Text.StringBuilder
                    Dim ik As Integer
                    Dim total23 As Double = 0
                    For ik = 0 To noOfCellsSelected - 1
                        addText.Append("Item " & ik + 1 & " : " & CStr(dg1.SelectedCells(ik).Value.ToString))
                        ' CDbl throws on an empty or non-numeric cell, for example a Type cell.
                        ' This ends the listing with "Invalid Data.".
                        total23 = total23 + (0 + CDbl(dg1.SelectedCells(ik).Value.ToString))
                        addText.Append(Environment.NewLine)
                    Next
                    ' Rounds through a formatted string back into a Double: 1.234567 + 2 becomes
                    ' "3.23457" and then 3.23457.
                    total23 = Format(total23, "0.00000")
                    addText.Append("Total:(" & CStr(noOfCellsSelected) & ") = " & CStr(total23))

                    Dim O As New Sum_Display
                    O.t1.Text = addText.ToString
                    O.Text = "Selected Cells Values."
                    O.Show()
                    O.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub


End Class
End Namespace
