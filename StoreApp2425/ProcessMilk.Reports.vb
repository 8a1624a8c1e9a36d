' Report and edit handlers for the milk-processing form: double-clicking a grid row copies that
' item's fields into the edit boxes, fat and SNF kilograms are worked out from quantity when focus
' leaves their boxes, and the arrow buttons step through the batch numbers in cNo. Two report
' buttons rebuild a scratch table, SaleRegTemp, with one numeric column per commodity found in the
' date range. They fill it from ProcessMaster and ProcessItem, bind it to dg1 and append row and
' column totals. Button2 records water for the current batch, first by insert and then by update
' if the insert fails. The report and water handlers share the form's cn, cmd, adp and st, open cn
' when it is closed and close it in Finally.
Namespace Global.StoreApp2425
Partial Public Class ProcessMilk
    Inherits System.Windows.Forms.Form

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Row index -1 is the header row, and the last grid row is the empty new-row line, so
            ' neither holds an item to edit.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            pur_gb1.Visible = True

            ' Cells 1 to 12 are read by position, so the grid must be showing the item layout with
            ' its columns in this order. Any error while reading a cell goes to the Catch below.
            comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            uni.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            stack.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            qtLtr.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            qt.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            fatP.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            snfP.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            fatQ.Text = dg1.Rows(e.RowIndex).Cells(8).Value
            snfQ.Text = dg1.Rows(e.RowIndex).Cells(9).Value
            irem.Text = dg1.Rows(e.RowIndex).Cells(10).Value
            costRate.Text = dg1.Rows(e.RowIndex).Cells(11).Value
            costAmt.Text = dg1.Rows(e.RowIndex).Cells(12).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally

        End Try
    End Sub

    Private Sub BfatP_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles BfatP.Leave
        Try
            ' Fat kilograms are quantity times fat percent divided by 100, so 200 and 4.5 give
            ' 9.00. A non-numeric box makes CDbl throw, and the empty Catch leaves BfatK
            ' unchanged.
            BfatK.Text = Format(CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BfatP.TextChanged

    End Sub

    Private Sub BsnfP_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles BsnfP.Leave
        Try
            ' This uses the same rule for SNF, so 200 and 8.5 give 17.00. Bad input leaves BsnfK
            ' as it was.
            BsnfK.Text = Format(CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BsnfP.TextChanged

    End Sub

    Private Sub itemBase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles itemBase.Click
        ' The query filters on the type, so an empty type would match nothing.
        If Bty.Text = "" Then
            MsgBox("Type not Selected.")
            Exit Sub
        End If
        ' Each master row is joined to its items on Id within the dp1 to dp2 batch-date range.
        ' Single quotes in the type are doubled so they stay inside the SQL literal.
        st = "select m.*,Commodity,RMST,QtyLtr,Qty,PFat,PSnf,KgFat,KgSnf,ItemRem from ProcessMaster m, ProcessItem i  where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and  Type='" & Bty.Text.Replace("'", "''") & "' and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    Private Sub Period_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Period.Click
        ' This is the same join as itemBase, but without the type filter.
        st = "select m.*,Commodity,RMST,QtyLtr,Qty,PFat,PSnf,KgFat,KgSnf,ItemRem from ProcessMaster m, ProcessItem i  where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    Private Sub downMemo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles downMemo.Click
        Dim i As Integer
        ' Select Case True runs the first case whose condition is true. The empty first case means
        ' an empty box or an empty list does nothing.
        Select Case True
            Case cNo.Text = "", cNo.Items.Count = 0
            Case Else
                i = cNo.Items.IndexOf(cNo.Text)
                ' IndexOf gives -1 when the text is not in the list and 0 for the first item, so
                ' both cases stop here instead of stepping below the start.
                If i < 1 Then
                    Exit Sub
                End If
                i -= 1
                cNo.Text = cNo.Items(i)
        End Select
    End Sub

    Private Sub upMemo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles upMemo.Click
        Dim i As Integer = 0
        Select Case True
            Case cNo.Items.Count = 0
            Case Else
                ' An empty box starts at the first item. Text that is not in the list gives
                ' IndexOf -1, and the increment turns that into 0, which is also the first item.
                ' The last item stays where it is.
                If cNo.Text = "" Then
                    i = 0
                Else
                    i = cNo.Items.IndexOf(cNo.Text)
                    If i = cNo.Items.Count - 1 Then
                        Exit Sub
                    End If
                    i += 1
                End If
                cNo.Text = cNo.Items(i)
        End Select
    End Sub

#Region "Commodity Toal for each date"
    ''' <summary>
    ''' This is the per-batch commodity report. It builds one SaleRegTemp row for each ProcessMaster
    ''' batch in the date range and one column per commodity, with each cell holding that batch's
    ''' summed item quantity.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim ds As DataSet
        Dim r1 As Integer
        Dim i As Integer

        Dim CH As String

        Dim batchId As String
        Dim q As Integer

        Dim dk As String
        Dim u As Double
        Dim j As Integer
        Dim cName As String
        Dim cQty As String

        Dim colP As Double

        Dim rw As Integer
        Dim sum As Double
        Dim ColIndex As Integer

        Dim ee As Exception
        Dim rowT As DataGridViewRow
        Dim sum1 As Double
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' Dropping the table first lets it be recreated with this run's commodity columns.
                ' The error raised when no table exists is ignored.
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select distinct Commodity from ProcessItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))  order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            CH = ""
            ' Each commodity becomes a NUMBER column that defaults to 0. Batches without that
            ' commodity then show 0, and the later +? updates add to 0 rather than to null.
            CH = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For i = 0 To r - 1
                dk = ds1.Tables("cha").Rows(i)(0).ToString()
                CH = CH & ", " & FieldName(dk) & " NUMBER default 0"
            Next
            CH = CH & ")"
            cmd = New OleDb.OleDbCommand(CH, cn)
            cmd.ExecuteNonQuery()

            'Insert master data
            st = "INSERT INTO SaleRegTemp(Type, BatchQty, BatchDate, ID) "
            st = st & "select  Type, BatchQty, BatchDate, ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r1 = adp.Fill(ds, "cha")

            For i = 0 To r1 - 1
                ' Column 0 of ProcessMaster is taken as the batch ID, so this depends on the
                ' table's column order.
                batchId = ds.Tables("cha").Rows(i)(0).ToString()
                st = "select  Commodity,Qty as Quantity from ProcessItem where ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                q = adp.Fill(dsDepo, "cha")
                For j = 0 To q - 1
                    cName = dsDepo.Tables("cha").Rows(j)(0).ToString()
                    cQty = dsDepo.Tables("cha").Rows(j)(1).ToString()

                    u = CDbl(cQty)
                    ' The name goes through FieldName exactly as in CREATE TABLE, so the update
                    ' reaches the same column. The quantity is added, not assigned, so two items
                    ' of the same commodity in one batch accumulate.
                    st = "Update SaleRegTemp set " & FieldName(cName) & "=" & FieldName(cName) & "+? where ID=" & batchId
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", u)
                    cmd.ExecuteNonQuery()
                Next
            Next

        Catch ee
            ' Any failure above ends this block, but the totals block below still runs in its own
            ' Try.
            MsgBox("Commodity already present." & ee.ToString)
        Finally
            cn.Close()
        End Try

        'TOTAL COLUMN
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added last, so it is the final column, and the total loops below rely on
            ' that.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            ' co shows the number of batch rows loaded.
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(3).Width = 50

            'Total Row Wise
            colP = 0
            u = 0
            ' RowCount - 2 skips the grid's trailing new-row line. Each pass sums the commodity
            ' columns, from 4 (after Type, BatchQty, BatchDate and ID) up to the column before
            ' TotalQty.
            For rw = 0 To dg1.RowCount - 2
                colP = 0
                u = 0
                For p = 4 To dg1.ColumnCount - 2
                    ' A cell whose Value is Nothing throws on ToString, and the empty Catch simply
                    ' skips it.
                    Try
                        If dg1.Rows(rw).Cells(p).Value.ToString() <> "" Then
                            colP += Val(dg1.Rows(rw).Cells(p).Value.ToString())

                        End If

                    Catch ex As Exception

                    End Try
                Next
                ' When the For loop finishes, p is one past its end value, ColumnCount - 1, which
                ' is the TotalQty column. With three commodities in columns 4 to 6, p ends at 7.
                dg1.Rows(rw).Cells(p).Value = Format(colP, "0.00000")
                dg1.Rows(rw).Cells(p).Style.BackColor = Color.LightPink
            Next
            'Total Column Wise
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' Count - 2 is the row just added, because the new-row line is always last.
            rowT = dg1.Rows(dg1.Rows.Count - 2)
            sum = 0
            sum1 = 0
            rowT.Cells(0).Value = "  TOTAL ="
            rowT.DefaultCellStyle.BackColor = Color.LightPink
            rowT.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column sums start at 4, so Type, BatchQty, BatchDate and ID are not totalled, but
            ' TotalQty is. The totals row has no values in these columns yet, so it adds nothing.
            For ColIndex = 4 To dg1.ColumnCount - 1
                sum = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(ColIndex).Value.ToString() <> "" Then
                            sum += Val(dg1.Rows(p).Cells(ColIndex).Value.ToString())
                        End If

                    Catch ex As Exception

                    End Try
                Next
                rowT.Cells(ColIndex).Value = Format(sum, "0.00")
            Next

        Catch ee
            MsgBox("Empty No error." & ee.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' This records water for the batch in cNo as a ProcessItem row and costs it from the WATER
    ''' rate.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim ds As DataSet
        Dim r As Integer
        Try
            ' The batch number is needed as the item Id, and a water quantity of exactly "0" is
            ' refused.
            If cNo.Text = "" Or waterQ.Text.Trim() = "0" Then
                MsgBox("Water Already Added.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            'Cost

            st = "select Rate,OpeningQty as Amount from CommoNot where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", "WATER")
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            Select Case r
                Case 0
                Case Else
                    costRate.Text = Format(Val(ds.Tables("cha").Rows(0).Item(0).ToString()), "0.00")
                    ' The amount is rate times water quantity, so 0.50 and 120 give 60.00.
                    costAmt.Text = Format((CDbl(costRate.Text) * CDbl(waterQ.Text)), "0.00")
            End Select

            Try
                ' This positional insert depends on the exact column order of ProcessItem: Id,
                ' Commodity, unit, stack, quantity, five zero figures, remark, cost rate, cost
                ' amount and site.
                st = "insert into ProcessItem values (?,'WATER','LT','NA',?,0,0,0,0,0,'',?,?,'FACTORY')"

                cmd = New OleDb.OleDbCommand(st, cn)
                ' OleDb binds ? parameters by position, so these four must follow the order of the
                ' placeholders.
                cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
                cmd.Parameters.AddWithValue("?", CDbl(waterQ.Text))
                cmd.Parameters.AddWithValue("?", CDbl(costRate.Text))
                cmd.Parameters.AddWithValue("?", CDbl(costAmt.Text))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' Any failed insert is treated as the water row already being there, and its
                ' quantity and costs are overwritten. The Id parameter goes last to match its
                ' placeholder.
                st = "update ProcessItem set Qty=?,ItemCostRate=?,ItemCostAmt=? where Commodity='WATER' and Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", CDbl(waterQ.Text))
                cmd.Parameters.AddWithValue("?", CDbl(costRate.Text))
                cmd.Parameters.AddWithValue("?", CDbl(costAmt.Text))
                cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()
            End Try

            ' This reloads the batch's items so the new or updated water line appears.
            st = "select * from ProcessItem where Id=" & CDbl(cNo.Text)
            Call dispItem(st)
            comm.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

#Region "Commodity Toal for Product Type"
    ''' <summary>
    ''' This is the per-type commodity report. It gives one SaleRegTemp row for each product Type,
    ''' with commodity quantities summed over every batch of that type in the date range.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Dim ds As DataSet
        Dim r1 As Integer
        Dim i As Integer

        Dim CH As String

        Dim batchId As String
        Dim q As Integer

        Dim dk As String
        Dim u As Double
        Dim j As Integer
        Dim cName As String
        Dim cQty As String

        Dim colP As Double

        Dim rw As Integer
        Dim sum As Double
        Dim ColIndex As Integer

        Dim ee As Exception
        Dim rowT As DataGridViewRow
        Dim sum1 As Double
        Dim batchType As String
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select distinct Commodity from ProcessItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))  order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            CH = ""
            ' There are no date or ID columns here, so the commodity columns start at index 2.
            CH = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER"

            For i = 0 To r - 1
                dk = ds1.Tables("cha").Rows(i)(0).ToString()
                CH = CH & ", " & FieldName(dk) & " NUMBER default 0"
            Next
            CH = CH & ")"
            cmd = New OleDb.OleDbCommand(CH, cn)
            cmd.ExecuteNonQuery()

            'Insert master data
            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "
            ' This makes one row per Type with BatchQty summed over the range. For example, two
            ' batches of type A with 100 and 150 give one row for A with 250.
            st = st & "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Type"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r1 = adp.Fill(ds, "cha")

            For i = 0 To r1 - 1
                batchId = ds.Tables("cha").Rows(i)(0).ToString()
                ' Column 3 of ProcessMaster is read as the batch type, which is another dependency
                ' on column order.
                batchType = ds.Tables("cha").Rows(i)(3).ToString()
                st = "select  Commodity,Qty  from ProcessItem where ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                q = adp.Fill(dsDepo, "cha")
                For j = 0 To q - 1
                    cName = dsDepo.Tables("cha").Rows(j)(0).ToString()
                    cQty = dsDepo.Tables("cha").Rows(j)(1).ToString()
                    u = CDbl(cQty)
                    ' Each batch's items are added into its type's row, so quantities from every
                    ' batch of one type accumulate there.
                    st = "Update SaleRegTemp set " & FieldName(cName) & "=" & FieldName(cName) & "+? where Type=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", u)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.ExecuteNonQuery()
                Next
            Next

        Catch ee
            MsgBox("Commodity already present." & ee.ToString)
        Finally
            cn.Close()
        End Try

        'TOTAL COLUMN
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by Type"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80

            'Total Row Wise
            colP = 0
            u = 0
            ' This sums columns 2 up to the one before TotalQty, and p then ends on TotalQty. For
            ' example, two commodities in columns 2 and 3 leave p at 4.
            For rw = 0 To dg1.RowCount - 2
                colP = 0
                u = 0
                For p = 2 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(rw).Cells(p).Value.ToString() <> "" Then
                            colP += Val(dg1.Rows(rw).Cells(p).Value.ToString())

                        End If

                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(rw).Cells(p).Value = Format(colP, "0.00000")
                dg1.Rows(rw).Cells(p).Style.BackColor = Color.LightPink
            Next
            'Total Column Wise
            ds1.Tables("cha").Rows.Add()
            rowT = dg1.Rows(dg1.Rows.Count - 2)
            sum = 0
            sum1 = 0
            rowT.Cells(0).Value = "  TOTAL ="
            rowT.DefaultCellStyle.BackColor = Color.LightPink
            rowT.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Starting at column 1 means BatchQty is totalled as well as the commodities.
            For ColIndex = 1 To dg1.ColumnCount - 1
                sum = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(ColIndex).Value.ToString() <> "" Then
                            sum += Val(dg1.Rows(p).Cells(ColIndex).Value.ToString())
                        End If

                    Catch ex As Exception

                    End Try
                Next
                rowT.Cells(ColIndex).Value = Format(sum, "0.00")
            Next

        Catch ee
            MsgBox("Empty No error." & ee.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' This strips square brackets from the name and wraps the rest in them, so a commodity name
    ''' with spaces can serve as a column name. "COW MILK" gives [COW MILK], and "A]B" gives [AB].
    ''' Both reports create and update their columns through this function, so the names match.
    ''' </summary>
    Private Shared Function FieldName(ByVal name As String) As String
        Return "[" & name.Replace("[", "").Replace("]", "") & "]"
    End Function

End Class
End Namespace
