' Builds a stock ledger for one item at one site and hands it to a report form. The click handler
' clears the shared PurchaseTemp table and writes an opening-balance row into it. It then copies
' receipt rows (purchases, returns, expiries, transfers in) and issue rows (process batches,
' transfers out, purchase returns) into the same table. It reads everything back in date order,
' computes running receipt, issue and balance columns, and rewrites the table. Finally it stores a
' date-filtered query in stPrint and sets Type before opening RepotPRINT. Both cn and PurchaseTemp
' are shared, so the steps must run in this order.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Drawing.Printing
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item comes from cnam and site from God. Both must be filled and not "NA". The four blocked
    ''' items below are refused, and the user is sent to their production screens.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If (God.Text = "" Or God.Text = "NA" Or cnam.Text = "" Or cnam.Text = "NA") Then
            MsgBox("Empty Item/Site.")
            Exit Sub
        End If

        ' These checks compare exact text, so a different case or extra spaces get past them.
        If (cnam.Text = "SKIM MILK") Then
            MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
            Exit Sub
        End If
        If (cnam.Text = "LOOSE KHOA") Then
            MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
            Exit Sub
        End If
        If (cnam.Text = "LOOSE GHEE") Then
            MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
            Exit Sub
        End If

        If (cnam.Text = "LOOSE PANEER") Then
            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
            Exit Sub
        End If
        Dim da As New DataSet
        Try
            ' The connection is opened only if closed. The Finally block closes it whether the
            ' ledger is built or an error occurs.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' PurchaseTemp is reused as a scratch table, so rows left from an earlier run are
            ' removed before anything is added.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Site, opening quantity, start date and base unit are read from columns 0, 2, 3 and
            ' 4. If several rows match, the last one's values win. If none match, the opening row
            ' gets an empty site, zero quantity and unit "", and startDat keeps whatever value it
            ' already had.
            st = "select * from CommoLocation where Commodity=? and SiteName=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            adp.SelectCommand.Parameters.AddWithValue("@SiteName", God.Text)
            Dim Dh As New DataSet
            Dim rowCount As Integer = adp.Fill(Dh, "cha")
            Dim site As String = ""
            Dim bUnit = ""
            Dim opnQty As Double = 0
            For i As Integer = 0 To rowCount - 1
                site = Dh.Tables("cha").Rows(i).Item(0).ToString
                opnQty = Val(Dh.Tables("cha").Rows(i).Item(2).ToString)
                startDat = Dh.Tables("cha").Rows(i).Item(3).ToString
                bUnit = Dh.Tables("cha").Rows(i).Item(4).ToString
            Next
            ' The opening balance goes in as the first receipt row, labelled "O/B::" plus the
            ' site. OleDb binds the ? markers by position, so the parameters must be added in
            ' column order, whatever their names.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
" values(?,?,'',?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' If startDat is Nothing, an empty string is stored instead.
            cmd.Parameters.AddWithValue("@SDate", If(startDat, ""))
            cmd.Parameters.AddWithValue("@Rece_Desc", "O/B::" & site)
            cmd.Parameters.AddWithValue("@Unit", bUnit)
            cmd.Parameters.AddWithValue("@Rece_Qty", opnQty)
            cmd.ExecuteNonQuery()

            ' Each receipt source is grouped per document, date and unit, so one row is written
            ' per purchase, return or expiry transfer with its summed quantity. These rows fill
            ' the Rece_* columns; issue sources below fill the Issue_* columns.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
" select Purchase_Date, 'Pur.No-'&m.PurchaseId, Buyer, VNo, Unit, sum(Qty) " & _
" from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId and Commodity=? and SiteName=? group by Purchase_Date, Buyer, VNo, Unit, m.PurchaseId " & _
" order by cdate(Purchase_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
" select TransferDate, 'TransferNo-'&m.TransferNo, SiteName, Commodity, Unit, sum(Qty) " & _
" from MilkCollectReturn m where Commodity=? and SiteName=? group by TransferDate, SiteName, Commodity, Unit, m.TransferNo " & _
" order by cdate(TransferDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
" select TransferDate, 'Expiry-Tran.No.-'&m.TransferNo, SiteName, Commodity, Unit, sum(Qty) " & _
" from MilkCollectExpiry m where Commodity=? and SiteName=? group by TransferDate, SiteName, Commodity, Unit, m.TransferNo " & _
" order by cdate(TransferDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()
            ' Transfers in match the site against ToSite, not SiteName. The same SiteToSite tables
            ' are used later with FromSite for transfers out.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
" select TransferDate, 'Tran.No-'&m.Id, 'Transfer-In', m.ID, Unit, sum(Qty) " & _
" from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID and Commodity=? and ToSite=? group by TransferDate, Unit, m.ID " & _
" order by cdate(TransferDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@ToSite", God.Text)
            cmd.ExecuteNonQuery()

            ' Process batches are read from both ProcessItem and ProcessItemOther. A batch with
            ' lines in both tables therefore gives two issue rows.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
" select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " & _
" from ProcessMaster m, ProcessItem i where m.Id=i.Id and Commodity=? and SiteName=? group by BatchDate, Type, Shift, Unit, m.Id " & _
" order by cdate(BatchDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
" select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " & _
" from ProcessMaster m, ProcessItemOther i where m.Id=i.Id and Commodity=? and SiteName=? group by BatchDate, Type, Shift, Unit, m.Id " & _
" order by cdate(BatchDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
" select TransferDate, 'Tran.No-'&m.ID, 'Transfer-out', m.ID, Unit, sum(Qty) " & _
" from SiteToSiteMaster m, SiteToSiteItem i where m.Id=i.Id and Commodity=? and FromSite=? group by TransferDate, Unit, m.Id " & _
" order by cdate(TransferDate),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@FromSite", God.Text)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " & _
" select Return_Date, 'Pur.Return No-'&m.ReturnId, Buyer, VNo, Unit, sum(Qty) " & _
" from PurchaseMasterRetu m, PurchaseItemRetu i where m.ReturnId=i.ReturnId and Commodity=? and SiteName=? group by Return_Date, Buyer, VNo, Unit, m.ReturnId " & _
" order by cdate(Return_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
            cmd.Parameters.AddWithValue("@SiteName", God.Text)
            cmd.ExecuteNonQuery()

            ' Rows are read back sorted by date, with SLNO breaking ties between rows of the same
            ' date. This sort sets the order used by the running totals below.
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dt As New DataSet
            Dim ledgCount As Integer = adp.Fill(dt, "cha")
            ' The array holds ledgCount + 1 slots. Only indexes 0 to ledgCount - 1 are filled and
            ' used.
            Dim ledger(ledgCount) As ledg
            For i As Integer = 0 To ledgCount - 1
                ledger(i) = New ledg
                ledger(i).fd0 = dt.Tables("cha").Rows(i).Item(0).ToString
                ledger(i).fd1 = dt.Tables("cha").Rows(i).Item(1).ToString
                ledger(i).fd2 = dt.Tables("cha").Rows(i).Item(2).ToString
                ledger(i).fd3 = dt.Tables("cha").Rows(i).Item(3).ToString
                ledger(i).fd4 = dt.Tables("cha").Rows(i).Item(4).ToString
                ' Receipt quantity (column 5) and issue quantity (column 10) are shown with three
                ' decimals. Val turns a blank into 0, so "" becomes "0.000".
                ledger(i).fd5 = Format(Val(dt.Tables("cha").Rows(i).Item(5).ToString), "0.000")
                ledger(i).fd6 = dt.Tables("cha").Rows(i).Item(6).ToString
                ledger(i).fd7 = dt.Tables("cha").Rows(i).Item(7).ToString
                ledger(i).fd8 = dt.Tables("cha").Rows(i).Item(8).ToString
                ledger(i).fd9 = dt.Tables("cha").Rows(i).Item(9).ToString
                ledger(i).fd10 = Format(Val(dt.Tables("cha").Rows(i).Item(10).ToString), "0.000")
                ledger(i).fd11 = dt.Tables("cha").Rows(i).Item(11).ToString
                ledger(i).fd12 = dt.Tables("cha").Rows(i).Item(12).ToString
                ledger(i).fd13 = dt.Tables("cha").Rows(i).Item(13).ToString
            Next
            ' Columns 6 and 11 become cumulative receipts and cumulative issues. Each row adds its
            ' own quantity to the previous row's total; the first row adds to its own stored
            ' value.
            For i As Integer = 0 To ledgCount - 1
                If i = 0 Then
                    ledger(i).fd6 = ledger(i).fd6 + ledger(i).fd5
                Else
                    ledger(i).fd6 = ledger(i - 1).fd6 + ledger(i).fd5
                End If
                If i = 0 Then
                    ledger(i).fd11 = ledger(i).fd11 + ledger(i).fd10
                Else
                    ledger(i).fd11 = ledger(i - 1).fd11 + ledger(i).fd10
                End If
                ' The balance is cumulative receipts minus cumulative issues. Example: opening 10,
                ' then receipt 5, then issue 3, starting from zero totals. Receipts run 10, 15,
                ' 15; issues run 0, 0, 3; balances are 10, 15, 12.
                ledger(i).fd12 = ledger(i).fd6 - ledger(i).fd11
            Next
            ' The table is emptied again so the computed rows replace the raw ones rather than
            ' sitting beside them.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For i As Integer = 0 To ledgCount - 1
                ' A positional insert with no column list. It needs PurchaseTemp to have exactly
                ' 15 columns in the same order as fd0 to fd13, with the last one set to ''.
                st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@fd0", ledger(i).fd0)
                cmd.Parameters.AddWithValue("@fd1", ledger(i).fd1)
                cmd.Parameters.AddWithValue("@fd2", ledger(i).fd2)
                cmd.Parameters.AddWithValue("@fd3", ledger(i).fd3)
                cmd.Parameters.AddWithValue("@fd4", ledger(i).fd4)
                cmd.Parameters.AddWithValue("@fd5", ledger(i).fd5)
                cmd.Parameters.AddWithValue("@fd6", ledger(i).fd6)
                cmd.Parameters.AddWithValue("@fd7", ledger(i).fd7)
                cmd.Parameters.AddWithValue("@fd8", ledger(i).fd8)
                cmd.Parameters.AddWithValue("@fd9", ledger(i).fd9)
                cmd.Parameters.AddWithValue("@fd10", ledger(i).fd10)
                cmd.Parameters.AddWithValue("@fd11", ledger(i).fd11)
                cmd.Parameters.AddWithValue("@fd12", ledger(i).fd12)
                cmd.Parameters.AddWithValue("@fd13", ledger(i).fd13)
                cmd.ExecuteNonQuery()
            Next

            ' Every row gets the same heading text: item, site and the period from dp1 and dp2.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Note1", cnam.Text & ", " & God.Text & "     (Period :   " & dp1.Text & "  to  " & dp2.Text & ")")
            r = cmd.ExecuteNonQuery()

            ' The period filter is applied only here, after the totals are computed. The first row
            ' shown in the period therefore already carries the balance from all earlier
            ' movements.
            st = "select * from PurchaseTemp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate),SLNO"
            stPrint = st
            ' stPrint and Type are set before RepotPRINT is created. This passes the query and
            ' report kind to that form.
            Type = "itemLedger"
            Dim RepotPRINT As New RepotPRINT()
            RepotPRINT.Show()


        Catch ex As Exception
            ' Any failure in the steps above shows the full exception text. PurchaseTemp may then
            ' be left partly filled until the next run clears it.
            MsgBox(" Selection Error" & ex.ToString)
        Finally : cn.Close()
        End Try
    End Sub

End Class
End Namespace
