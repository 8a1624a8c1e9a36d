Imports System.Data
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production_ExcSho
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a per-type production register in a scratch table, in two phases. Phase one drops and
    ''' recreates SaleRegTemp with one quantity column and one pieces column per product code, adds
    ''' one row per batch Type, and adds each batch's production onto its type row. Phase two adds
    ''' two total columns, shows the table in dg1, fills each row's totals in the grid, and appends
    ''' a grand-total row.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Sales Register view
        Try  ''-------------------------
            ' Binding dg1 to an empty DataSet clears the grid while the table is rebuilt.
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The drop has its own empty Catch, so a missing table does not stop the build; the
            ' table is always recreated from scratch.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ''----------- Common
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity " & _
          "from Production where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))" & _
           " ) order by 1"

            ' The product codes found here become column names. They come from the same date range
            ' and the same Production-to-Commo match as the update loop below, so each code that
            ' loop meets has a column.
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            Dim g As Integer
            Dim h, col, pcsColumn As String
            h = ""
            ' Type and BatchQty are the first two columns, followed by a pair per code, e.g. codes
            ' A1 and B2 give Type, BatchQty, A1, A1_PCS, B2, B2_PCS. The default of 0 lets the
            ' updates below add onto each column from zero.
            h = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER"
            For g = 0 To r - 1
                col = ds1.Tables("cha").Rows(g).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(g).Item(0).ToString + "_PCS"
                h = h & ", [" & col & "] NUMBER default 0, [" & pcsColumn & "] NUMBER default 0 "
            Next
            h = h & ")"
            cmd = New OleDbCommand(h, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "

            ' This gives one row per distinct batch Type with its summed BatchQty. The updates
            ' below find their target row by this Type value.
            st = st & "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Type"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ''----------- Common

            Dim ds2 As DataSet
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            Dim batchId, productCode, batchType, q2 As String
            Dim j2 As Integer
            Dim k, n, p2 As Integer
            Dim pc2 As Long
            ' Item(0) is the batch ID and Item(3) its Type, read by position from select *.
            n = adp.Fill(ds2, "cha")
            For k = 0 To n - 1
                batchId = ds2.Tables("cha").Rows(k).Item(0).ToString
                batchType = ds2.Tables("cha").Rows(k).Item(3).ToString

                st = "select  ProductCode, Qty, Pcs  from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                j2 = adp.Fill(dsDepo, "cha")
                For p2 = 0 To j2 - 1
                    productCode = dsDepo.Tables("cha").Rows(p2).Item(0).ToString
                    q2 = dsDepo.Tables("cha").Rows(p2).Item(1).ToString
                    pc2 = dsDepo.Tables("cha").Rows(p2).Item(2).ToString
                    ' Each production line adds its Qty and Pcs onto the product's column pair in
                    ' the row for the batch's Type. Lines from several batches of one type
                    ' accumulate in that row.
                    st = "Update SaleRegTemp set [" & productCode & "]=[" & productCode & "]+" & q2 & ",[" & productCode & "_PCS]=[" & productCode & "_PCS]+" & pc2 & " where Type='" & batchType & "'"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            ' Any failure in phase one is reported here. Phase two still runs, and it reports its
            ' own error if the table was not built.
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            ' The connection is closed between the phases and reopened below.
            cn.Close()

        End Try

        Try  ''---------------
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            'Add TOTAL Qty column
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            'Add TOTAL Pcs column
            st = "alter table SaleRegTemp add column TotalPcs number"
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
            dg1.Columns(3).Width = 120

            Dim xx, yy As Double
            xx = 0
            yy = 0
            'to put TOTAL Qty in table
            Dim ii As Integer
            ' The grid's last row is left out of the row totals.
            For ii = 0 To dg1.RowCount - 2 ''  
                xx = 0 'Total Qty Sum
                yy = 0 'Total Pcs Sum
                ' Columns from index 2 to three before the end are the product pairs. A pair's
                ' quantity column always has an even index and its pieces column an odd index. For
                ' example, Type, BatchQty, A1, A1_PCS, TotalQty, TotalPcs has 6 columns, so the
                ' loop covers 2 and 3: column 2 goes to xx and column 3 to yy.
                For p = 2 To dg1.ColumnCount - 3
                    Try
                        ' A cell whose value is Nothing throws on ToString. The Catch skips that
                        ' cell.
                        If dg1.Rows(ii).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 0 Then
                                xx = xx + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                            Else
                                yy = yy + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' When the For loop ends, p is one past ColumnCount - 3, which is the TotalQty
                ' column, and p + 1 is TotalPcs. With 6 columns, p ends at 4. With no product
                ' columns the loop never runs and p stays 2, which is still TotalQty.
                dg1.Rows(ii).Cells(p).Value = Format(xx, "0.00")
                dg1.Rows(ii).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(ii).Cells(p + 1).Value = Format(yy, "0")
                dg1.Rows(ii).Cells(p + 1).Style.BackColor = Color.LightPink
            Next

            'DGWTotals
            Dim j, m As Integer
            Dim rw As DataGridViewRow
            Dim z, x As Double
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' Count - 2 selects the row just appended, the one just before the grid's last row.
            m = dg1.Rows.Count - 2
            rw = dg1.Rows(m)
            z = 0
            x = 0
            rw.Cells(0).Value = "  TOTAL ="
            'To change the back colour of the last row
            rw.DefaultCellStyle.BackColor = Color.LightPink
            rw.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Every column from BatchQty onward is summed down all rows, the two total columns
            ' included. All of them are shown with two decimals, pieces too. The totals row is
            ' still empty for the column being summed, so it adds nothing to itself.
            For j = 2 To dg1.ColumnCount - 1
                z = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            z = z + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next
                rw.Cells(j).Value = Format(z, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    Private Sub comm3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm3.Click

    End Sub
    ''' <summary>
    ''' The product's details are looked up through cnLeg. Columns 4, 8 and 10 of Commo go to hsn3,
    ''' uni3 and mrp3 by position. Pieces and quantity are reset, so they are entered again for the
    ''' new product.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        pcs3.Text = 0
        qt3.Text = 0
        ''
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm3.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            hsn3.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            uni3.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
            mrp3.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
        Else
            MsgBox("Invalid Item.")
        End If


    End Sub
    ''' <summary>
    ''' Adds one ProductionExcSho row for the current batch. The fifteen values are positional, so
    ''' their order must match the table's column order.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try ''----------
            Try
                ' A blank Pts becomes 0, so the CDbl conversion below does not throw.
                If Pts.Text = "" Then
                    Pts.Text = 0
                End If
                ' The quantity and MRP checks only catch the exact text "0". A value such as "0.0"
                ' passes.
                If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Or mrp3.Text = "0" Then
                    MsgBox("Empty Field Data - MRP/Qty/Commodity.")
                    Exit Sub
                End If
                ' The product must already exist in Commo on cnLeg before anything is written.
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cnLeg)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm3.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r = 0 Then
                    MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                    Exit Sub
                End If

                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If

                st = "insert into ProductionExcSho values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

                cmd = New OleDbCommand(st, cn)
                ' A non-numeric box makes CDbl throw before ExecuteNonQuery runs, so no row is
                ' inserted and the message below is shown.
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
                cmd.Parameters.AddWithValue("@Unit", uni3.Text)
                cmd.Parameters.AddWithValue("@Pcs", CDbl(pcs3.Text))
                cmd.Parameters.AddWithValue("@Qty", CDbl(qt3.Text))
                cmd.Parameters.AddWithValue("@Mrp", CDbl(mrp3.Text))
                cmd.Parameters.AddWithValue("@Rate", CDbl(rate3.Text))
                cmd.Parameters.AddWithValue("@ExDate", exDat.Text)
                cmd.Parameters.AddWithValue("@BatchNo", pBatNo.Text)
                cmd.Parameters.AddWithValue("@QtyKg", CDbl(qt.Text))
                cmd.Parameters.AddWithValue("@FatP", CDbl(fatP.Text))
                cmd.Parameters.AddWithValue("@SnfP", CDbl(snfP.Text))
                cmd.Parameters.AddWithValue("@FatQ", CDbl(fatQ.Text))
                cmd.Parameters.AddWithValue("@SnfQ", CDbl(snfQ.Text))
                cmd.Parameters.AddWithValue("@Pts", CDbl(Pts.Text))
                cmd.ExecuteNonQuery()

                ' The reload shows every product row of this batch in dg4, the new one included.
                st = "select * from ProductionExcSho where Id=?"
                Dim ds2 As New DataSet
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                r = adp.Fill(ds2, "cha")
                dg4.DataSource = ds2
                dg4.DataMember = "cha"
            Catch ex As Exception
                MsgBox(" Duplicate Data. " + ex.ToString)
            End Try

        Finally
            ' The outer Finally closes the connection on every path, including the Exit Sub
            ' returns above.
            cn.Close()
        End Try ''------------
    End Sub

    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        ''
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
            Exit Sub
        End If
        Try ''-------------------
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If

            ' Only rows that match both the selected product and the batch ID are removed.
            st = "delete from  ProductionExcSho where Commodity=? and Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "select * from ProductionExcSho where Id=?"
            Dim ds1 As New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            r = adp.Fill(ds1, "cha")
            dg4.DataSource = ds1
            dg4.DataMember = "cha"

        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()

        End Try ''---------------------------
    End Sub

    Private Sub dg3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg3.CellContentClick

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ''
        Dim ssop As New SetOpeningProduct
        ' Each click opens a separate instance of the form.
        ssop.Show()
    End Sub
    Private Sub Bshi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bshi.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Also runs when qt3 is clicked. The quantity comes from a pack size found in the product
    ''' name, with the first match winning in the order 1000, 500, 200, 150, 450. For example, a
    ''' name containing "500" with 10 pieces gives 5. A name with none of these sizes gives 0.
    ''' </summary>
    Private Sub pcs3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcs3.Leave, qt3.Click
        Try

            If comm3.Text.Contains("1000") Then
                qt3.Text = pcs3.Text * 1
            ElseIf comm3.Text.Contains("500") Then
                qt3.Text = pcs3.Text * 0.5
            ElseIf comm3.Text.Contains("200") Then
                qt3.Text = pcs3.Text * 0.2
            ElseIf comm3.Text.Contains("150") Then
                qt3.Text = pcs3.Text * 0.15
            ElseIf comm3.Text.Contains("450") Then
                qt3.Text = pcs3.Text * 0.45
            Else
                qt3.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub pcs3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcs3.TextChanged

    End Sub
    Private Sub qt3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles qt3.Leave, qt.Click
        Try
            ' For example, 5 in qt3 gives 5.16. A non-numeric qt3 leaves qt unchanged.
            qt.Text = 1.032 * qt3.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub qt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt3.TextChanged

    End Sub

    Private Sub woQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles woQty.TextChanged, wstLtr.Click
        Try
            ' Waste is batch litres minus woQty, e.g. 100 - 92.5 gives 7.500. This runs when
            ' dispItemProduct sets woQty while a batch loads. cNo_SelectedIndexChanged then
            ' overwrites wstLtr with the saved ProductionByMilk value, or 0 if there is none.
            wstLtr.Text = Format(BqtLtr.Text - woQty.Text, "0.000")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Saves the batch's waste and stack as one ProductionByMilk row per batch ID. The row is
    ''' inserted the first time and updated afterwards.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try ''-------------------------------------------------
            Try
                ' Zero waste is caught both as "0" and in the three-decimal form the subtraction
                ' produces.
                If cNo.Text = "" Or stack.Text.Trim = "" Or wstLtr.Text.Trim = "0" Or wstLtr.Text.Trim = Format(0, "0.000") Then
                    MsgBox("Empty Field Data - Stack/Qty.")
                    Exit Sub
                End If
                ' Only batches of type DTM or TM are accepted.
                If Bty.Text <> "DTM" And Bty.Text <> "TM" Then
                    MsgBox("Not DTM/TM.")
                    Exit Sub
                End If

                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                Dim qBF, f, s As Double
                ' For example, 10 litres gives qBF 10.32. At 4.5 percent fat this gives 0.4644,
                ' stored as 0.46 after Format rounds it and the result converts back to Double.
                qBF = wstLtr.Text * 1.032
                f = Format(qBF * BfatP.Text / 100, "0.00")
                s = Format(qBF * BsnfP.Text / 100, "0.00")

                st = "select * from ProductionByMilk where Id=?"
                ' The existence check reads through cnLeg, while the insert and update below write
                ' through cn.
                adp = New OleDbDataAdapter(st, cnLeg)
                adp.SelectCommand.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r = 0 Then
                    ' The values go in the order Id, date, QtyLtr, Qty, KgFat, KgSnf, RMST.
                    ' cNo_SelectedIndexChanged reads positions 2 and 6 back, which are QtyLtr and
                    ' RMST.
                    st = "insert into ProductionByMilk values (?,?,?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                    cmd.Parameters.AddWithValue("@BDate", cdat.Text)
                    cmd.Parameters.AddWithValue("@QtyLtr", CDbl(wstLtr.Text))
                    cmd.Parameters.AddWithValue("@Qty", qBF)
                    cmd.Parameters.AddWithValue("@KgFat", f)
                    cmd.Parameters.AddWithValue("@KgSnf", s)
                    cmd.Parameters.AddWithValue("@RMST", stack.Text)
                    cmd.ExecuteNonQuery()
                Else
                    ' OleDb binds parameters by position, so Id is added last to match the final
                    ' placeholder.
                    st = "update  ProductionByMilk set QtyLtr=?,Qty=?,KgFat=?,KgSnf=?,RMST=? where Id=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@QtyLtr", CDbl(wstLtr.Text))
                    cmd.Parameters.AddWithValue("@Qty", qBF)
                    cmd.Parameters.AddWithValue("@KgFat", f)
                    cmd.Parameters.AddWithValue("@KgSnf", s)
                    cmd.Parameters.AddWithValue("@RMST", stack.Text)
                    cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                    cmd.ExecuteNonQuery()
                End If


                MsgBox("Save Done.")

            Catch ex As Exception
                MsgBox(" Duplicate Data. " + ex.ToString)
            End Try

        Finally
            cn.Close()
        End Try ''------------------


    End Sub

    Private Sub wstLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wstLtr.TextChanged

    End Sub

    Private Sub fatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fatP.Leave
        Try

            ' Fat in kg is qt times the percent over 100. If either box is not numeric, fatQ keeps
            ' its old value.
            fatQ.Text = Format(qt.Text * fatP.Text / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.TextChanged

    End Sub

    Private Sub snfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles snfP.Leave
        Try
            ' SNF in kg is worked out the same way from qt and snfP.
            snfQ.Text = Format(qt.Text * snfP.Text / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub snfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfP.TextChanged

    End Sub

    ''' <summary>
    ''' Reloads the full commodity list, with no type filter, replacing any list Bty filtered.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        st = "select Commodity from commo order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub Bty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bty.SelectedIndexChanged
        ' The list is narrowed to commodities whose name contains the batch type as a substring.
        ' So "TM" also matches names containing "DTM".
        st = "select Commodity from commo where Commodity like ? order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", "%" & Bty.Text & "%")
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
End Class
End Namespace
