' Builds a stock ledger for the item named in cnam when Button2 is clicked, and starts a periodic
' summary query from Button3. The ledger handler empties PurchaseTemp and writes an
' opening-balance row. It then copies receipt rows (production, purchases, returns) and issue rows
' (sales, leaks, transfers) for that item into the table through INSERT ... SELECT statements,
' choosing the source tables from the item's name. Next it reads the table back in date order,
' computes running receipt, issue and balance columns in memory, empties the table again and
' rewrites every row with those totals. Finally it stamps the item name and the dp1–dp2 period on
' all rows, and leaves a date-filtered select in stPrint for the report form it opens.
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Blank and "NA" both count as no selection, so nothing is written to PurchaseTemp for
        ' them.
        If cnam.Text = "" Or cnam.Text = "NA" Then
            MsgBox("Empty Item.")
        Else
            Dim x As New DataSet
            Try
                ' The connection is opened only when it is closed; the Finally block closes it
                ' again whether the handler succeeds or fails.
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                'calculate ob
                st = "delete from PurchaseTemp"
                ' PurchaseTemp is emptied first so that the ledger holds only rows for the current
                ' item; the steps below assume they start from an empty table.
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Single quotes in the item name are doubled before it is embedded, so a name such
                ' as O'BRIEN stays inside the SQL string literal.
                st = "select * from Commo where Commodity='" & cnam.Text.Replace("'", "''") & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim dsx As New DataSet
                Dim coun As Integer = adp.Fill(dsx, "cha")
                Dim struni As String = ""
                Dim uni As String = ""
                Dim ob As Double = 0
                If coun <> 0 Then
                    ' Only the first matching Commo row is used. Val turns non-numeric text into
                    ' 0. When no row matches, ob stays 0 and startDat is not reassigned here, so
                    ' it keeps whatever value it already held.
                    ob = Val(dsx.Tables("cha").Rows(0).Item(2).ToString) '1st loc ob
                    startDat = dsx.Tables("cha").Rows(0).Item(3).ToString
                End If

                ' For CREAM the opening quantity is replaced by the first CommoLocation row's
                ' third column. The opening date still comes from Commo.
                If cnam.Text = "CREAM" Then
                    st = "select * from CommoLocation where Commodity='CREAM'"
                    adp = New OleDbDataAdapter(st, cn)
                    dsx = New DataSet
                    coun = adp.Fill(dsx, "cha")
                    If coun <> 0 Then
                        ob = dsx.Tables("cha").Rows(0).Item(2).ToString '1st loc ob
                    End If
                End If

                ' The opening balance is inserted before any movement rows, dated at startDat.
                ' uni is never assigned, so Unit is always empty on this row.
                st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                            " values('" & startDat & "','Opening Balance','','" & uni & "'," & ob & ")"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' PANEER, GHEE and KHOA are matched with Contains, so a name like "PANEER 200G"
                ' takes the PanCut branch. CREAM must match exactly, and every other name falls to
                ' the general production branch.
                If cnam.Text.Contains("PANEER") Then
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                    " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " & _
                    " from PanCutMaster m, PanCutItem i where m.ID=i.ID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                    " group by CuttingDate, Shift, Remark, Unit, m.ID " & _
                    " order by cdate(CuttingDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                ElseIf cnam.Text.Contains("GHEE") Then
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                    " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " & _
                    " from GheeCutMaster m, GheeCutItem i where m.ID=i.ID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                    " group by CuttingDate, Shift, Remark, Unit, m.ID " & _
                    " order by cdate(CuttingDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                ElseIf cnam.Text.Contains("KHOA") Then
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                    " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " & _
                    " from KhoaCutMaster m, KhoaCutItem i where m.ID=i.ID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                    " group by CuttingDate, Shift, Remark, Unit, m.ID " & _
                    " order by cdate(CuttingDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                ElseIf cnam.Text = "CREAM" Then
                    ' Cream receipts are taken from every ProductCream line without a commodity
                    ' filter, with SiteName placed in the Unit column. Purchases of CREAM are
                    ' added as further receipts below.
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                    " select BatchDate, 'Prod.ID-'&m.ID, Shift, m.Remark, SiteName, sum(CreamRec) " & _
                    " from ProcessMaster m, ProductCream i where m.ID=i.ID " & _
                    " group by BatchDate, Shift, m.Remark, SiteName, m.ID " & _
                    " order by cdate(BatchDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    'purchase
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                        " select Purchase_Date, 'Pur.No-'&m.PurchaseId, Buyer, VNo, Unit, sum(Qty) " & _
                        " from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                        " group by Purchase_Date, Buyer, VNo, Unit, m.PurchaseId " & _
                        " order by cdate(Purchase_Date),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()


                Else
                    ' General items receive their production pieces per batch, shift and remark.
                    ' Each batch ID becomes a "Prod.ID-" receipt number.
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                        " select BatchDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " & _
                        " from ProcessMaster m, Production i where m.ID=i.ID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                        " group by BatchDate, Shift, Remark, Unit, m.ID " & _
                        " order by cdate(BatchDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' Excess/short entries add Pcs minus Damage as a receipt. When damage exceeds
                    ' pieces the quantity is negative, for example Pcs 5 and Damage 8 give -3,
                    ' which lowers total receipts.
                    st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                        " select BatchDate, 'Excess/Short/Damage.Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs-Damage) " & _
                        " from ProcessMaster m, ProductionExcSho i where m.ID=i.ID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                        " group by BatchDate, Shift, Remark, Unit, m.ID " & _
                        " order by cdate(BatchDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If

                ' Sale returns are receipts. The quantity is the sum of the regular, free, sample
                ' and dispute pieces, and HSN goes into the Unit column.
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                   " select Return_Date, 'Sale.Return.No-'&m.SaleReturnNo, Buyer, VNo, HSN, sum(PC+FreePC+SamplePC+DisputePC) " & _
                   " from SaleMasterProRetu m, SaleItemProRetu i where m.SaleReturnNo=i.SaleReturnNo and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                   " group by Return_Date, Buyer, VNo, HSN, m.SaleReturnNo " & _
                   " order by cdate(Return_Date),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
                   " select Return_Date, '(Crate)Return.No-'&m.ReturnID, Vehicle, VNo, DriverName, sum(PC) " & _
                   " from SaleMasterRetu m, SaleItemRetu i where m.ReturnID=i.ReturnID and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                   " group by Return_Date, Vehicle, VNo, DriverName, m.ReturnID " & _
                   " order by cdate(Return_Date),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Sales are issues, so they fill the Iss_/Issue_ columns rather than the Rece_
                ' ones. The quantity adds freight pieces to the four counts used for returns.
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                         " select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, HSN, sum(PC+FreePC+SamplePC+DisputePC+FreightPC) " & _
                         " from SaleMaster m, SaleItem i where m.Invoice=i.Invoice and Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                         " group by Invoice_Date, Buyer, VNo, HSN, m.Invoice " & _
                         " order by cdate(Invoice_Date),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' Leak entries are issues per batch and site. Unit is written into both
                ' Issue_RefNo and Unit.
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                       " select BatchDate, 'Batch.No-'&m.ID, SiteName, Unit, Unit, sum(Pcs) " & _
                       " from ProductionLeakMaster m, ProductionLeakItem i where m.ID=i.ID and i.Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                       " group by BatchDate, SiteName, Unit, m.ID " & _
                       " order by cdate(BatchDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Reprocess and damage quantities from the two transfer tables are each inserted
                ' as separate issue rows, four statements in all. TransferDate fills the date,
                ' description and reference columns alike.
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                   " select TransferDate, '(Process)Transfer.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(ReProcessPC) " & _
                   " from SaleMasterProRetuRec where Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                   " group by TransferDate, TransferNo, Remark " & _
                   " order by cdate(TransferDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                     " select TransferDate, '(Expiry-ReProcess)Tr.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(ReProcessPC) " & _
                     " from SaleMasterProExpiRec where Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                     " group by TransferDate, TransferNo, Remark " & _
                     " order by cdate(TransferDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                    " select TransferDate, '(Damage)Transfer.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(DamagePC) " & _
                   " from SaleMasterProRetuRec where Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                   " group by TransferDate, TransferNo, Remark " & _
                   " order by cdate(TransferDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                        " select TransferDate, '(Expiry-Damage)Tr.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(DamagePC) " & _
                        " from SaleMasterProExpiRec where Commodity='" & cnam.Text.Replace("'", "''") & "' " & _
                        " group by TransferDate, TransferNo, Remark " & _
                        " order by cdate(TransferDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' For CREAM, the quantities consumed by process batches are also issued against
                ' the item.
                If cnam.Text = "CREAM" Then
                    st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
                        " select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " & _
                        " from ProcessMaster m, ProcessItem i where m.Id=i.Id and Commodity='" & cnam.Text & "' " & _
                        " group by BatchDate, Type, Shift, Unit, m.Id " & _
                        " order by cdate(BatchDate),6"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If


                ' cdate converts the stored date text so that rows sort chronologically; SLNO
                ' breaks ties within a day. The running totals below depend on this order.
                st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds As New DataSet
                Dim cou As Integer = adp.Fill(ds, "cha")
                ' The array has cou+1 slots, but only indexes 0 to cou-1 are filled and used. With
                ' no rows, every loop below is skipped and the table ends up empty.
                Dim led(cou) As ledg2
                For j As Integer = 0 To cou - 1
                    led(j) = New ledg2
                    led(j).fd0 = ds.Tables("cha").Rows(j).Item(0).ToString
                    led(j).fd1 = ds.Tables("cha").Rows(j).Item(1).ToString
                    led(j).fd2 = ds.Tables("cha").Rows(j).Item(2).ToString
                    led(j).fd3 = ds.Tables("cha").Rows(j).Item(3).ToString
                    led(j).fd4 = ds.Tables("cha").Rows(j).Item(4).ToString
                    ' Columns 5 and 10 are passed through Val and formatted with no decimals, so a
                    ' blank quantity becomes "0" and 2.6 becomes "3".
                    led(j).fd5 = Format(Val(ds.Tables("cha").Rows(j).Item(5).ToString), "0")
                    led(j).fd6 = ds.Tables("cha").Rows(j).Item(6).ToString
                    led(j).fd7 = ds.Tables("cha").Rows(j).Item(7).ToString
                    led(j).fd8 = ds.Tables("cha").Rows(j).Item(8).ToString
                    led(j).fd9 = ds.Tables("cha").Rows(j).Item(9).ToString
                    led(j).fd10 = Format(Val(ds.Tables("cha").Rows(j).Item(10).ToString), "0")
                    led(j).fd11 = ds.Tables("cha").Rows(j).Item(11).ToString
                    led(j).fd12 = ds.Tables("cha").Rows(j).Item(12).ToString
                    led(j).fd13 = CInt(ds.Tables("cha").Rows(j).Item(13).ToString)
                Next

                ' Running totals: each row's fd6 is the previous row's fd6 plus its own fd5, and
                ' fd11 does the same with fd10. For example, fd5 values 10, 0, 5 on rows whose
                ' stored fd6 is 0 give fd6 values 10, 10, 15. The first row adds to its own stored
                ' value instead of a previous row.
                For j As Integer = 0 To cou - 1
                    If j = 0 Then
                        led(j).fd6 = led(j).fd6 + led(j).fd5
                    Else
                        led(j).fd6 = led(j - 1).fd6 + led(j).fd5
                    End If
                    If j = 0 Then
                        led(j).fd11 = led(j).fd11 + led(j).fd10
                    Else
                        led(j).fd11 = led(j - 1).fd11 + led(j).fd10
                    End If
                    ' The balance is cumulative receipts minus cumulative issues at that row. With
                    ' fd6 = 15 and fd11 = 4 it is 11.
                    led(j).fd12 = led(j).fd6 - led(j).fd11
                Next
                ' The table is cleared again and rebuilt from the array, because the totals exist
                ' only in memory. The positional VALUES list must match PurchaseTemp's column
                ' order, with an empty string in the final column.
                st = "delete from PurchaseTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                For j As Integer = 0 To cou - 1
                    st = "INSERT INTO PurchaseTemp VALUES('" & led(j).fd0.Replace("'", "''") & "','" & led(j).fd1.Replace("'", "''") & "','" & _
                            led(j).fd2.Replace("'", "''") & "','" & led(j).fd3.Replace("'", "''") & "','" & led(j).fd4.Replace("'", "''") & "'," & _
                            led(j).fd5 & "," & led(j).fd6 & ",'" & led(j).fd7.Replace("'", "''") & "','" & _
                            led(j).fd8.Replace("'", "''") & "','" & led(j).fd9.Replace("'", "''") & "'," & led(j).fd10 & "," & _
                            led(j).fd11 & "," & led(j).fd12 & "," & led(j).fd13 & ",'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next

                ' Every row is stamped with the item name in Note1.
                st = "Update PurchaseTemp set Note1='" & cnam.Text.Replace("'", "''") & "'"
                cmd = New OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery

                ' The Unit column on every row, including values copied from the source tables, is
                ' overwritten with the period text built from dp1 and dp2.
                st = "update PurchaseTemp set Unit='Period :   " & dp1.Text & "  to  " & dp2.Text & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' The period filter is applied only to this select, after the totals were computed
                ' over the whole history. The first row shown therefore already carries the
                ' balance of all earlier movements.
                st = "select * from PurchaseTemp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & _
                        dp2.Text & "') order by cdate(SDate),SLNO"

                ' The select is not run here; it is stored in stPrint, with Type set to
                ' "itemLedger", before the report form is opened.
                stPrint = st
                Type = "itemLedger"
                Dim cf2 As New RepotPRINT()
                cf2.Show()

            Catch ex As Exception
                ' Any failure in the sequence shows the full exception text. Statements already
                ' executed are not undone, so PurchaseTemp may be left partly filled.
                MsgBox(" Selection Error" & ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub

    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer = 0
        ' A blank or "NA" name selects the unit and commodity of every Commo row; any other name
        ' restricts the query to that commodity, with its quotes doubled.
        If cnam.Text = "" Or cnam.Text = "NA" Then
            st = "select Unit,Commodity from Commo "
        ElseIf cnam.Text <> "" Or cnam.Text <> "NA" Then
            st = "select  Unit,Commodity from Commo where Commodity='" & cnam.Text.Replace("'", "''") & "'"
        End If

        ' The query is passed on with i, which is always 0 here.
        filterSummPeriodic(st, i)
    End Sub

End Class
