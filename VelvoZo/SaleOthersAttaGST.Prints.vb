' Event handlers that fill scratch print tables from the sale, item and per-ledger tables and then
' open report windows, plus handlers that recalculate amount fields on the form. Each print
' handler opens the shared connection cn if it is closed and empties its staging table (SalePrint
' or WheatLedgerPrint). It then copies rows in with insert-select or row-by-row inserts and
' patches note and total columns with updates. Finally it sets the shared Type and stPrint before
' creating the report form. The period always comes from the text of dp1 and dp2, which the
' database converts with cdate, and every print handler closes cn in its Finally block.
Imports System.Data
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Security.Cryptography

Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel.ByteConverter
Partial Public Class SaleOthersAttaGST

    Inherits System.Windows.Forms.Form

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim frmRpt As RepotPRINT
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' SalePrint is shared by several reports, so it is emptied first and the report sees
            ' only the rows this run inserts.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Pairs each SaleItem row with its SaleMaster row inside the period. OleDb parameters
            ' are positional, so the two AddWithValue calls must stay in the order of the ? marks.
            st = "insert into SalePrint select mm.*, Commodity, HSN, KgBag, BagS, Qty, Rate, Amount, BatchNo from SaleItem ii,SaleMaster mm where  cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Note1 gets the period text. Note2 joins LA1's text to the invoice number padded to
            ' four digits, so a prefix "INV-" with invoice 7 gives "INV-0007".
            st = "update SalePrint  set Note1=?,Note2=?&Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.Parameters.AddWithValue("?", LA1.Text)

            cmd.ExecuteNonQuery()

            ' Type and stPrint are assigned before RepotPRINT is created.
            Type = "BillDet"
            st = "select * from SalePrint"
            stPrint = st
            frmRpt = New RepotPRINT
            frmRpt.Show()

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmRpt As CashMemo_PRINT
        Try
            Dim b, i As Integer, sCd As String, commName As String

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
            ' Copies every item of one invoice with its master fields. MRP fills the four trailing
            ' due and received columns; PreDueCrt and PreDueAmt are overwritten below.
            st = "insert into SalePrint select mm.*, Commodity, HSN, CRATE , Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"

            cmd = New OleDbCommand(st, cn)
            ' A non-numeric invoice box makes CDbl throw into the outer Catch after SalePrint has
            ' already been emptied, so nothing is printed.
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            ' w is cleared and then nct is called with the whole-rupee part of fAmt, e.g.
            ' Int(Val("1051.75")) = 1051. The text left in w becomes "INR ... Only.". Only the
            ' exact text "0" skips this; "0.00" still goes through nct.
            w = ""
            Dim rupP As String
            rupP = ""
            If fAmt.Text = "0" Then
            Else
                nct(Int(Val(fAmt.Text)))
                rupP = "INR " & w & " Only."
            End If
            st = "update SalePrint  set Note1=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", rupP)

            cmd.ExecuteNonQuery()
            ' Each inner Try turns a blank or non-numeric due box into 0 instead of ending the
            ' print.
            Try
                st = "update SalePrint  set PreDueCrt=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", CDbl(dCrt.Text))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                st = "update SalePrint  set PreDueCrt=0"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End Try
            Try
                st = "update SalePrint  set PreDueAmt=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", CDbl(dAmt.Text))
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                st = "update SalePrint  set PreDueAmt=0"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End Try
            ' One row comes back per item, so a commodity sold on several lines is handled several
            ' times with the same result.
            st = "select Commodity from SalePrint order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim r As Integer = adp.Fill(ds1, "cha")
            sCd = ""
            b = 0
            For i = 0 To r - 1
                commName = ds1.Tables("cha").Rows(i).Item(0).ToString
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commName)
                Dim ds As New DataSet
                Dim rp As Integer = adp.Fill(ds, "cha")
                ' When a commodity has no Commo row, sCd and b are cleared, so b is 0 for that
                ' commodity.
                sCd = ""
                b = 0
                If rp <> 0 Then
                    sCd = ds.Tables("cha").Rows(0).Item(9).ToString
                    b = ds.Tables("cha").Rows(0).Item(11).ToString
                End If
                ' b is spliced into the SQL, and Amount becomes PC minus b times Crate. For
                ' example, PC 120, b 2 and Crate 5 give 110. With no Commo row, Amount equals PC.
                st = "update SalePrint  set Amount=PC-" & b & "*Crate where  Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commName)
                cmd.ExecuteNonQuery()
            Next
            Type = "salebill"

            st = "select * from SalePrint"
            stPrint = st
            ' PrintFlag and the shared query are set before CashMemo_PRINT is created.
            PrintFlag = 1
            frmRpt = New CashMemo_PRINT
            frmRpt.Show()

        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub skgBag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sTy.SelectedIndexChanged
        ' Only the exact item text "ATTA - 1 Kg Pkt" gets 2.5 percent CGST and 2.5 percent SGST;
        ' every other choice sets both to 0.
        If sTy.Text = "ATTA - 1 Kg Pkt" Then
            CGSTrat.Text = 2.5
            SGSTrat.Text = 2.5
        Else
            CGSTrat.Text = 0
            SGSTrat.Text = 0
        End If
    End Sub

    Private Sub bNam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.TextChanged
        ' For "Direct Sale", lna keeps whatever it held before.
        If bNam.Text <> "Direct Sale" Then lna.Text = bNam.Text
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frmRpt As RepotPRINT
        Try
            Type = "BillDue"
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The inner distinct select keeps one row per invoice, so an invoice's NetAmt is
            ' counted once and not once per item line. Cash-ledger and Direct Sale invoices are
            ' excluded before summing per buyer.
            st = "insert into SalePrint(Buyer,NetAmt) select Buyer,sum(NetAmt) from (select distinct mm.Invoice,Buyer,NetAmt from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice and Ledger<>'Cash' AND Buyer<>'Direct Sale') as t  group by Buyer"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()



            st = "select Buyer,NetAmt from SalePrint order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rCount As Integer = adp.Fill(ds, "cha")
            Dim nam As String, lCode As Integer
            Dim amt, balAmt As Double
            For i As Integer = 0 To rCount - 1
                nam = ds.Tables("cha").Rows(i).Item(0).ToString
                amt = ds.Tables("cha").Rows(i).Item(1).ToString
                ' LedgerId returning 0 means no ledger was found. That buyer keeps only Buyer and
                ' NetAmt in SalePrint and a message is shown.
                lCode = LedgerId(nam)
                If lCode = 0 Then
                    MsgBox(nam & " invalid Ledger.")
                Else
                    If cn.State = ConnectionState.Closed Then
                        cn.Open()
                    End If

                    ' LedgerPrint is rebuilt on each pass, so after the loop it holds the entries
                    ' of the last buyer with a valid ledger. If that buyer had no entries, it
                    ' holds a single blank row dated at the period end.
                    st = "delete from LedgerPrint"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                    ' The buyer's ledger table is named L followed by the ledger id, so the id is
                    ' concatenated into the SQL and cannot be a parameter.
                    st = "insert into LedgerPrint " & "SELECT * from L" & lCode & " where cdate(vDate) between cdate(?) and cdate(?)  order by cdate(vDate)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dp1.Text)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    r = cmd.ExecuteNonQuery()
                    If r = 0 Then
                        st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,?,'','','',0,0,'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", dp2.Text)
                        cmd.ExecuteNonQuery()
                    End If

                    Dim dsf As DataSet
                    Dim Tgr, Opn, amtLess, Openlss As Double

                    dsf = New DataSet
                    Openlss = 0
                    Opn = 0
                    Dim dsO As New DataSet

                    dsf = New DataSet
                    st = "SELECT * from L" & lCode & " where cdate(vDate) between cdate(?) and cdate(?)"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                    r = adp.Fill(dsf, "INV")
                    Tgr = 0
                    amtLess = 0

                    ' Column 5 is summed into Tgr and column 6 into amtLess. Opn and Openlss stay
                    ' 0 in this handler, so the additions below change nothing.
                    For ii As Integer = 0 To r - 1
                        Tgr = Tgr + Val(dsf.Tables("INV").Rows(ii).Item(5).ToString)
                        amtLess = amtLess + Val(dsf.Tables("INV").Rows(ii).Item(6).ToString)

                    Next
                    Tgr = Tgr + Opn
                    amtLess = amtLess + Openlss
                    balAmt = amt - amtLess
                    ' The balance is the buyer's billed total minus the column-6 sum for the
                    ' period. For example, 5000 billed and 3200 in column 6 give Amount 1800. The
                    ' numbers are written into the SQL as text.
                    st = "Update SalePrint set NetAmt=" & amt & ",LessAmt=" & amtLess & ",Amount=" & balAmt & " where Buyer=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", nam)
                    cmd.ExecuteNonQuery()

                End If

            Next
            ' Every row gets the same remark and the period text in BrandName.
            st = "update SalePrint set Remark='Dues from Rice-Party in the Period',BrandName=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            Type = "BillDue"
            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            frmRpt = New RepotPRINT
            frmRpt.Show()
        Catch ex As Exception
            ' The message is shown for any failure in this handler, not only for duplicates.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub newPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPrint.Click
        Dim frmRpt As RepotPRINT
        ' Both checks run before the connection is opened, so an empty or unknown buyer touches no
        ' table.
        If bNam.Text = "" Then
            MsgBox("Empty Buyer.")
            Exit Sub
        End If
        Dim lCode As Integer = LedgerId(bNam.Text)
        If lCode = 0 Then
            MsgBox("Select Ledger Correctly.")
            Exit Sub
        End If

        Dim dss As New DataSet

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from WheatLedgerPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Dim dsf As DataSet
            Dim Tgr, Opn, amtLess, Openlss As Double
            Dim Dcr As String, ledType As String

            dsf = New DataSet
            Openlss = 0
            Opn = 0
            ' Columns 8 and 9 of the buyer's Ledger row give the opening amounts. With no such
            ' row, both stay 0.
            st = "select * from Ledger where LName=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim dsO1 As New DataSet
            r = adp.Fill(dsO1, "cha")
            If r <> 0 Then
                ledType = dsO1.Tables("cha").Rows(0).Item(7).ToString
                Opn = Val(dsO1.Tables("cha").Rows(0).Item(8).ToString)
                Openlss = Val(dsO1.Tables("cha").Rows(0).Item(9).ToString)
            End If
            dsf = New DataSet

            ' Entries dated before the period start are summed with the opening amounts to give
            ' the balance brought forward.
            st = "SELECT * from L" & lCode & " where cdate(vDate)< cdate(?)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            r = adp.Fill(dsf, "INV")
            Tgr = 0
            amtLess = 0

            For i As Integer = 0 To r - 1

                Tgr = Tgr + Val(dsf.Tables("INV").Rows(i).Item(5).ToString)
                amtLess = amtLess + Val(dsf.Tables("INV").Rows(i).Item(6).ToString)

            Next
            Tgr = Tgr + Opn
            amtLess = amtLess + Openlss
            ' A positive difference is a Cr balance and anything else is Dr. For example, Tgr
            ' 10000 and amtLess 12500 give dd −2500, which becomes Dr 2500. A zero difference
            ' becomes Dr 0.
            Dim dd As Double = Tgr - amtLess
            Dcr = ""
            Dim Dr, Cr As Double

            Cr = 0
            Dr = 0
            If dd > 0 Then
                Dcr = "Cr"
                Cr = dd
            Else
                Dcr = "Dr"
                Dr = Math.Abs(dd)
            End If

            st = "SELECT * from L" & lCode & "  where cdate(vDate) between cdate(?) and cdate(?) order by cdate(vDate),vNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim rn As Integer = adp.Fill(ds, "cha")

            ' Slot 0 holds the opening line and slots 1 to rn hold the period entries in date and
            ' voucher order.
            Dim cLedg(rn + 1) As ledg

            cLedg(0) = Nothing
            cLedg(0).fd0 = 0
            cLedg(0).fd1 = dp1.Text
            cLedg(0).fd2 = Dcr
            cLedg(0).fd3 = bNam.Text
            cLedg(0).fd4 = Dcr
            ' On the opening line Cr goes in fd5 and Dr in fd6, matching the column 5 and column 6
            ' sides of the entries, so the running balance can treat every slot alike.
            cLedg(0).fd5 = Cr
            cLedg(0).fd6 = Dr
            cLedg(0).fd7 = "Opening Balance"
            cLedg(0).fd8 = 0
            cLedg(0).fd9 = ""
            cLedg(0).fd10 = 0
            cLedg(0).fd11 = 0

            For i As Integer = 0 To rn - 1
                cLedg(i + 1) = Nothing
                cLedg(i + 1).fd0 = ds.Tables("cha").Rows(i).Item(0).ToString
                cLedg(i + 1).fd1 = ds.Tables("cha").Rows(i).Item(1).ToString
                cLedg(i + 1).fd2 = ds.Tables("cha").Rows(i).Item(2).ToString
                cLedg(i + 1).fd3 = ds.Tables("cha").Rows(i).Item(3).ToString
                cLedg(i + 1).fd4 = ds.Tables("cha").Rows(i).Item(4).ToString
                ' Both amounts are stored as text with three decimals, and text that is not a
                ' number becomes 0.000.
                cLedg(i + 1).fd5 = Format(Val(ds.Tables("cha").Rows(i).Item(5).ToString), "0.000")
                cLedg(i + 1).fd6 = Format(Val(ds.Tables("cha").Rows(i).Item(6).ToString), "0.000")
                cLedg(i + 1).fd7 = ds.Tables("cha").Rows(i).Item(7).ToString
                'Quantity by Bag Kg
                cLedg(i + 1).fd8 = 0
                ' The voucher number from column 0 is spliced into the SQL to find the vehicle and
                ' the crate and piece totals of sale invoices carrying that voucher number.
                ' Without a match, the slot gets a blank vehicle and zero totals.
                st = "select  Vehicle, sum(Crate), sum(PC) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice  and VNo=" & cLedg(i + 1).fd0 & " group by Vehicle"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1 As New DataSet
                Dim rp As Integer = adp.Fill(ds1, "cha")
                If rp <> 0 Then
                    cLedg(i + 1).fd9 = ds1.Tables("cha").Rows(0).Item(0).ToString
                    cLedg(i + 1).fd10 = ds1.Tables("cha").Rows(0).Item(1).ToString
                    cLedg(i + 1).fd11 = ds1.Tables("cha").Rows(0).Item(2).ToString
                Else
                    cLedg(i + 1).fd9 = ""
                    cLedg(i + 1).fd10 = 0
                    cLedg(i + 1).fd11 = 0
                End If
            Next
            ' fd8 is a running balance. For example, an opening Cr 500 gives 500, and a following
            ' entry with fd5 0 and fd6 200 gives 300.
            For i As Integer = 0 To rn
                If i = 0 Then
                    cLedg(i).fd8 = cLedg(i).fd5 - cLedg(i).fd6
                Else
                    cLedg(i).fd8 = cLedg(i - 1).fd8 + cLedg(i).fd5 - cLedg(i).fd6
                End If
            Next

            For i As Integer = 0 To rn
                ' Numeric fields are concatenated into the SQL while the text fields go through ?
                ' marks. The five AddWithValue calls must stay in the order date, name, address,
                ' fd7 and vehicle to match those marks and the column order of WheatLedgerPrint.
                st = "INSERT INTO WheatLedgerPrint VALUES(?,?,?,?," & cLedg(i).fd0 & ",?," & cLedg(i).fd10 & "," & cLedg(i).fd11 & "," & cLedg(i).fd5 & "," & cLedg(i).fd6 & "," & cLedg(i).fd8 & ",'','','','')"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cLedg(i).fd1)
                cmd.Parameters.AddWithValue("?", bNam.Text)
                cmd.Parameters.AddWithValue("?", bAdd.Text)
                cmd.Parameters.AddWithValue("?", cLedg(i).fd7)
                cmd.Parameters.AddWithValue("?", cLedg(i).fd9)
                cmd.ExecuteNonQuery()
            Next

            ' Every ledger row gets the same period note.
            st = "Update WheatLedgerPrint set Note1=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", "Period: " & dp1.Text & " to " & dp2.Text)
            r = cmd.ExecuteNonQuery

            st = "select * from WheatLedgerPrint"
            stPrint = st
            Type = "AttaPartyLedger"
            frmRpt = New RepotPRINT
            frmRpt.Show()
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button2.Click
        ' Both buttons hide pur_gb1 and list every sale item with its invoice's date, buyer,
        ' vehicle and driver through showItem.
        pur_gb1.Visible = False
        st = "select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice  order by ii.Invoice"
        showItem(st)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, totPeri.Click
        pur_gb1.Visible = False

        ' This is the same listing limited to the period. Here the dp1 and dp2 text is placed
        ' inside quotes in the SQL instead of being passed as parameters.
        st = "select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by ii.Invoice"
        showItem(st)

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The dashboard starts with the same period as this form.
        Dim dashBoard As New DashBoardSelect
        dashBoard.dp1.Text = dp1.Text
        dashBoard.dp2.Text = dp2.Text
        dashBoard.Show()
    End Sub

    Private Sub bas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bas.TextChanged

    End Sub

    Private Sub amt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.TextChanged
        Try
            ' Leakage is a percentage of amt, promotion is crt times pro, and bas is what remains.
            ' For example, amt 1000, lea 2, crt 10 and pro 5 give 20.00, 50 and 930. Any
            ' non-numeric box stops the chain silently, leaving the later fields unchanged.
            leaAmt.Text = Format(CDbl(amt.Text) * CDbl(lea.Text) / 100, "0.00")
            proAmt.Text = CDbl(crt.Text) * CDbl(pro.Text)
            bas.Text = CDbl(amt.Text) - CDbl(leaAmt.Text) - CDbl(proAmt.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Tamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tamt.TextChanged, fAmt.Click
        Dim d1 As Double, d2 As Integer
        Try
            d1 = CDbl(Tamt.Text) - CDbl(lessFrei.Text)
            ' Assigning the Double to an Integer rounds to the nearest whole number, with halves
            ' going to the even neighbour. So 1050.5 gives 1050 and 1051.5 gives 1052, and rOff is
            ' then +0.50 or −0.50.
            d2 = CDbl(Tamt.Text) - CDbl(lessFrei.Text)
            rOff.Text = Format(d1 - d2, "0.00")
            ' fAmt ends up as the whole-rupee figure, e.g. 1050.60 - (-0.40) = 1051. Both Tamt
            ' and lessFrei must hold numbers; otherwise rOff and fAmt keep their values.
            fAmt.Text = d1 - CDbl(rOff.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.TextChanged

    End Sub

    Private Sub dNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.Click

    End Sub

End Class
