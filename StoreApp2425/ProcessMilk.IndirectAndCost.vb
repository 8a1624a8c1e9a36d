' Costs milk-processing batches and their indirect materials against an OLE DB database, and
' builds a per-Type cost report. Item rates come from the average purchase cost in PurchaseItem,
' falling back to the CommoNot rate, and amounts are quantity times rate. The report handler
' rebuilds the SaleRegTemp table, fills it batch by batch, then totals it in the grid dg1. The
' indirect-material handlers save, delete and reload ProcessItemOther lines for the batch in cNo.
' Handlers share the form's cn, cmd, adp, ds1, st and r fields; those that run commands open cn if
' closed and close it in Finally.
Imports System.Data.OleDb
Imports System.Text
Namespace Global.StoreApp2425
Partial Public Class ProcessMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the selected cells of dg1 and shows each value plus the total in a Sum_Display window.
    ''' When the whole grid is selected, it shows the count and stops without summing.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim count, c As Integer
        count = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If count > 0 Then
            MessageBox.Show("No of cells selected=" & count)

            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & count, "Selected Cells")
                Exit Sub
            End If

            Try
                Dim strBuilder As New StringBuilder

                Dim total As Double = 0

                For c = 0 To count - 1
                    strBuilder.Append("Item " & c + 1 & " : ")
                    strBuilder.Append(dg1.SelectedCells(c).Value.ToString)
                    ' Adding the cell's string to a Double makes VB convert it numerically, so a
                    ' non-numeric cell throws and lands in the Catch. A cell whose Value is
                    ' Nothing fails at ToString the same way.
                    total = total + 0 + dg1.SelectedCells(c).Value.ToString
                    strBuilder.Append(Environment.NewLine)
                Next
                ' Format yields a string that is converted back into the Double, so the total is
                ' rounded to five decimals, e.g. 1.234567 becomes 1.23457.
                total = Format(total, "0.00000")
                strBuilder.Append("Total:(" & count & ") = " & total)
                Dim mes As New Sum_Display()
                mes.t1.Text = strBuilder.ToString
                mes.Text = "Selected Cells Values."

                mes.Show()
                mes.Show()
            Catch
                MsgBox("Invalid Data.")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Builds a cross-tab cost report in SaleRegTemp for batches dated between dp1 and dp2: one row
    ''' per batch Type, and per commodity a quantity column and an "_Amount" column. The block after
    ''' jj adds row and column totals and binds the result to dg1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Dropping first lets the table be rebuilt with the current commodity columns; the
            ' error raised when the table doesn't exist yet is swallowed.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' Only commodities of batches inside the same date range become columns, so the later
            ' UPDATEs find a column for every item they process.
            st = "select distinct Commodity from ProcessItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))  order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim z As Integer = 0
            r = adp.Fill(ds1, "cha")
            Dim createSql As String = ""
            Dim comm As String
            Dim comm_Amt As String
            ' Example: commodities MILK and SUGAR give "CREATE TABLE SaleRegTemp(Type text,
            ' BatchQty NUMBER, [MILK] NUMBER default 0, [MILK_Amount] NUMBER default 0 , [SUGAR]
            ' ...)". The defaults of 0 matter because the UPDATEs add to the existing value.
            createSql = "CREATE TABLE SaleRegTemp(Type text, BatchQty NUMBER"
            For z = 0 To r - 1
                comm = QuoteColumnName(ds1.Tables("cha").Rows(z).Item(0).ToString)
                comm_Amt = QuoteColumnName(ds1.Tables("cha").Rows(z).Item(0).ToString & "_Amount")

                createSql = createSql & ", " & comm & " NUMBER default 0, " & comm_Amt & " NUMBER default 0 "
            Next
            createSql = createSql + ")"

            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()
            ' One row per Type is seeded here; the item UPDATEs below match on Type, so they only
            ' ever add into these rows.
            st = "INSERT INTO SaleRegTemp(Type, BatchQty) "
            st = st + "select  Type, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) group by Type"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?) order by cdate(BatchDate),ID"
            Dim p As Integer
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim i As Integer
            Dim batchId As String
            Dim batchType As String
            Dim itemComm, itemQty As String
            i = adp.Fill(ds, "cha")
            For p = 0 To i - 1
                ' Column 0 of ProcessMaster is taken as the batch ID and column 3 as its Type, so
                ' this depends on the column order returned by select *.
                batchId = ds.Tables("cha").Rows(p).Item(0).ToString
                batchType = ds.Tables("cha").Rows(p).Item(3).ToString
                st = "select  Commodity,Qty  from ProcessItem where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ds.Tables("cha").Rows(p).Item(0))
                dsDepo = New DataSet
                Dim q As Integer
                q = adp.Fill(dsDepo, "cha")
                For j = 0 To q - 1
                    itemComm = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(j).Item(1).ToString

                    Dim Nq, rq As Integer
                    Dim itemAmount As Double = 0

                    ' When the commodity has no purchases the average is null, which reads as ""
                    ' and sends the code on to the CommoNot rate.
                    st = "select avg(ItemCostRate)  from PurchaseItem  where Commodity=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", itemComm)
                    Dim ds_rate As New DataSet
                    rq = adp.Fill(ds_rate, "cha")
                    If ds_rate.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ' Amount is quantity × rate rounded to 2 decimals, e.g. 12.5 × 3.333 =
                        ' 41.6625 gives 41.66. If neither source has a rate, itemAmount stays 0
                        ' while the quantity is still added.
                        itemAmount = Format((CDbl(itemQty) * CDbl(ds_rate.Tables("cha").Rows(0).Item(0).ToString)), "0.00")
                        GoTo ByPass
                    End If
                    st = "select Rate,OpeningQty as Amount from CommoNot where Commodity=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", itemComm)
                    Dim ds_Ratenot As New DataSet
                    Nq = adp.Fill(ds_Ratenot, "cha")
                    If Nq <> 0 Then
                        itemAmount = Format((CDbl(itemQty) * CDbl(ds_Ratenot.Tables("cha").Rows(0).Item(0).ToString)), "0.00")
                    End If
ByPass:
                    Dim qtyCol As String = QuoteColumnName(itemComm)
                    Dim amtCol As String = QuoteColumnName(itemComm & "_Amount")
                    ' Values are accumulated rather than set because several batches of one Type,
                    ' and several items of one batch, add into the same row.
                    st = "Update SaleRegTemp set " & qtyCol & "=" & qtyCol & "+?," & amtCol & "=" & amtCol & "+? where Type=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", CDbl(itemQty))
                    cmd.Parameters.AddWithValue("?", itemAmount)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.ExecuteNonQuery()

                Next
            Next
            ' Leaving through GoTo runs the Finally and closes cn; after a failure the Catch also
            ' falls through to jj, so the totals block runs either way.
            GoTo jj
        Catch ex As Exception
            ' Any failure above, including QuoteColumnName refusing a commodity name that contains
            ' a bracket, is reported with this message.
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
jj:
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' TotalQty and TotalAmount are appended last, so they are the final two grid columns
            ' that the row loop below writes into.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "alter table SaleRegTemp add column TotalAmount number"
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
            Dim compTotal As Double = 0
            Dim amtTotal As Double = 0
            Dim p As Integer

            ' RowCount - 2 stops before the grid's trailing new-row line, which holds no data.
            For i = 0 To dg1.RowCount - 2
                compTotal = 0
                amtTotal = 0
                ' From column 2 on, commodity columns alternate quantity (even index) and amount
                ' (odd index); the last two columns are the totals and are left out.
                For p = 2 To dg1.ColumnCount - 3

                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 0 Then
                                compTotal = compTotal + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            Else
                                amtTotal = amtTotal + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next
                ' After the For ends, p is one past its bound, i.e. ColumnCount - 2, the TotalQty
                ' column, and p + 1 is TotalAmount. With two commodities there are 8 columns, the
                ' loop covers 2..5 and p ends at 6.
                dg1.Rows(i).Cells(p).Value = Format(compTotal, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink

                dg1.Rows(i).Cells(p + 1).Value = Format(amtTotal, "0.00")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink

            Next

            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The DataTable row just added shows directly above the new-row line, hence index
            ' Rows.Count - 2.
            Dim lastRow As Integer = dg1.Rows.Count - 2
            Dim md As DataGridViewRow = dg1.Rows(lastRow)
            Dim l As Integer

            Dim sum_l As Double = 0
            Dim sum_q As Double = 0

            md.Cells(0).Value = "  TOTAL ="
            md.DefaultCellStyle.BackColor = Color.LightPink
            md.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Each column from BatchQty on is summed over every row. The totals row's cell l is
            ' still empty when it is summed, cells whose Value is Nothing throw and are skipped,
            ' and Val turns non-numeric text into 0.
            For l = 1 To dg1.ColumnCount - 1
                sum_q = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(l).Value.ToString <> "" Then
                            sum_q = sum_q + Val(dg1.Rows(p).Cells(l).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                md.Cells(l).Value = Format(sum_q, "0.00")


            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Final cost is direct + indirect + miscellaneous, e.g. 100 + 20.5 + 4.25 gives "124.75". A
    ''' non-numeric field leaves fAmt unchanged.
    ''' </summary>
    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click
        Try
            fAmt.Text = Format(CDbl(Dcost.Text) + 0 + CDbl(inDcost.Text) + 0 + CDbl(Mcost.Text), "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Recomputes the final cost, then stores MiscCost and GrandCost on the ProcessMaster row whose
    ''' ID is cNo. The recomputation sits before the Try, so a non-numeric cost field is not handled
    ''' by this handler's Catch.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click
        fAmt.Text = Format(CDbl(Dcost.Text) + 0 + CDbl(inDcost.Text) + 0 + CDbl(Mcost.Text), "0.00")
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "update ProcessMaster  set MiscCost=?,GrandCost=? where ID=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Mcost.Text))
            cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' When an indirect material is picked, fills its cost rate (average purchase cost, else the
    ''' CommoNot rate) and its unit from CommoLocation. cn is not opened here because
    ''' OleDbDataAdapter.Fill opens and closes a closed connection itself.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged


        st = "select avg(ItemCostRate)  from PurchaseItem where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        Dim ds_rate As New DataSet
        Dim r_temp As Integer
        r_temp = adp.Fill(ds_rate, "cha")
        If ds_rate.Tables("cha").Rows(0).Item(0).ToString <> "" Then
            costRate3.Text = Format(Val(ds_rate.Tables("cha").Rows(0).Item(0).ToString), "0.00")
            GoTo SKIP
        End If
        st = "select Rate,Reorder as Amount from CommoNot where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        Dim ds_Ratenot As New DataSet
        Dim Nq As Integer
        Nq = adp.Fill(ds_Ratenot, "cha")
        If Nq <> 0 Then
            costRate3.Text = Format(Val(ds_Ratenot.Tables("cha").Rows(0).Item(0).ToString), "0.00")
        End If

SKIP:



        ' The rate is filled before this check, so choosing RAW_MILK still updates costRate3 but
        ' not the unit.
        If comm3.Text = "RAW_MILK" Then
            MsgBox("Not InDirect Material.")
            Exit Sub
        End If
        st = "select * from CommoLocation where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            ' Column 4 of CommoLocation is read as the unit.
            uni3.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            MsgBox("Invalid Item.")
        End If
    End Sub

    ''' <summary>
    ''' Saves one indirect-material line for batch cNo into ProcessItemOther and redisplays that
    ''' batch's lines.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try
            Try
                ' Amount is quantity × rate, e.g. 2.5 × 40 = 100. Unparsable input gives 0 here
                ' rather than aborting the save.
                costAmt3.Text = CDbl(qt3.Text) * CDbl(costRate3.Text)
            Catch ex As Exception
                costAmt3.Text = 0
            End Try
            ' Only a quantity typed exactly as "0" is rejected here; an empty or non-numeric
            ' quantity passes and then fails at CDbl below, landing in the Catch.
            If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' Values are positional: Id, commodity, unit, an empty string, quantity, rate, amount
            ' and the fixed 'FACTORY'. dg3_CellDoubleClick reads the same order back from columns
            ' 1, 2, 4, 5 and 6.
            st = "insert into ProcessItemOther values (?,?,?,'',"
            st = st + "?,?,?,'FACTORY')"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", uni3.Text)
            cmd.Parameters.AddWithValue("?", CDbl(qt3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(costRate3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(costAmt3.Text))
            cmd.ExecuteNonQuery()
            ' The Id is formatted with the invariant culture so the SQL literal always uses "." as
            ' its decimal separator.
            st = "select * from ProcessItemOther where Id=" & CDbl(cNo.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            dispItemOther(st)
            comm.Focus()
        Catch ex As Exception
            ' Every exception in this handler is reported as duplicate data.
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        ' YesNoCancel with Button2 as default makes No the Enter choice; anything but Yes,
        ' including Cancel or closing the box, aborts.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, _
     MessageBoxIcon.Question, _
     MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            ' Removes every row of that commodity for the batch, not just one line.
            st = "delete from  ProcessItemOther where Commodity=? and Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "select * from ProcessItemOther where Id=" & CDbl(cNo.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            dispItemOther(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg3.CellContentClick

    End Sub

    Private Sub dg3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg3.CellDoubleClick
        Try
            ' Index -1 is the header and RowCount - 1 is the new-row line; neither carries a saved
            ' item.
            If e.RowIndex < 0 Or e.RowIndex = dg3.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm3.Text = dg3.Rows(e.RowIndex).Cells(1).Value
            uni3.Text = dg3.Rows(e.RowIndex).Cells(2).Value
            qt3.Text = dg3.Rows(e.RowIndex).Cells(4).Value
            costRate3.Text = dg3.Rows(e.RowIndex).Cells(5).Value
            costAmt3.Text = dg3.Rows(e.RowIndex).Cells(6).Value
        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the amount on click or when the rate box is left, with 0 for unparsable input.
    ''' </summary>
    Private Sub costAmt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costAmt3.Click, costRate3.Leave
        Try
            costAmt3.Text = CDbl(qt3.Text) * CDbl(costRate3.Text)
        Catch ex As Exception

            costAmt3.Text = 0
        End Try
    End Sub

    Private Sub costAmt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costAmt3.TextChanged

    End Sub

    ''' <summary>
    ''' Re-runs the milk rate lookup when FAT or SNF is left or the rate box is clicked.
    ''' </summary>
    Private Sub costRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costRate.Click, fatP.Leave, snfP.Leave
        RateFind()
    End Sub
    ''' <summary>
    ''' Looks up the rate for the exact FAT and SNF values and a BMC containing bmc.Text. Column 2
    ''' of the first match becomes the rate and no match gives 0, while a non-numeric FAT or SNF
    ''' leaves costRate as it was.
    ''' </summary>
    Public Sub RateFind()
        Try
            st = "select * from MilkRate where FAT=? and SNF=? and BMC like ?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(fatP.Text))
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(snfP.Text))
            adp.SelectCommand.Parameters.AddWithValue("?", "%" & bmc.Text & "%")
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                costRate.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
            Else
                costRate.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cream is priced on its fat quantity instead of its volume, e.g. fatQ 4.2 × rate 300 = 1260.
    ''' Any conversion failure, including an unparsable fatQ for cream, sets the amount to 0.
    ''' </summary>
    Private Sub costAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costAmt.Click, costRate.Leave
        Try
            costAmt.Text = CDbl(qt.Text) * CDbl(costRate.Text)
            If comm.Text = "CREAM" Then
                costAmt.Text = CDbl(fatQ.Text) * CDbl(costRate.Text)
            End If
        Catch ex As Exception
            costAmt.Text = 0
        End Try
    End Sub

    Private Sub costAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costAmt.TextChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Opens SetOpening without blocking this form.
        Dim sOpen As New SetOpening
        sOpen.Show()
    End Sub

    ''' <summary>
    ''' Reloads the shift list from ProcessMaster through cnLeg rather than cn, clearing old entries
    ''' first so repeated clicks don't duplicate them.
    ''' </summary>
    Private Sub Bshi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bshi.Click
        st = "select distinct Shift from ProcessMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        Bshi.Items.Clear()
        For i = 0 To r - 1
            Bshi.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub Bshi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bshi.SelectedIndexChanged

    End Sub

    Private Sub BqtLtr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BqtLtr.Leave

    End Sub

    Private Sub BqtLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BqtLtr.TextChanged

    End Sub

    Private Sub qtLtr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtLtr.Leave

    End Sub

    ''' <summary>
    ''' Bracket-quotes a commodity name for use as a SaleRegTemp column, so names with spaces work.
    ''' A name containing a bracket would break the quoting and is refused with ArgumentException.
    ''' </summary>
    Private Function QuoteColumnName(ByVal name As String) As String
        If name.IndexOf("]"c) >= 0 OrElse name.IndexOf("["c) >= 0 Then
            Throw New ArgumentException("Invalid column name: " & name)
        End If
        Return "[" & name & "]"
    End Function
End Class
End Namespace
