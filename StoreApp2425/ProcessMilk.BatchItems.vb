' Manages one milk-processing batch on the form. Choosing a batch ID loads its ProcessMaster
' header into the text boxes. It then fills three grids from ProcessItem and ProcessItemOther and
' shows totals derived from them. Other handlers add or delete ingredient rows, rewrite the
' header, and suggest a cost rate and skim-milk stock for the chosen commodity. Every method
' shares the class-level connection cn, query text st, adapter adp, command cmd, row count r and
' dataset ds1, so each call overwrites the previous one's values. dispItem assumes the header
' boxes were already filled by loading a batch.
Namespace Global.StoreApp2425
Partial Public Class ProcessMilk
    Inherits Form

    Private Sub updat_Click(sender As Object, e As EventArgs) Handles updat.Click
        ' Or evaluates both sides. The batch ID and the type box must both be non-empty before
        ' anything touches the database.
        If cNo.Text = "" Or Bty.Text = "" Then
            MsgBox(" Empty Data.")
            Exit Sub
        End If
        Try
            ' Opened only when closed. The Finally block closes it again whatever happens.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The update is a delete followed by a re-insert. If the delete matches no row (r =
            ' 0), nothing is inserted, so this button cannot create a new batch.
            st = "delete from ProcessMaster where ID=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            r = cmd.ExecuteNonQuery()
            If r <> 0 Then
                ' Values bind by position, so parameter order must follow the table's column
                ' order. The two literal zeros fill the columns that loading shows in Mcost and
                ' fAmt (ordinals 12 and 13), so each update stores 0 there. The '' literals fill
                ' ordinals 15 and 16, and the last four markers fill 17 to 20.
                st = "insert into ProcessMaster values(?,?,?,?,?,?,?,?,?,?,?,?,0,0,?,'','',?,?,?,?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.Parameters.AddWithValue("?", cdat.Text)
                cmd.Parameters.AddWithValue("?", Bnam.Text)
                cmd.Parameters.AddWithValue("?", Bty.Text)
                cmd.Parameters.AddWithValue("?", Bshi.Text)
                cmd.Parameters.AddWithValue("?", Btim.Text)
                cmd.Parameters.AddWithValue("?", BqtLtr.Text)
                cmd.Parameters.AddWithValue("?", Bqt.Text)
                cmd.Parameters.AddWithValue("?", BfatP.Text)
                cmd.Parameters.AddWithValue("?", BsnfP.Text)
                cmd.Parameters.AddWithValue("?", BfatK.Text)
                cmd.Parameters.AddWithValue("?", BsnfK.Text)
                cmd.Parameters.AddWithValue("?", Brem.Text)
                cmd.Parameters.AddWithValue("?", uuid)
                ' Today's date is stored as text in the machine's current culture format.
                cmd.Parameters.AddWithValue("?", CStr(Now.Date()))
                cmd.Parameters.AddWithValue("?", Bts.Text)
                cmd.Parameters.AddWithValue("?", BtsPer.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Update.")
            Else
                MsgBox(" Invalid ID.")
            End If
        Catch ex As Exception
            ' Any exception, not only a duplicate key, reaches this message with the full
            ' exception text.
            MsgBox("Transaction Already Exist. Improper Data." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub Btim_Click(sender As Object, e As EventArgs) Handles Btim.Click
        ' Builds a zero-padded 24-hour time from the clock, so 9:05:03 becomes "09:05:03".
        Btim.Text = Now.TimeOfDay.Hours.ToString("00") & ":" & Now.TimeOfDay.Minutes.ToString("00") & ":" & Now.TimeOfDay.Seconds.ToString("00")
    End Sub

    Private Sub Btim_TextChanged(sender As Object, e As EventArgs) Handles Btim.TextChanged

    End Sub

    Private Sub cNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cNo.SelectedIndexChanged

        Try
            Try
                ' Fill returns the number of rows loaded. Zero means no batch has that ID, and the
                ' boxes keep their old values.
                st = "select  * from ProcessMaster where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
                Dim ds As New DataSet
                r = adp.Fill(ds, "cha")
                If r = 0 Then
                    MsgBox(" Invalid ID.")
                    Exit Sub
                End If
                ' Columns are read by ordinal and match the insert order in updat_Click: 1 to 11
                ' are header fields, 12 and 13 are costs and 14 is the remark.
                cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
                Bnam.Text = ds.Tables("cha").Rows(0).Item(2).ToString
                Bty.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                Bshi.Text = ds.Tables("cha").Rows(0).Item(4).ToString
                Btim.Text = ds.Tables("cha").Rows(0).Item(5).ToString
                BqtLtr.Text = ds.Tables("cha").Rows(0).Item(6).ToString
                Bqt.Text = ds.Tables("cha").Rows(0).Item(7).ToString
                BfatP.Text = ds.Tables("cha").Rows(0).Item(8).ToString
                BsnfP.Text = ds.Tables("cha").Rows(0).Item(9).ToString
                BfatK.Text = ds.Tables("cha").Rows(0).Item(10).ToString
                BsnfK.Text = ds.Tables("cha").Rows(0).Item(11).ToString
                Mcost.Text = ds.Tables("cha").Rows(0).Item(12).ToString
                fAmt.Text = ds.Tables("cha").Rows(0).Item(13).ToString
                Brem.Text = ds.Tables("cha").Rows(0).Item(14).ToString
                ' Ordinals 19 and 20 are read in their own Try blocks. A missing column throws and
                ' a null cell gives "", and both cases show 0.
                Try
                    Bts.Text = ds.Tables("cha").Rows(0).Item(19).ToString
                    If Bts.Text = "" Then Bts.Text = 0
                Catch ex As Exception
                    Bts.Text = 0
                End Try
                Try
                    BtsPer.Text = ds.Tables("cha").Rows(0).Item(20).ToString
                    If BtsPer.Text = "" Then BtsPer.Text = 0
                Catch ex As Exception
                    BtsPer.Text = 0
                End Try
                pur_gb1.Visible = True
                ' dispItem relies on BqtLtr, BfatK and BsnfK, which were just filled above.
                st = "select * from ProcessItem where ID=?"
                dispItem(st)
                st = "select * from ProcessItemOther where Id=?"
                dispItemOther(st)
                ' Called last so it sees the header values and grid totals loaded above.
                fAmt_Click(sender, e)
            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Fills dg1 with the given query and sums ordinals 4, 8, 9 and 12 of every row. It derives
    ''' remaining water, fat and SNF against the header, then fills dg2 with per-commodity totals.
    ''' </summary>
    Sub dispItem(ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ' The only value ever bound is cNo.Text, so any query passed in may use at most that one
        ' marker.
        If st.Contains("?") Then adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim tamt As Double = 0, tamt1 As Double = 0, tamt2 As Double = 0, w_q As Double = 0
        ' Loops over r, the row count from Fill. A null cell yields "" and CDbl throws; the
        ' caller's Catch reports that.
        For p As Integer = 0 To r - 1
            tamt += CDbl(ds.Tables("mat_req").Rows(p).Item(4).ToString)
            tamt1 += CDbl(ds.Tables("mat_req").Rows(p).Item(8).ToString)
            tamt2 += CDbl(ds.Tables("mat_req").Rows(p).Item(9).ToString)
            w_q += CDbl(ds.Tables("mat_req").Rows(p).Item(12).ToString) 'added cost amount on 19-05-24
        Next
        woQty.Text = Format(tamt, "0.00")
        ' Strings are converted implicitly. For example, BqtLtr "1000" minus woQty "850.00" gives
        ' waterQ "150.00".
        waterQ.Text = Format(BqtLtr.Text - woQty.Text, "0.00")
        ' Kg fat left is the header fat minus the summed item fat. For example, 40 - 32.5 gives
        ' "7.50", and Rsnf is computed the same way for SNF.
        Rfat.Text = Format(BfatK.Text - tamt1, "0.00")
        Rsnf.Text = Format(BsnfK.Text - tamt2, "0.00")
        Dcost.Text = Format(w_q, "0.00")
        ' Groups the same batch's items by commodity. Ordinal 2 of each row is LtrQuantity, which
        ' is what mixT sums below.
        st = "select ID,Commodity,sum(QtyLtr) as LtrQuantity, sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=? group by ID,Commodity order by 1"
        Dim dss As New DataSet
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        r = adp.Fill(dss, "mat_req")
        co2.Text = r
        dg2.DataSource = dss
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        ' Column 2 is set three times, and the last value, 50, is the one that applies.
        dg2.Columns(2).Width = 60
        dg2.Columns(2).Width = 50
        dg2.Columns(2).Width = 50
        Dim w_Qt As Double = 0
        For p As Integer = 0 To r - 1
            w_Qt += CDbl(dss.Tables("mat_req").Rows(p).Item(2).ToString)
        Next
        mixT.Text = Format(w_Qt, "0.00")
    End Sub

    ''' <summary>
    ''' Fills dg3 with the other-items rows for the batch. tot3 sums ordinal 4 and inDcost sums
    ''' ordinal 6 over every row.
    ''' </summary>
    Sub dispItemOther(ss As String)
        Dim dss As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        If st.Contains("?") Then adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        r = adp.Fill(dss, "mat_req")
        co3.Text = r
        dg3.DataSource = dss
        dg3.DataMember = "mat_req"
        Dim w_Qt As Double = 0, w_q As Double = 0
        For p As Integer = 0 To r - 1
            w_Qt += CDbl(dss.Tables("mat_req").Rows(p).Item(4).ToString)
            w_q += CDbl(dss.Tables("mat_req").Rows(p).Item(6).ToString)
        Next
        tot3.Text = Format(w_Qt, "0.00")
        inDcost.Text = Format(w_q, "0.00")
    End Sub

    ''' <summary>
    ''' No parameter is bound here, so the query text passed in must be complete. It replaces
    ''' whatever dg1 was showing.
    ''' </summary>
    Sub dispMaster(ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
    End Sub

    Private Sub clForm_Click(sender As Object, e As EventArgs) Handles clForm.Click
        Me.Close()
    End Sub


    Private Sub bsave_1_Click(sender As Object, e As EventArgs) Handles bsave_1.Click
        Try
            Try
                Try
                    ' Text boxes multiply through implicit conversion. For example, qt "200" times
                    ' costRate "35.50" gives "7100". Non-numeric input sets 0 instead of stopping
                    ' the save.
                    costAmt.Text = qt.Text * costRate.Text
                Catch ex As Exception
                    costAmt.Text = 0
                End Try
                ' Only the exact text "0" counts as an empty quantity; "0.00" or "" passes this
                ' check.
                If cNo.Text = "" Or comm.Text.Trim = "" Or qt.Text.Trim = "0" Then
                    MsgBox(" Empty Field Data.")
                    Exit Sub
                End If
                ' A commodity must already have a CommoLocation row before it can be added to a
                ' batch.
                st = "select * from CommoLocation where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r = 0 Then
                    MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                    Exit Sub
                End If
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Thirteen bound values in column order, then a fixed location value in the last
                ' column.
                st = "insert into ProcessItem values (?,?,?,?,?,?,?,?,?,?,?,?,?,'FACTORY')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.Parameters.AddWithValue("?", comm.Text)
                cmd.Parameters.AddWithValue("?", uni.Text)
                cmd.Parameters.AddWithValue("?", stack.Text)
                cmd.Parameters.AddWithValue("?", qtLtr.Text)
                cmd.Parameters.AddWithValue("?", qt.Text)
                cmd.Parameters.AddWithValue("?", fatP.Text)
                cmd.Parameters.AddWithValue("?", snfP.Text)
                cmd.Parameters.AddWithValue("?", fatQ.Text)
                cmd.Parameters.AddWithValue("?", snfQ.Text)
                cmd.Parameters.AddWithValue("?", irem.Text)
                cmd.Parameters.AddWithValue("?", costRate.Text)
                cmd.Parameters.AddWithValue("?", costAmt.Text)
                cmd.ExecuteNonQuery()
                st = "select * from ProcessItem where Id=?"
                ' Refreshes the grids and totals so the new row is reflected immediately.
                dispItem(st)
                comm.Focus()
            Catch ex As Exception
                ' Every failure, including conversion errors, is reported under this message.
                MsgBox(" Duplicate Data. " & ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(sender As Object, e As EventArgs) Handles delete_item.Click
        ' Only Yes continues. No is the default button, and Cancel or No both leave without
        ' changes.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            ' Removes every row matching commodity, RMST (the stack box) and batch ID, so
            ' duplicates of that combination all go together.
            st = "delete from  ProcessItem where Commodity=? and RMST=? and Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm.Text)
            cmd.Parameters.AddWithValue("?", stack.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            st = "select * from ProcessItem where Id=?"
            dispItem(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Picks a cost rate for the chosen commodity. It uses the average purchase rate, then the
    ''' CommoNot rate, then 0. It then prefills quantities, and reads the unit and HSN from
    ''' CommoLocation.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comm.SelectedIndexChanged
        Try
            st = "select avg(ItemCostRate)  from PurchaseItem where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            Dim ds As New DataSet
            ' An aggregate without GROUP BY returns one row even when nothing matches. Rows(0)
            ' therefore exists, and its value is null, giving "", when there are no purchases.
            Dim rAvg As Integer = adp.Fill(ds, "cha")
            If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                costRate.Text = Format(Val(ds.Tables("cha").Rows(0).Item(0).ToString), "0.00")
            Else
                st = "select Rate from CommoNot where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
                Dim ds11 As New DataSet
                Dim r11 As Integer = adp.Fill(ds11, "cha")
                If r11 <> 0 Then
                    costRate.Text = Format(Val(ds11.Tables("cha").Rows(0).Item(0).ToString), "0.00")
                Else
                    costRate.Text = 0
                End If
            End If
            ' Only skim milk gets a stock-based prefill. Every other commodity starts with zero
            ' quantities for manual entry.
            If comm.Text = "SKIM MILK" Then 'For Skim Milk
                Call OnlySkimMilkStock()
            Else
                qtLtr.Text = 0
                qt.Text = 0
                fatP.Text = 0
                snfP.Text = 0
                fatQ.Text = 0
                snfQ.Text = 0
            End If

            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' Ordinals 4 and 5 of the CommoLocation row supply the unit and HSN boxes.
                uni.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                hsn.Text = ds1.Tables("cha").Rows(0).Item(5).ToString ' Added on 03-03-24
            Else
                MsgBox("Invalid Item.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '10-04-2024
    Sub OnlySkimMilkStock()
        Try
            ' Available skim milk is opening stock plus skim milk from ProductCream minus skim
            ' milk already used in ProcessItem. This covers all batches, because no ID filter is
            ' applied.
            Dim stockQtyLtr As Double = 0, stockQty As Double = 0, stockKgFat As Double = 0, stockKgSnf As Double = 0
            Dim availQtyLtr As Double = 0, availQty As Double = 0, availFatQ As Double = 0, availSnfQ As Double = 0
            'This is to calculate the opening skim milk opening stock
            st = "select * from CommoSkimMilk where  Commodity='SKIM MILK'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            ' This local r hides the class-level r within this method.
            Dim r As Integer = adp.Fill(ds, "cha")
            If r <> 0 Then
                stockQtyLtr = ds.Tables("cha").Rows(0).Item(2).ToString
                stockQty = ds.Tables("cha").Rows(0).Item(3).ToString
                stockKgFat = ds.Tables("cha").Rows(0).Item(6).ToString
                stockKgSnf = ds.Tables("cha").Rows(0).Item(7).ToString
            End If
            'productCream
            st = "select sum(CreamRec), sum(SkimMilkLtr),Sum(Qty), Sum(KgFat), Sum(KgSnf) from ProductCream"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim r1 As Integer = adp.Fill(ds1, "cha")
            Dim SkimMilkLtr As Double = 0, Qty As Double = 0, KgFat As Double = 0, KgSnf As Double = 0
            ' The null check is on the CreamRec sum (ordinal 0), while the skim-milk values come
            ' from ordinals 1 to 4.
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                SkimMilkLtr = ds1.Tables("cha").Rows(0).Item(1).ToString
                Qty = ds1.Tables("cha").Rows(0).Item(2).ToString
                KgFat = ds1.Tables("cha").Rows(0).Item(3).ToString
                KgSnf = ds1.Tables("cha").Rows(0).Item(4).ToString
            End If
            'Process item
            st = "select  Sum(QtyLtr), Sum(Qty), Sum(KgFat), Sum(KgSnf) from ProcessItem where Commodity='SKIM MILK'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim r2 As Integer = adp.Fill(ds1, "cha")
            Dim ProcQtLtr As Double = 0, ProcQt As Double = 0, ProcFat As Double = 0, ProcSnf As Double = 0
            ' A sum over no matching rows comes back as null. In that case the consumed amounts
            ' stay 0.
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                ProcQtLtr = ds1.Tables("cha").Rows(0).Item(0).ToString
                ProcQt = ds1.Tables("cha").Rows(0).Item(1).ToString
                ProcFat = ds1.Tables("cha").Rows(0).Item(2).ToString
                ProcSnf = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            availQtyLtr = stockQtyLtr + SkimMilkLtr - ProcQtLtr
            ' Format returns text, which is converted back to Double, so these values are rounded
            ' to two decimals.
            availQty = Format(stockQty + Qty - ProcQt, "0.00")
            availFatQ = Format(stockKgFat + KgFat - ProcFat, "0.00")
            availSnfQ = Format(stockKgSnf + KgSnf - ProcSnf, "0.00")
            qtLtr.Text = availQtyLtr
            qt.Text = availQty
            ' Percent is kg over quantity times 100. For example, 35 kg fat in 1000 gives "3.50".
            ' A zero availQty makes Double division return NaN or Infinity instead of throwing.
            fatP.Text = Format(100 * availFatQ / availQty, "0.00") ' this will determine the fat and snf percent based on commodity
            snfP.Text = Format(100 * availSnfQ / availQty, "0.00")
            fatQ.Text = availFatQ
            snfQ.Text = availSnfQ ' this will determine the actual fat and snf quantity based on commodity
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub fatP_Leave(sender As Object, e As EventArgs) Handles fatP.Leave
        Try
            ' Recomputes kg fat when focus leaves the percent box. For example, 500 × 4.5 / 100
            ' gives "22.50". Non-numeric input is ignored and leaves fatQ unchanged.
            fatQ.Text = Format(CDbl(qt.Text) * CDbl(fatP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fatP_TextChanged(sender As Object, e As EventArgs) Handles fatP.TextChanged

    End Sub

    Private Sub snfP_Leave(sender As Object, e As EventArgs) Handles snfP.Leave
        Try
            ' Same calculation for SNF. For example, 500 × 8.5 / 100 gives "42.50"; a bad entry
            ' leaves snfQ as it was.
            snfQ.Text = Format(CDbl(qt.Text) * CDbl(snfP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub snfP_TextChanged(sender As Object, e As EventArgs) Handles snfP.TextChanged

    End Sub

    Private Sub dg1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
End Class
End Namespace
