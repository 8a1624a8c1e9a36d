' This partial form class runs a sale-order screen over an OLE DB database. It browses orders and
' their item lines, adds and deletes items and whole orders, and builds report tables for
' printing. The handlers share fields for the query text, adapter, command, datasets and row
' count, and each handler overwrites them, so a value read from one belongs only to the latest
' query. The two report builders each empty a print table (SalePrint or WheatLedgerPrint), refill
' it, and set stPrint and Type before they open RepotPRINT. Item lists all go through showItem.
' Ledger entries sit in tables named L followed by the numeric id that LedgerId returns.
Imports System.Data.OleDb
Partial Public Class SaleOrderNotUsed
    Inherits System.Windows.Forms.Form

    Private Sub bNam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.TextChanged
        ' A real buyer name is copied into lna as it is typed. While the name is "Direct Sale",
        ' lna keeps whatever text it held before.
        If bNam.Text <> "Direct Sale" Then
            lna.Text = bNam.Text
            Exit Sub
        End If
    End Sub

#Region "Parked dues of rice party entry"
    ''' <summary>
    ''' For each credit buyer with sales in the dp1 to dp2 range, this takes the sales total,
    ''' subtracts the credits posted in that buyer's ledger over the same range, stores the result
    ''' in SalePrint and opens the report.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Type = "BillDue"

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' SalePrint is emptied first so that rows from an earlier run cannot mix into this
            ' report.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            'Find total valid Sale group by seller from SaleMaster
            st = "insert into SalePrint(Buyer,NetAmt) select Buyer,sum(NetAmt) from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice and Ledger<>'Cash' AND Buyer<>'Direct Sale'  group by Buyer"
            cmd = New OleDbCommand(st, cn)
            ' OLE DB parameters bind by position, so the two dates must be added in the same order
            ' as the ? marks.
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select Buyer,NetAmt from SalePrint order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim cnt As Integer = adp.Fill(ds, "cha")
            Dim a As Integer
            Dim Particular As String
            Dim lid As Integer
            Dim Amount, NetAmount As Double
            For a = 0 To cnt - 1
                Particular = ds.Tables("cha").Rows(a).Item(0).ToString
                ' A NetAmt that cannot be converted to Double throws, and the Catch then ends the
                ' whole run.
                NetAmount = CType(ds.Tables("cha").Rows(a).Item(1).ToString, Double)
                lid = LedgerId(Particular)
                ' A buyer with no ledger id keeps only the Buyer and NetAmt written by the insert;
                ' its LessAmt and Amount are never set.
                If lid = 0 Then
                    MsgBox(Particular & " invalid Ledger.")
                    Continue For
                End If
                'following Sale collect all the parties in LedgerPrint  between given dates.
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' LedgerPrint is rebuilt on every pass, so after the loop it holds only the last
                ' buyer's entries.
                st = "delete from LedgerPrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "insert into LedgerPrint SELECT * from L" & lid & " where cdate(vDate) between cdate(?) and cdate(?)  order by cdate(vDate)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dp1.Text)
                cmd.Parameters.AddWithValue("?", dp2.Text)
                r = cmd.ExecuteNonQuery()

                ' When the buyer has no entries in the range, one zero row dated dp2 is added, so
                ' LedgerPrint is never left empty for that buyer.
                If r = 0 Then
                    st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,?,'','','',0,0,'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dp2.Text)
                    cmd.ExecuteNonQuery()
                End If

                Dim ds1 As New DataSet
                Dim ob As Double = 0, cb As Double = 0
                Dim ds2 As New DataSet
                ds1 = New DataSet
                ' The same date range is read again from the buyer's ledger table so that columns
                ' 5 (debit) and 6 (credit) can be summed.
                st = "SELECT * from L" & lid & " where cdate(vDate) between cdate(?) and cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                r = adp.Fill(ds1, "INV")
                Dim b As Integer
                Dim Debit, Credit As Double
                Debit = 0
                Credit = 0
                For b = 0 To r - 1
                    ' Val turns a blank amount into 0, so empty cells add nothing.
                    Debit = Debit + Val(ds1.Tables("INV").Rows(b).Item(5).ToString)
                    Credit = Credit + Val(ds1.Tables("INV").Rows(b).Item(6).ToString)
                Next b
                Debit = Debit + ob
                Credit = Credit + cb
                ' Dues are sales less credits. For example, sales of 5000 with credits of 1200 and
                ' 800 give an Amount of 3000.
                Amount = NetAmount - Credit
                ' The row is matched by Buyer. The insert grouped by Buyer, so there is one row
                ' per buyer.
                st = "Update SalePrint set NetAmt=?,LessAmt=?,Amount=? where Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", NetAmount)
                cmd.Parameters.AddWithValue("?", Credit)
                cmd.Parameters.AddWithValue("?", Amount)
                cmd.Parameters.AddWithValue("?", Particular)
                cmd.ExecuteNonQuery()
            Next a
            ' With no WHERE clause, every SalePrint row gets the same remark, and BrandName gets
            ' the period text, such as "01/04 To 31/03".
            st = "update SalePrint set Remark='Dues from Rice-Party in the Period',BrandName=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            Type = "BillDue"
            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            ' stPrint and Type are set before the report form is created.
            Dim Report As New RepotPRINT
            Report.Show()


        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally : cn.Close()
        End Try
    End Sub
#End Region

#Region "Attah Party Ledger for Writter book Page Printing"
    ''' <summary>
    ''' Builds a running-balance statement of every entry in the buyer's ledger, adds the vehicle,
    ''' quantity and average rate of any sale that has the same voucher number, and prints it.
    ''' </summary>
    Private Sub newPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPrint.Click
        If bNam.Text = "" Then
            MsgBox("Empty Buyer.")
            Exit Sub
        End If

        Dim ds As New DataSet
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The table is cleared before the ledger lookup, so an invalid buyer leaves it empty.
            st = "delete from WheatLedgerPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim lid As Integer = LedgerId(bNam.Text)
            If lid = 0 Then
                MsgBox(bNam.Text & " invalid Ledger.")
                Exit Sub
            End If
            'following Sale collect all the parties in LedgerPrint  between given dates.
            st = "SELECT * from L" & lid & " order by cdate(vDate),vNo"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            ' l(r) has r+1 slots. Only 0 to r-1 are filled and used.
            Dim l(r) As ledg
            Dim a As Integer
            For a = 0 To r - 1
                l(a) = New ledg
                l(a).fd0 = ds.Tables("cha").Rows(a).Item(0).ToString
                l(a).fd1 = ds.Tables("cha").Rows(a).Item(1).ToString
                l(a).fd2 = ds.Tables("cha").Rows(a).Item(2).ToString
                l(a).fd3 = ds.Tables("cha").Rows(a).Item(3).ToString
                l(a).fd4 = ds.Tables("cha").Rows(a).Item(4).ToString
                ' Debit and credit are kept as text with three decimals, so "12.5" becomes
                ' "12.500".
                l(a).fd5 = Format(Val(ds.Tables("cha").Rows(a).Item(5).ToString), "0.000")
                l(a).fd6 = Format(Val(ds.Tables("cha").Rows(a).Item(6).ToString), "0.000")
                l(a).fd7 = ds.Tables("cha").Rows(a).Item(7).ToString
                l(a).fd8 = 0
                ' Sales are matched to this entry through VNo, which equals the entry's column 0.
                ' When there are several vehicles, only the first group row is used.
                st = "select  Vehicle, sum(Qty), avg(Rate) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice  and VNo=? group by Vehicle"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", l(a).fd0)
                Dim ds1 As New DataSet
                Dim r1 As Integer
                r1 = adp.Fill(ds1, "cha")
                If r1 <> 0 Then
                    l(a).fd9 = ds1.Tables("cha").Rows(0).Item(0).ToString
                    l(a).fd10 = CType(ds1.Tables("cha").Rows(0).Item(1).ToString, Double)
                    l(a).fd11 = CType(ds1.Tables("cha").Rows(0).Item(2).ToString, Double)
                Else
                    st = "select  Vehicle, sum(Qty), avg(Rate) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice  and VNo=? group by Vehicle"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", l(a).fd0)
                    Dim ds2 As New DataSet
                    Dim r2 As Integer
                    r2 = adp.Fill(ds2, "cha")
                    If r2 <> 0 Then
                        l(a).fd9 = ds2.Tables("cha").Rows(0).Item(0).ToString
                        l(a).fd10 = CType(ds2.Tables("cha").Rows(0).Item(1).ToString, Double)
                        l(a).fd11 = CType(ds2.Tables("cha").Rows(0).Item(2).ToString, Double)
                    Else
                        ' An entry with no matching sale gets a blank vehicle and zero quantity
                        ' and rate.
                        l(a).fd9 = ""
                        l(a).fd10 = 0
                        l(a).fd11 = 0
                    End If
                End If
            Next

            Dim b As Integer
            ' Balance = previous balance + debit - credit. A debit of 100 gives 100; a following
            ' credit of 40 gives 60.
            For b = 0 To r - 1
                If b = 0 Then
                    l(b).fd8 = l(b).fd5 - l(b).fd6
                Else
                    l(b).fd8 = l(b - 1).fd8 + l(b).fd5 - l(b).fd6
                End If
            Next

            For i As Integer = 0 To r - 1
                ' Eleven values fill the first eleven columns in order and four empty strings fill
                ' the rest. That order is date, buyer, address, ledger column 7, voucher, vehicle,
                ' quantity, rate, debit, credit, balance.
                st = "INSERT INTO WheatLedgerPrint VALUES(?,?,?,?,?,?,?,?,?,?,?,'','','','')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", l(i).fd1)
                cmd.Parameters.AddWithValue("?", bNam.Text)
                cmd.Parameters.AddWithValue("?", bAdd.Text)
                cmd.Parameters.AddWithValue("?", l(i).fd7)
                cmd.Parameters.AddWithValue("?", l(i).fd0)
                cmd.Parameters.AddWithValue("?", l(i).fd9)
                cmd.Parameters.AddWithValue("?", l(i).fd10)
                cmd.Parameters.AddWithValue("?", l(i).fd11)
                cmd.Parameters.AddWithValue("?", l(i).fd5)
                cmd.Parameters.AddWithValue("?", l(i).fd6)
                cmd.Parameters.AddWithValue("?", l(i).fd8)
                cmd.ExecuteNonQuery()
            Next

            st = "select * from WheatLedgerPrint"
            stPrint = st
            Type = "AttaPartyLedger"
            Dim Report As New RepotPRINT
            Report.Show()

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally : cn.Close()
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Lists every item line with its invoice's date, buyer, vehicle and driver. Button2 and
    ''' Button3 share this handler.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button2.Click
        pur_gb1.Visible = False

        ' ii.* comes first, so the positions 3, 5, 17 and 18 that showItem totals fall on SaleItem
        ' columns.
        st = "select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice  order by ii.Invoice"
        showItem(st)

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, totPeri.Click
        pur_gb1.Visible = False

        ' The two dates are placed into the query text as cdate literals, not as parameters.
        st = "select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by ii.Invoice"
        showItem(st)

    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        pur_gb1.Visible = False
        ' Only lines with a nonzero TotalTax are listed.
        st = "select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and TotalTax<>0 and  cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by ii.Invoice"
        showItem(st)

    End Sub

    Private Sub bas_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bas.Click, bas.Leave
        ' Basic equals amount less discount, for example 1000 - 50 = 950. The amount must be
        ' numeric; an empty discount counts as 0.
        bas.Text = amt.Text - 0 - Val(dis.Text)

    End Sub

    Private Sub bas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bas.TextChanged

    End Sub

    Private Sub amt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Click
        ' Clicking the amount fetches the rate again and recomputes the amount for the chosen rate
        ' type.
        RdCrate_Click(sender, e)
    End Sub
    Private Sub amt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.TextChanged

    End Sub

    Private Sub Tamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tamt.TextChanged
        Dim un As Double
        Dim ur As Integer
        ' Assigning the amount to an Integer rounds it, with halves going to the even number.
        ' 1234.56 gives 1235, so rOff is -0.44 and fAmt is 1235. 1234.40 gives rOff 0.40 and fAmt
        ' 1234. A blank or partly typed total is read through Val, so "" counts as 0.
        un = Val(Tamt.Text)
        ur = un
        rOff.Text = Format(un - ur, "0.00")
        fAmt.Text = (un) - (rOff.Text)
    End Sub

    Private Sub SGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.TextChanged

    End Sub

    ''' <summary>
    ''' The driver list is filled again from SaleMaster on every click.
    ''' </summary>
    Private Sub dNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.Click
        Dim a As Integer
        Try
            st = "select distinct DriverName from SaleMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNam.Items.Clear()
            For a = 0 To r - 1
                dNam.Items.Add(ds1.Tables("cha").Rows(a).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        st = "select * from SaleMaster where DriverName=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            Exit Sub
        Else
            ' Column 10 of the first order with this driver is its mobile number, the same
            ' position cNo_SelectedIndexChanged reads into dMob.
            dMob.Text = ds1.Tables("cha").Rows(0).Item(10).ToString

        End If
    End Sub

    Private Sub gtot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.Click
        finalAmt()
    End Sub

    Private Sub gtot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.TextChanged

    End Sub

    Private Sub rat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.Leave

    End Sub

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub

    ''' <summary>
    ''' Looks up the buyer's rates for the commodity in CommoSaleSet, where columns 2, 3 and 4 are
    ''' the crate, box and piece rates. It then sets rate and amount for whichever option is
    ''' checked. When no row matches, both fields are left as they were.
    ''' </summary>
    Private Sub RdCrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPC.Click, RdBox.Click, RdCrate.Click
        ds1 = New DataSet
        Dim crateRate, BoxRate, pcRate As Double
        st = "select * from CommoSaleSet where Buyer=? and Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            Exit Sub
        Else
            crateRate = ds1.Tables("cha").Rows(0).Item(2).ToString
            BoxRate = ds1.Tables("cha").Rows(0).Item(3).ToString
            pcRate = ds1.Tables("cha").Rows(0).Item(4).ToString

            If RdCrate.Checked = True Then
                rat.Text = crateRate
                ' The count text is converted implicitly, so it must be numeric. A crate rate of
                ' 120 with 5 crates gives 600.
                amt.Text = crateRate * crt.Text
            ElseIf RdBox.Checked = True Then
                rat.Text = BoxRate
                amt.Text = BoxRate * box.Text
            ElseIf RdPC.Checked = True Then
                rat.Text = pcRate
                amt.Text = pcRate * pc.Text
            Else
                ' When no rate type is chosen, rate and amount are reset to 0 for manual entry.
                MsgBox("Rate & Amount Manual Entry.")
                rat.Text = 0
                amt.Text = 0

            End If
        End If
    End Sub

    Private Sub RdCrate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdPC.CheckedChanged, RdBox.CheckedChanged, RdCrate.CheckedChanged


    End Sub
    Private Sub SaleOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        new_inv_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The next voucher number is the largest vNo plus one, so a maximum of 41 gives 42.
    ''' </summary>
    Function VoucherNo() As Long
        Try
            adp = New OleDbDataAdapter("select max(vNo) from Voucher", cn)
            Dim ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' MAX over an empty table returns a single null, which ToString turns into "", so
            ' numbering starts at 1.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then Return 1
            Return ds1.Tables("cha").Rows(0).Item(0) + 1
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Reserves the next voucher number by showing it in vno and inserting it with the date in
    ''' cdat. r ends as 1 after a good insert and is set to 0 when the insert fails.
    ''' </summary>
    Public Sub VoucherSave()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            vno.Text = VoucherNo()
            cmd = New OleDbCommand("insert into Voucher values(?,?)", cn)
            cmd.Parameters.AddWithValue("?", Val(vno.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            r = cmd.ExecuteNonQuery
        Catch ex As Exception
            MsgBox(ex.ToString)
            r = 0
        End Try
    End Sub

    ''' <summary>
    ''' Fills dg1 from a SaleItem-first query (values for its ? marks follow) and totals crates (3),
    ''' pieces (5), tax (17) and amount after tax (18); Tamt then gives rOff and fAmt.
    ''' </summary>
    Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            adp = New OleDbDataAdapter(ddd, cn)
            ' Values bind to the ? marks in the order they are passed.
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Four running sums: crates, pieces, tax, and amount after tax.
            Dim s(3) As Double
            For Each rw As DataRow In dsDepo.Tables("cha").Rows
                ' Val reads a blank or non-numeric cell as 0.
                s(0) += Val(rw(3).ToString) : s(1) += Val(rw(5).ToString) : s(2) += Val(rw(17).ToString) : s(3) += Val(rw(18).ToString)
            Next
            Tcrt.Text = s(0) : Tpc.Text = s(1) : Tgst.Text = Format(s(2), "0.00") : Tamt.Text = Format(s(3), "0.00")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new order. It refreshes the invoice list and proposes the highest invoice plus one;
    ''' an empty table gives Val("") + 1 = 1.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        cNo_Click(sender, e)
        adp = New OleDbDataAdapter("select max(Invoice) from SaleMaster", cn)
        ds1 = New DataSet
        adp.Fill(ds1, "cha")
        cNo.Text = Val(ds1.Tables("cha").Rows(0).Item(0).ToString) + 1
    End Sub

    ''' <summary>
    ''' The dropdown is filled again in invoice order; upMemo_Click steps through this order.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.Click
        adp = New OleDbDataAdapter("select  Invoice from SaleMaster order by Invoice", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i As Integer = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads order cNo: the SaleMaster row by the positions saveMaster_Click writes, and its items.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        init()
        Try
            adp = New OleDbDataAdapter("select  * from SaleMaster where Invoice=?", cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            Dim ds As New DataSet
            ' An unknown invoice stops here after the message, and the fields are left as init set
            ' them.
            If adp.Fill(ds, "cha") = 0 Then MsgBox(" Invalid Invoice Code.") : Exit Sub
            Dim m As DataRow = ds.Tables("cha").Rows(0)
            bNam.Text = m(2).ToString
            cdat.Text = m(1).ToString
            bAdd.Text = m(3).ToString
            state.Text = m(4).ToString
            code.Text = m(5).ToString
            gstNo.Text = m(6).ToString
            bMob.Text = m(7).ToString
            tno.Text = m(8).ToString
            dNam.Text = m(9).ToString
            dMob.Text = m(10).ToString
            shipTo.Text = m(11).ToString
            vno.Text = m(17).ToString
            lna.Text = m(19).ToString
            crem.Text = m(20).ToString
            ' The payment option follows the ledger name. "Cash" checks rd11, and any other name
            ' checks rd33.
            If lna.Text = "Cash" Then rd11.Checked = True Else rd33.Checked = True
            showItem("select  * from SaleItem where Invoice=?", cNo.Text)
            pur_gb1.Visible = True
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' rd11 posts to the Cash ledger and rd33 to the buyer's own ledger; either one hides the bank
    ''' panel.
    ''' </summary>
    Private Sub rd33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.Click, rd11.Click
        lna.Enabled = True
        PanelBankto.Visible = False
        lna.Text = If(sender Is rd11, "Cash", bNam.Text)
    End Sub

    Private Sub rd33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.CheckedChanged, rd11.CheckedChanged, state.SelectedIndexChanged, tno.SelectedIndexChanged

    End Sub

    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click, state.Click, comm.Click
        Dim c As ComboBox = sender
        ' One handler serves three dropdowns and picks its list query by sender. The commodity
        ' list leaves out Milling and Paddy.
        st = If(c Is tno, "select distinct Vehicle from SaleMaster order by 1", If(c Is state, "select distinct State from Ledger order by 1", "select Commodity from commo where Commodity not in('Milling','Paddy') order by Commodity"))
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        c.Items.Clear()
        For i As Integer = 0 To r - 1
            c.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub upMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles upMemo.Click, downMemo.Click
        ' IndexOf returns -1 for text that is not in the list, so "up" then goes to item 0. From
        ' index 4, "down" gives 3.
        Dim id As Integer = cNo.Items.IndexOf(cNo.Text) + If(sender Is upMemo, 1, -1)
        ' The bounds check stops at both ends. Setting SelectedIndex fires
        ' cNo_SelectedIndexChanged, which loads that order.
        If id >= 0 And id < cNo.Items.Count Then cNo.SelectedIndex = id
    End Sub

    Private Sub totType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles totType.Click, totSeller.Click
        ' totType filters by the commodity in comm1 and totSeller by the buyer; the SQL column
        ' name is chosen to match.
        Dim c As Control = If(sender Is totType, comm1, bNam)
        If c.Text = "" Then MsgBox("Empty Data.") : Exit Sub
        pur_gb1.Visible = False
        showItem("select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and " & If(c Is bNam, "Buyer", "Commodity") & "=? and cdate(Invoice_Date) between cdate(?) and cdate(?)  order by ii.Invoice", c.Text, dp1.Text, dp2.Text)
    End Sub

    ''' <summary>
    ''' Saves the item line in the 23-column order dg1_CellDoubleClick reads back (9 Less, 22 rate type).
    ''' </summary>
    Private Sub bsave_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        ' Nothing is saved without an invoice and a commodity.
        If cNo.Text = "" Or comm.Text = "" Then MsgBox(" Empty Field Data.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand("insert into SaleItem values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            ' Twenty-two control texts, plus the rate type below, make the 23 values, in table
            ' column order.
            For Each c As Control In New Control() {cNo, comm, hsn, crt, box, pc, mrp, rat, amt, dis, bas, CGSTrat, CGSTamt, SGSTrat, SGSTamt, IGSTrat, IGSTamt, ttax, gtot, pcFre, pcSam, pcLea}
                cmd.Parameters.AddWithValue("?", c.Text)
            Next
            ' The rate type is saved as text, or as an empty string when no option is checked.
            cmd.Parameters.AddWithValue("?", If(RdCrate.Checked, "CrateRate", If(RdBox.Checked, "BoxRate", If(RdPC.Checked, "PCRate", ""))))
            cmd.ExecuteNonQuery()
            showItem("select  * from SaleItem where Invoice=?", cNo.Text)
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles delete_item.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every line of this invoice with this commodity is removed, including duplicates.
            cmd = New OleDbCommand("delete from SaleItem where Invoice=? and Commodity=?", cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", comm.Text)
            cmd.ExecuteNonQuery()
            showItem("select  * from SaleItem where Invoice=?", cNo.Text)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the order, its items and Finalize's voucher vno in the buyer's and lna's ledgers.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show(" Confirm Delete ? Master, Item and Ledger data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The master row and all item rows of the invoice are removed.
            For Each tb In {"SaleMaster", "SaleItem"}
                cmd = New OleDbCommand("delete from " & tb & " where Invoice=?", cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()
            Next
            ' Voucher vno is removed from each ledger that has an id. A name without a ledger (id
            ' 0) is skipped.
            For Each lid In {LedgerId(bNam.Text), LedgerId(lna.Text)}
                If lid <> 0 Then
                    cmd = New OleDbCommand("delete from L" & lid & " where vNo=?", cn)
                    cmd.Parameters.AddWithValue("?", Val(vno.Text))
                    cmd.ExecuteNonQuery()
                End If
            Next
            MsgBox(" Successfully Delete.")
            ' After a delete, the form moves on to a new invoice number.
            cnew_Click(sender, e)
        Catch ex As Exception
            MsgBox(" Empty Data or Improper Data Enter. Check Properly." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
