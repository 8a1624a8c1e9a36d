' Builds a production register and records production entries through a Windows form, using the
' OleDb connections `cn` and `cnLeg` and the shared fields `st`, `cmd`, `adp`, `ds1` and `r`. The
' register handler rebuilds a scratch table `SaleRegTemp` with one quantity and one pieces column
' per product code. It fills that table from the batches in the chosen date range, then adds
' per-row and grand totals in the grid. The other handlers look up commodities, derive quantities
' from pieces and percentages, and insert, delete or upsert production rows. `cn` is opened on
' demand and closed in each `Finally`.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try

            ds1 = New DataSet : dg1.DataSource = ds1

            ' The register is rebuilt from scratch on every click, so the grid is unbound first
            ' and the connection is opened once for the whole first phase.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Dropping the old scratch table fails when it does not exist yet, which is harmless,
            ' so that error is swallowed.
            Try

                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()


            Catch ex As Exception

            End Try

            ' Every product code made in a batch dated between the two pickers becomes a pair of
            ' columns below; the order by keeps the column order stable.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from Production where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            r = adp.Fill(ds1, "cha")
            Dim c As String, d As String
            Dim tb As String
            tb = ""
            ' Columns 0 and 1 are Type and BatchQty, and from column 2 each product code adds a
            ' quantity column then a `_PCS` column, so quantity columns sit at even indexes and
            ' pieces columns at odd ones.
            tb = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER"
            For i As Integer = 0 To r - 1
                c = ds1.Tables("cha").Rows(i).Item(0).ToString
                d = ds1.Tables("cha").Rows(i).Item(0).ToString + "_PCS"

                ' Default 0 lets the later updates add with `[x]=[x]+qty` instead of adding to a
                ' null.
                tb = tb & ", [" & c & "] NUMBER default 0, [" & d & "] NUMBER default 0 "

            Next

            tb = tb & ")"

            cmd = New OleDbCommand(tb, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "
            ' One row is created per batch Type with its summed BatchQty, and these rows are what
            ' the per-batch updates below add into.
            st = st & "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) group by Type"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()


            ' Item(0) of each row is read as the batch ID; every production line of that batch is
            ' then added into its type's row.
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)

            Dim dss As New DataSet
            Dim v As Integer = adp.Fill(dss, "cha")
            Dim batchId As String, batchType As String
            For i As Integer = 0 To v - 1
                batchId = dss.Tables("cha").Rows(i).Item(0).ToString
                batchType = dss.Tables("cha").Rows(i).Item(3).ToString

                ' The join maps each production line's Commodity to its ProductCode, which names
                ' the column pair to add into.
                st = "select  ProductCode, Qty, Pcs  from Production mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rs As Integer = adp.Fill(dsDepo, "cha")
                Dim productCode As String, qty As String, Pcs As Int64
                For j As Integer = 0 To rs - 1

                    productCode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    Pcs = dsDepo.Tables("cha").Rows(j).Item(2).ToString

                    ' Item(3) of the ProcessMaster row is matched against Type, the column filled
                    ' by the grouped insert above. Product codes are placed in the text as column
                    ' names, in brackets, so codes with digits, spaces or hyphens also work.
                    st = "Update SaleRegTemp set [" & productCode & "]=[" & productCode & "]+" & qty & ",[" & productCode & "_PCS]=[" & productCode & "_PCS]+" & Pcs & " where Type=?"

                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Type", batchType)
                    cmd.ExecuteNonQuery()

                Next

            Next

            ' Jumping out of the Try still runs the Finally, which closes `cn`, so the second
            ' phase reopens it. A caught error also falls through to AA after its message.
            GoTo AA
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

AA:     Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' TotalQty and TotalPcs are appended after every product column, so they are always
            ' the last two grid columns, which the total loops depend on.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' `r` is the number of type rows, shown as a count.
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(3).Width = 120

            Dim stu, stt, d As Double
            stu = 0 : stt = 0

            ' RowCount - 2 stops before the grid's new-row line.
            For j As Integer = 0 To dg1.RowCount - 2
                stu = 0 : stt = 0
                ' The loop covers only product columns. With codes A and B, the columns are Type,
                ' BatchQty, A, A_PCS, B, B_PCS, TotalQty and TotalPcs (8). So p runs 2 to 5, with
                ' 2 and 4 going to `stu` and 3 and 5 to `stt`.
                For p = 2 To dg1.ColumnCount - 3

                    Try
                        ' Empty or null cells throw or are skipped, and the inner Catch lets the
                        ' sum continue.
                        If dg1.Rows(j).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 0 Then
                                stu = stu + Val(dg1.Rows(j).Cells(p).Value.ToString())
                            Else
                                stt = stt + Val(dg1.Rows(j).Cells(p).Value.ToString())
                            End If
                        End If

                    Catch ex As Exception

                    End Try

                Next
                ' After the loop p is one past its end, ColumnCount - 2, which is TotalQty, and p
                ' + 1 is TotalPcs. In the example above these are 6 and 7.
                dg1.Rows(j).Cells(p).Value = Format(CDbl(stu), "0.00")
                dg1.Rows(j).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(j).Cells(p + 1).Value = Format(CDbl(stt), "0")
                dg1.Rows(j).Cells(p + 1).Style.BackColor = Color.LightPink

            Next

            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The row just added to the table is the last data row, one above the new-row line.
            Dim dw As Integer = dg1.Rows.Count - 2
            Dim nr As DataGridViewRow = dg1.Rows(dw)
            Dim s As Double = 0, c As Double = 0
            nr.Cells(0).Value = "  TOTAL ="
            nr.DefaultCellStyle.BackColor = Color.LightPink
            nr.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' Each column from 2 on is summed over every grid row, so the per-row totals are
            ' summed as well. The totals row itself and the new-row line give empty or null cells
            ' that are skipped or caught.
            For k As Integer = 2 To dg1.ColumnCount - 1
                Dim sum As Double = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(k).Value.ToString <> "" Then
                            sum = sum + Val(dg1.Rows(p).Cells(k).Value.ToString)

                        End If
                    Catch ex As Exception

                    End Try

                Next
                nr.Cells(k).Value = Format(CDbl(sum), "0.00")
            Next

            Exit Sub

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub


    Private Sub comm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.Click

    End Sub

    ''' <summary>
    ''' Quantities are reset because they belong to the previously chosen commodity. HSN, unit and
    ''' MRP are read by position (columns 4, 8 and 10) from the Commo row through `cnLeg`.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        pcs3.Text = 0 : qt3.Text = 0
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

    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click

        ' Year, month and day are padded to 4, 2 and 2 digits and joined, so the integer compares
        ' in date order. The later cutoff ends the process and the earlier one only warns.
        Dim p As String = Format(CDate(cdat.Text).Year, "0000")
        Dim q As String = Format(CDate(cdat.Text).Month, "00")
        Dim sal As Int64 = CLng(p + q + Format(CDate(cdat.Text).Day, "00"))

        If sal >= 20260401 Then
            Dim h As New Developer
            h.mes.Text = "Software Has Been Expired. Renew Immediately."
            h.ShowDialog()

            Environment.Exit(0)
        ElseIf sal >= 20260301 Then
            Dim h As New Developer
            h.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            h.ShowDialog()

        End If

        Try

            ' An empty Pts becomes 0 so the CDbl below does not fail on it.
            If Pts.Text = "" Then Pts.Text = 0

            ' A quantity or MRP left at "0" counts as missing.
            If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Or mrp3.Text = "0" Then
                MsgBox("Empty Field Data - MRP/Qty/Commodity.")
                Exit Sub
            End If

            ' The commodity must exist in Commo before a Production line may reference it.
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cnLeg)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The insert names no columns, so the 15 parameters must follow the Production table's
            ' column order exactly.
            st = "insert into Production values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
            cmd.Parameters.AddWithValue("@Unit", uni3.Text)
            cmd.Parameters.AddWithValue("@Pcs", CDbl(pcs3.Text))
            cmd.Parameters.AddWithValue("@Qty", CDbl(qt3.Text))
            cmd.Parameters.AddWithValue("@Mrp", CDbl(mrp3.Text))
            cmd.Parameters.AddWithValue("@Rate", CDbl(rate3.Text))
            cmd.Parameters.AddWithValue("@ExpDate", exDat.Text)
            cmd.Parameters.AddWithValue("@BatchNo", pBatNo.Text)
            cmd.Parameters.AddWithValue("@QtyKg", CDbl(qt.Text))
            cmd.Parameters.AddWithValue("@FatP", CDbl(fatP.Text))
            cmd.Parameters.AddWithValue("@SnfP", CDbl(snfP.Text))
            cmd.Parameters.AddWithValue("@FatQ", CDbl(fatQ.Text))
            cmd.Parameters.AddWithValue("@SnfQ", CDbl(snfQ.Text))
            cmd.Parameters.AddWithValue("@Pts", CDbl(Pts.Text))
            cmd.ExecuteNonQuery()

            ' Formatting the Id with the invariant culture keeps a '.' decimal separator in the
            ' SQL text, whatever the user's locale. The grid is then refreshed with every line of
            ' this Id.
            st = "select * from Production where Id=" & CDbl(cNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' Any failure, including conversion of an empty numeric box, is reported with the
            ' duplicate-data message.
            dispItemProduct(st)

            comm3.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub

    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        ' Any answer but Yes (No, Cancel or closing the box) aborts, and No is the default button.
        Dim confResult = MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If confResult <> Windows.Forms.DialogResult.Yes Then
            Exit Sub

        End If


        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Exiting here still passes through the Finally, so the connection opened above is
            ' closed.
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If

            ' Matching on both Commodity and Id removes only this commodity's line of the batch,
            ' and the refresh shows the lines that remain.
            st = "delete from  Production where Commodity=? and Id=?"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "select * from Production where Id=" & CDbl(cNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

            dispItemProduct(st)

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg3.CellContentClick

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ht As New SetOpeningProduct
        ht.Show()
    End Sub

    Private Sub Bshi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bshi.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Quantity comes from pieces times the pack size found in the commodity name; for example, a
    ''' name containing "500" with 40 pieces gives 20. Names with none of these numbers give 0. The
    ''' string-to-number multiply throws on non-numeric pieces, and that error is shown.
    ''' </summary>
    Private Sub pcs3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt3.Click, pcs3.Leave

        Try
            ' The checks run in order and the first match wins, so a name containing more than one
            ' of these numbers takes the earliest one.
            If comm3.Text.Contains("1000") Then

                qt3.Text = pcs3.Text * 1.0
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

    Private Sub qt3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt3.Leave, qt.Click

        Try
            ' qt is qt3 scaled by 1.032, so 20 gives 20.64. A non-numeric qt3 leaves qt unchanged.
            qt.Text = 1.032 * qt3.Text
        Catch ex As Exception
        End Try

    End Sub

    Private Sub qt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt3.TextChanged

    End Sub

    Private Sub woQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles woQty.TextChanged, wstLtr.Click
        Try
            ' The value is BqtLtr minus woQty to three decimals; for example, 500 minus 480.5
            ' gives "19.500". Parse errors leave the box unchanged.
            wstLtr.Text = Format(CDbl(BqtLtr.Text) - CDbl(woQty.Text), "0.000")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' Both "0" and "0.000" are rejected because `wstLtr` is normally filled in the
            ' three-decimal format.
            If cNo.Text = "" Or stack.Text.Trim = "" Or wstLtr.Text.Trim = "0" Or wstLtr.Text.Trim = Format(0, "0.000") Then
                MsgBox("Empty Field Data - Stack/Qty.")
                Exit Sub
            End If
            If Bty.Text <> "DTM" And Bty.Text <> "TM" Then
                MsgBox("Not DTM/TM.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' For example, 19.5 gives 20.124. A fat of 3.5 then gives 0.70434, which Format rounds
            ' to "0.70" and which is converted back to Double.
            Dim norm As Double = CDbl(wstLtr.Text) * 1.032
            Dim fatQ As Double = Format(norm * CDbl(BfatP.Text) / 100, "0.00")
            Dim snfQ As Double = Format(norm * CDbl(BsnfP.Text) / 100, "0.00")

            ' The existence check decides insert versus update, so each Id keeps a single
            ' ProductionByMilk row. The check reads through `cnLeg`, while the write goes through
            ' `cn`.
            st = "select * from ProductionByMilk where Id=?"
            adp = New OleDbDataAdapter(st, cnLeg)
            adp.SelectCommand.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then

                st = "insert into ProductionByMilk values (?,?,?,?,?,?,?)"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.Parameters.AddWithValue("@Date", cdat.Text)
                cmd.Parameters.AddWithValue("@QtyLtr", CDbl(wstLtr.Text))
                cmd.Parameters.AddWithValue("@Qty", norm)
                cmd.Parameters.AddWithValue("@KgFat", fatQ)
                cmd.Parameters.AddWithValue("@KgSnf", snfQ)
                cmd.Parameters.AddWithValue("@RMST", stack.Text)
                cmd.ExecuteNonQuery()
            Else
                st = "update  ProductionByMilk set QtyLtr=?,Qty=?,KgFat=?,KgSnf=?,RMST=? where Id=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@QtyLtr", CDbl(wstLtr.Text))
                cmd.Parameters.AddWithValue("@Qty", norm)
                cmd.Parameters.AddWithValue("@KgFat", fatQ)
                cmd.Parameters.AddWithValue("@KgSnf", snfQ)
                cmd.Parameters.AddWithValue("@RMST", stack.Text)
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()

            End If

            MsgBox("Save Done.")

        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)

        Finally

            cn.Close()
        End Try
    End Sub

    Private Sub wstLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wstLtr.TextChanged

    End Sub

    Private Sub fatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.Leave
        Try
            ' Fat quantity is qt times the fat percentage, to two decimals; for example, 20.64 at
            ' 3.5 gives "0.72". Errors keep the old value.
            fatQ.Text = Format(CDbl(qt.Text) * CDbl(fatP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.TextChanged

    End Sub

    Private Sub snfP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfP.Leave
        Try
            ' SNF quantity is computed the same way from `snfP`. A non-numeric input leaves `snfQ`
            ' unchanged.
            snfQ.Text = Format(CDbl(qt.Text) * CDbl(snfP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub snfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfP.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' Reloads the full commodity list into the combo, clearing it first so entries are not
        ' duplicated.
        st = "select Commodity from commo order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i As Integer = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

        Next

    End Sub

    Private Sub Bty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bty.SelectedIndexChanged
        ' Narrows the commodity list to names containing the selected batch type, matched anywhere
        ' in the name through the surrounding wildcards.
        st = "select Commodity from commo where Commodity like ? order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", "%" & Bty.Text & "%")
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i As Integer = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

        Next

    End Sub
End Class
End Namespace
