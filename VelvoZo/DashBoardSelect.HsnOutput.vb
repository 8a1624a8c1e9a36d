' Three button handlers each rebuild the SalePrint table for the invoice-date range in dp1 and
' dp2, show it in dg1 and open a RepotPRINT window. Each clears SalePrint, copies the joined
' SaleItem and SaleMaster rows, writes the range into Remark, drops rows by their GST amounts,
' then overwrites BuyerGST and BuyerAddress from Ledger, matched on buyer name. The handlers
' differ only in which rows survive: Button14 keeps rows whose three GST amounts are all zero,
' Button16 keeps taxed rows with a non-empty buyer GST, and Button15 keeps taxed rows with an
' empty one. They share the form-level cn, st, cmd, adp, dsDepo, r, Type and stPrint. The steps
' must run in this order because each statement works on what the one before left in SalePrint.
Imports System.Data.OleDb


Partial Public Class DashBoardSelect
    Inherits System.Windows.Forms.Form

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            ' The connection is opened only when closed, but the Finally block closes it on every
            ' exit, so it ends closed even if it was open on entry.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Emptying SalePrint first means the grid and report hold only this run's rows;
            ' without it, rows from earlier runs would pile up.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into SalePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"
            ' With no column list, SaleMaster's columns and this list fill, as in Access, the
            ' SalePrint columns of the same names. CRATE stores CRATE+Box, and MRP is copied into
            ' the four PreDue/Rece columns.
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  mm.Invoice=ii.Invoice"
            ' The join on Invoice gives one row per sold item. CDate on both sides makes Between
            ' compare dates, not text, and it includes both end dates; picker text that CDate
            ' cannot read raises an error handled in the Catch below.
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Every row gets the same Remark: the two picker texts joined by "  To  ".
            st = "update SalePrint  set Remark='" & dp1.Text & "  To  " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' not(...) deletes any row with a nonzero GST amount, so only untaxed lines remain;
            ' for example, a row with CGSTAmt 9, SGSTAmt 9 and IGSTAmt 0 is deleted.
            st = "delete from SalePrint where not(CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim i As Integer
            st = "select * from Ledger"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New System.Data.DataSet
            ' n is the number of Ledger rows. Columns are read by position (1 as buyer name, 6 as
            ' address, 15 as GST number), so a change in Ledger's column order changes what gets
            ' copied.
            Dim n As Integer = adp.Fill(ds, "cha")
            Dim address As String
            Dim name, gst As String
            For i = 0 To n - 1
                name = ds.Tables("cha").Rows(i).Item(1).ToString
                address = ds.Tables("cha").Rows(i).Item(6).ToString
                gst = ds.Tables("cha").Rows(i).Item(15).ToString
                ' OleDb binds ? markers by position, not by parameter name, so the three
                ' AddWithValue calls must stay in GST, address, buyer order. Every SalePrint row
                ' whose Buyer equals this Ledger name is updated.
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", gst)
                cmd.Parameters.AddWithValue("@BuyerAddress", address)
                cmd.Parameters.AddWithValue("@Buyer", name)
                Dim k As Integer = cmd.ExecuteNonQuery()
            Next
            ' Type and stPrint are left in shared fields before RepotPRINT is created; stPrint
            ' holds the full-row query, sorted by date and then invoice.
            Type = "BillGstOutComm"
            st = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            stPrint = st
            ' format(...,'0.00') turns each amount into two-decimal text, and TotalGST adds the
            ' three amounts first; for example, SGST 9 + CGST 9 + IGST 0 gives "18.00".
            st = "Select Buyer, BuyerGST, Invoice_Date, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            ' Fill returns the number of rows loaded, and that count is shown in co.
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' The report window opens without blocking, after the grid has been filled.
            Dim rp1 As New RepotPRINT()
            rp1.Show()
        Catch ex As Exception
            ' Any failure in the steps above, including bad date text, ends up here with the full
            ' exception text; steps that already ran are not undone.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into SalePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"
            ' This run differs from Button14 in the extra BuyerGST<>'' test. It applies to the
            ' value in the joined source rows before the Ledger pass below replaces it. A Null
            ' BuyerGST fails both this test and Button15's BuyerGST='', so such rows appear in
            ' neither report.
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  mm.Invoice=ii.Invoice and BuyerGST<>''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update SalePrint  set Remark='" & dp1.Text & "  To  " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' This reverses Button14's filter: only rows with all three amounts zero are deleted,
            ' so taxed lines remain; for example, CGST 0, SGST 0, IGST 18 stays.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim i As Integer
            st = "select * from Ledger"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New System.Data.DataSet
            Dim n As Integer = adp.Fill(ds, "cha")
            Dim address As String
            Dim name, gst As String
            For i = 0 To n - 1
                name = ds.Tables("cha").Rows(i).Item(1).ToString
                address = ds.Tables("cha").Rows(i).Item(6).ToString
                gst = ds.Tables("cha").Rows(i).Item(15).ToString
                ' As in Button14, Ledger values replace BuyerGST after the filter above has
                ' already chosen the rows, so the grid can show a GST number that differs from the
                ' one that was tested.
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", gst)
                cmd.Parameters.AddWithValue("@BuyerAddress", address)
                cmd.Parameters.AddWithValue("@Buyer", name)
                Dim k As Integer = cmd.ExecuteNonQuery()
            Next
            Type = "BillGstOutComm"
            st = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            stPrint = st
            st = "Select Buyer, BuyerGST, Invoice_Date, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim rp1 As New RepotPRINT()
            rp1.Show()
        Catch ex As Exception
            ' The same message and full exception text as Button14 are shown; rows already written
            ' to SalePrint stay there.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into SalePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"
            ' Only rows whose BuyerGST is exactly an empty string are copied; Null or non-empty
            ' values are left out.
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND  mm.Invoice=ii.Invoice and BuyerGST=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update SalePrint  set Remark='" & dp1.Text & "  To  " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The same taxed-only filter as Button16, applied here to sales whose buyer GST was
            ' empty.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim i As Integer
            st = "select * from Ledger"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New System.Data.DataSet
            Dim n As Integer = adp.Fill(ds, "cha")
            Dim address As String
            Dim name, gst As String
            For i = 0 To n - 1
                name = ds.Tables("cha").Rows(i).Item(1).ToString
                address = ds.Tables("cha").Rows(i).Item(6).ToString
                gst = ds.Tables("cha").Rows(i).Item(15).ToString
                ' The same positional binding as in Button14, so the parameter order must match
                ' the order of the ? markers.
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", gst)
                cmd.Parameters.AddWithValue("@BuyerAddress", address)
                cmd.Parameters.AddWithValue("@Buyer", name)
                Dim k As Integer = cmd.ExecuteNonQuery()
            Next
            Type = "BillGstOutComm"
            st = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            stPrint = st
            ' This grid query is the same as in the other two handlers, so its columns are
            ' identical across all three reports.
            st = "Select Buyer, BuyerGST, Invoice_Date, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim rp1 As New RepotPRINT()
            rp1.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            ' The connection is closed here whether the handler succeeded or not.
            cn.Close()
        End Try

    End Sub
End Class
