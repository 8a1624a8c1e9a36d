' Builds a day-by-day stock ledger for the commodity named in cnam and opens a report over it. The
' DayByDay handler empties PurchaseTemp and writes an opening-balance row. It then adds receipt
' rows (production, purchases, returns) and issue rows (sales, leakage, transfers) from many
' source tables, one row per source document. Next it totals receipts and issues per SDate,
' computes running totals in a ledg2 array, and refills PurchaseTemp with one summary row per
' date. Finally it hands a date-filtered select to RepotPRINT through stPrint and Type; cn, cmd,
' adp, st and startDat are shared class members rather than locals.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to details.Click but has an empty body, so that click does nothing here.
    ''' </summary>
    Private Sub details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles details.Click

    End Sub

    ''' <summary>
    ''' Runs the whole ledger build in one Try; any failing step jumps to the Catch message, and
    ''' PurchaseTemp keeps whatever rows were written before the failure.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayByDay.Click
        If cnam.Text = "" Or cnam.Text = "NA" Then
            MsgBox("Empty Item.")
            Exit Sub
        End If
        Dim ds As New DataSet
        Try
            ' The connection is only opened when closed; the Finally block closes it on every exit
            ' from the Try.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Clears the scratch table so rows from an earlier commodity or run are not mixed into
            ' this ledger.
            st = "delete from PurchaseTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Column 2 of the Commo row is read as the opening quantity and column 3 as the start
            ' date; with no matching row ops stays 0 and startDat keeps whatever value it already
            ' held.
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            Dim dt As New DataSet
            Dim cou As Integer = adp.Fill(dt, "cha")
            Dim dsc As String = ""
            Dim uni As String = ""
            Dim ops As Double = 0
            If cou = 0 Then
            Else
                ' Val yields 0 for blank or non-numeric text, so a missing opening quantity
                ' becomes 0.
                ops = Val(dt.Tables("cha").Rows(0).Item(2).ToString)
                startDat = dt.Tables("cha").Rows(0).Item(3).ToString
            End If
            ' For CREAM only, the opening quantity is replaced by column 2 of its CommoLocation
            ' row, converted implicitly to Double rather than through Val.
            If cnam.Text = "CREAM" Then
                st = "select * from CommoLocation where Commodity='" & "CREAM" & "'"
                adp = New OleDbDataAdapter(st, cn)
                dt = New DataSet
                cou = adp.Fill(dt, "cha")
                If cou = 0 Then
                Else
                    ops = dt.Tables("cha").Rows(0).Item(2).ToString
                End If
            End If
            ' The opening balance goes on the receipt side, so the first running total includes
            ' it; uni is still empty here, so this row has a blank Unit.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                & " values('" & startDat & "','Opening Balance','','" & uni & "'," & ops & ")"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Substring tests are checked in order, so a name containing PANEER is never tested
            ' for GHEE or KHOA; each query sums pieces per cutting record, and "order by
            ' cdate(...),6" sorts by the converted date, then by the sixth selected column.
            If cnam.Text.Contains("PANEER") Then
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " _
                & " from PanCutMaster m, PanCutItem i where m.ID=i.ID and Commodity=? group by CuttingDate, Shift, Remark, Unit, m.ID " _
                & " order by cdate(CuttingDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            ElseIf cnam.Text.Contains("GHEE") Then
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " _
                & " from GheeCutMaster m, GheeCutItem i where m.ID=i.ID and Commodity=? group by CuttingDate, Shift, Remark, Unit, m.ID " _
                & " order by cdate(CuttingDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            ElseIf cnam.Text.Contains("KHOA") Then
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select CuttingDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " _
                & " from KhoaCutMaster m, KhoaCutItem i where m.ID=i.ID and Commodity=? group by CuttingDate, Shift, Remark, Unit, m.ID " _
                & " order by cdate(CuttingDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            ElseIf cnam.Text = "CREAM" Then
                ' CREAM production sums CreamRec over all ProductCream rows with no Commodity
                ' filter, and SiteName is stored in the Unit column.
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select BatchDate, 'Prod.ID-'&m.ID, Shift, m.Remark, SiteName, sum(CreamRec) " _
                & " from ProcessMaster m, ProductCream i where m.ID=i.ID " _
                & " group by BatchDate, Shift, m.Remark, SiteName, m.ID " _
                & " order by cdate(BatchDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' CREAM also receives purchase quantities, one row per purchase document.
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select Purchase_Date, 'Pur.No-'&m.PurchaseId, Buyer, VNo, Unit, sum(Qty) " _
                & " from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId and Commodity=? group by Purchase_Date, Buyer, VNo, Unit, m.PurchaseId " _
                & " order by cdate(Purchase_Date),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            Else
                ' Any other commodity takes its production from Production; the next query adds
                ' excess/short entries net of damage, so for example Pcs 10 with Damage 2 adds 8.
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select BatchDate, 'Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs) " _
                & " from ProcessMaster m, Production i where m.ID=i.ID and Commodity=? group by BatchDate, Shift, Remark, Unit, m.ID " _
                & " order by cdate(BatchDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select BatchDate, 'Excess/Short/Damage.Prod.ID-'&m.ID, Shift, Remark, Unit, sum(Pcs-Damage) " _
                & " from ProcessMaster m, ProductionExcSho i where m.ID=i.ID and Commodity=? group by BatchDate, Shift, Remark, Unit, m.ID " _
                & " order by cdate(BatchDate),6"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            End If

            ' Sale returns count as receipts; the four piece columns are added before summing.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select Return_Date, 'Sale.Return.No-'&m.SaleReturnNo, Buyer, VNo, HSN, sum(PC+FreePC+SamplePC+DisputePC) " _
                & " from SaleMasterProRetu m, SaleItemProRetu i where m.SaleReturnNo=i.SaleReturnNo and Commodity=? group by Return_Date, Buyer, VNo, HSN, m.SaleReturnNo " _
                & " order by cdate(Return_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()
            ' Crate returns are also receipts, summed from PC only.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                      & " select Return_Date, '(Crate)Return.No-'&m.ReturnID, Vehicle, VNo, DriverName, sum(PC) " _
                & " from SaleMasterRetu m, SaleItemRetu i where m.ReturnID=i.ReturnID and Commodity=? group by Return_Date, Vehicle, VNo, DriverName, m.ReturnID " _
                & " order by cdate(Return_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            ' Sales are the first issue rows; FreightPC is counted here on top of the four piece
            ' columns summed for returns.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                  & " select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, HSN, sum(PC+FreePC+SamplePC+DisputePC+FreightPC) " _
            & " from SaleMaster m, SaleItem i where m.Invoice=i.Invoice and Commodity=? group by Invoice_Date, Buyer, VNo, HSN, m.Invoice " _
            & " order by cdate(Invoice_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            ' Leakage per batch is issued; Unit fills both Issue_RefNo and Unit.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                     & " select BatchDate, 'Batch.No-'&m.ID, SiteName, Unit, Unit, sum(Pcs) " _
   & " from ProductionLeakMaster m, ProductionLeakItem i where m.ID=i.ID and i.Commodity=? group by BatchDate, SiteName, Unit, m.ID " _
   & " order by cdate(BatchDate),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            ' Reprocess and damage quantities are taken from the same transfer tables, so one
            ' transfer record can yield two issue rows here and below.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                      & " select TransferDate, '(Process)Transfer.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(ReProcessPC) " _
                & " from SaleMasterProRetuRec where Commodity=? group by TransferDate, TransferNo, Remark " _
                & " order by cdate(TransferDate),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                      & " select TransferDate, '(Expiry-ReProcess)Tr.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(ReProcessPC) " _
                & " from SaleMasterProExpiRec where Commodity=? group by TransferDate, TransferNo, Remark " _
                & " order by cdate(TransferDate),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                      & " select TransferDate, '(Damage)Transfer.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(DamagePC) " _
                & " from SaleMasterProRetuRec where Commodity=? group by TransferDate, TransferNo, Remark " _
                & " order by cdate(TransferDate),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                      & " select TransferDate, '(Expiry-Damage)Tr.No-'&TransferNo, TransferDate, TransferDate, Remark, sum(DamagePC) " _
                & " from SaleMasterProExpiRec where Commodity=? group by TransferDate, TransferNo, Remark " _
                & " order by cdate(TransferDate),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.ExecuteNonQuery()

            ' CREAM consumed by processing batches is issued as well.
            If cnam.Text = "CREAM" Then
                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                     & " select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " _
          & " from ProcessMaster m, ProcessItem i where m.Id=i.Id and Commodity=? group by BatchDate, Type, Shift, Unit, m.Id " _
          & " order by cdate(BatchDate),6"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
            End If

            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"

            ' Rows are grouped by the SDate text itself and ordered by its date value; on a date
            ' with no receipts the receipt sum is null, and Val turns it into 0.
            st = "select SDate, sum(Rece_Qty), sum(Issue_Qty) from PurchaseTemp group by SDate order by cdate(SDate)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet
            Dim cou1 As Integer
            cou1 = adp.Fill(ds1, "cha")

            Dim ledgg() As ledg2
            ' ReDim gives cou1+1 slots; the loops only fill and read the first cou1, one per date
            ' group.
            ReDim ledgg(cou1)

            For i = 0 To cou1 - 1
                ledgg(i) = New ledg2
                ledgg(i).fd0 = ds1.Tables("cha").Rows(i).Item(0).ToString
                ledgg(i).fd1 = ""
                ledgg(i).fd2 = ""
                ledgg(i).fd3 = ""
                ledgg(i).fd4 = ""
                ' The quantities are formatted as whole numbers with "0"; the text columns are
                ' left blank because only daily totals are kept.
                ledgg(i).fd5 = Format((Val(ds1.Tables("cha").Rows(i).Item(1).ToString)), "0")
                ledgg(i).fd6 = 0
                ledgg(i).fd7 = ""
                ledgg(i).fd8 = ""
                ledgg(i).fd9 = ""
                ledgg(i).fd10 = Format((Val(ds1.Tables("cha").Rows(i).Item(2).ToString)), "0")
                ledgg(i).fd11 = 0
                ledgg(i).fd12 = 0
                ledgg(i).fd13 = 0
            Next
            ' fd6 carries cumulative receipts, fd11 cumulative issues and fd12 their difference;
            ' for example day 1 with 50 in and 0 out gives 50, 0, 50, and day 2 with 20 in and 30
            ' out gives 70, 30, 40.
            For i = 0 To cou1 - 1
                If i = 0 Then
                    ledgg(i).fd6 = ledgg(i).fd6 + ledgg(i).fd5
                Else
                    ledgg(i).fd6 = ledgg(i - 1).fd6 + ledgg(i).fd5
                End If
                If i = 0 Then
                    ledgg(i).fd11 = ledgg(i).fd11 + ledgg(i).fd10
                Else
                    ledgg(i).fd11 = ledgg(i - 1).fd11 + ledgg(i).fd10
                End If
                ledgg(i).fd12 = ledgg(i).fd6 - ledgg(i).fd11
            Next

            ' The detailed rows are discarded here; only the per-date summary rows built above are
            ' written back.
            st = "delete from PurchaseTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i = 0 To cou1 - 1
                ' This positional insert depends on PurchaseTemp's column order matching these
                ' fifteen values; the date and numbers are concatenated straight into the SQL
                ' text.
                st = "INSERT INTO PurchaseTemp VALUES('" & ledgg(i).fd0 & "','" & ledgg(i).fd1 & "','" & ledgg(i).fd2 & "','" & ledgg(i).fd3 & "','" & ledgg(i).fd4 & "'," & ledgg(i).fd5 & "," & ledgg(i).fd6 & ",'" & ledgg(i).fd7 & "','" & ledgg(i).fd8 & "','" & ledgg(i).fd9 & "'," & ledgg(i).fd10 & "," & ledgg(i).fd11 & "," & ledgg(i).fd12 & "," & ledgg(i).fd13 & ",'')"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next

            ' Every row is stamped with the commodity name; r receives the count of rows updated.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Note1", cnam.Text)
            r = cmd.ExecuteNonQuery()

            ' The Unit column of every row is overwritten with the period label taken from the two
            ' date pickers.
            st = "update PurchaseTemp set Unit=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Unit", "Period :   " & dp1.Text & "  to  " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' The period filter is applied only now, so the first row shown already carries
            ' running totals built from the opening balance and all earlier dates.
            st = "select * from PurchaseTemp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate),SLNO"


            ' stPrint and Type are assigned before the report form is created and shown.
            stPrint = st
            Type = "itemLedger"
            Dim RK As New RepotPRINT

            RK.Show()


        Catch ex As Exception
            ' Any failure, including a bad date or a failed SQL statement, ends up here with the
            ' full exception text.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' Show does not wait for the report form to close, so the connection is closed as soon
            ' as Show returns.
            cn.Close()
        End Try
    End Sub

End Class
