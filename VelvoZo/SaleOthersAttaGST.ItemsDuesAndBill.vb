' Event handlers and helpers for a GST sale-invoice form. They look up ledger details, price an
' item line from crates, boxes and pieces, and work out a buyer's outstanding crates and amount.
' They also load, save and delete items and whole invoices, and fill the scratch tables SalePrint
' and SaleProductReport for printing. All database work shares the connection cn and the variables
' st, adp, ds1, cmd and r, which every handler overwrites, so each holds a meaningful value only
' right after the call that set it. Print buttons fill a scratch table, set stPrint and a report
' type, then open a print form that reads them.
Imports System.Data.OleDb
Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first matching Ledger row is used; column 12 of that row becomes the mobile number,
    ''' and a name with no ledger row blanks dMob. Fill opens and closes cn itself when it is
    ''' closed.
    ''' </summary>
    Private Sub dNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (r = 0) Then
            dMob.Text = ""
        Else
            dMob.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
        End If
    End Sub

    Private Sub gtot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.Leave, gtot.Click
        finalAmt()
    End Sub

    Private Sub gtot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the rate box or clicking the amount box both reprice the line through calc.
    ''' </summary>
    Private Sub rat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.Leave, amt.Click
        calc()
    End Sub

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub

    ''' <summary>
    ''' The three rates come from columns 2, 3 and 4 of the first CommoSaleSet row for this buyer
    ''' and commodity; a non-numeric value there fails the conversion to Double.
    ''' </summary>
    Private Sub RdCrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ds1 = New DataSet
        st = "select * from CommoSaleSet where Buyer=? and Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        r = adp.Fill(ds1, "cha")
        If (r <> 0) Then
            Dim crateRate As Double = ds1.Tables("cha").Rows(0).Item(2).ToString
            Dim boxRate As Double = ds1.Tables("cha").Rows(0).Item(3).ToString
            Dim pcRate As Double = ds1.Tables("cha").Rows(0).Item(4).ToString
        End If

    End Sub

    ''' <summary>
    ''' The settings form opens without blocking, already holding this buyer's name and address.
    ''' </summary>
    Private Sub buyerSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buyerSet.Click
        Dim b As New SaleOtherSetting
        b.bNam.Text = bNam.Text
        b.bAdd.Text = bAdd.Text
        b.Show()
    End Sub

    ''' <summary>
    ''' CBpc is the piece count of the whole crates, e.g. crt 3 with perC 12 gives 36.
    ''' </summary>
    Private Sub crt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles crt.Leave, pc.Click
        If (Val(crt.Text) <> 0) Then
            CBpc.Text = crt.Text * perC.Text
        End If
    End Sub

    Private Sub crt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crt.TextChanged

    End Sub

    Private Sub pc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc.TextChanged

    End Sub

    ''' <summary>
    ''' The order form gets the date and commodity and runs its own query before it is shown;
    ''' TopMost keeps it above this form.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If comm.Text <> "" Then
            Dim s As New SaleOrderToday
            s.cdat.Text = cdat.Text
            s.comm.Text = comm.Text
            s.TopMost = True
            s.todayOrder_Click(sender, e)
            s.Show()
        Else
            MsgBox("Empty Data.")
        End If
    End Sub

    Private Sub frightRepo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub pcFreiAmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcFreiAmt.Click
        ' The freight pieces are priced at comRat, e.g. pcFrei 5 at comRat 12.5 gives "62.50".
        pcFreiAmt.Text = Format((pcFrei.Text * comRat), "0.00")
    End Sub

    Private Sub pcFreiAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcFreiAmt.TextChanged

    End Sub

    ''' <summary>
    ''' This works like crt_Leave but counts boxes, so CBpc becomes box times perC.
    ''' </summary>
    Private Sub box_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles box.Leave
        If (Val(box.Text) <> 0) Then
            CBpc.Text = box.Text * perC.Text
        End If
    End Sub

    Private Sub box_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles box.TextChanged

    End Sub

    Private Sub Epc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Epc.Leave
        ' The 0 makes this a numeric sum: "36" + 0 is 36, and adding "4" gives 40. Two strings
        ' joined with + alone would concatenate to "364".
        pc.Text = CBpc.Text + 0 + Epc.Text
        ' Crates and boxes are both priced at crateRat, and loose pieces alone at comRat; calc
        ' then uses whichever rate was chosen here.
        If Val(crt.Text) <> 0 Then
            rat.Text = crateRat
        Else
            If Val(box.Text) <> 0 Then
                rat.Text = crateRat
            Else
                rat.Text = comRat
            End If
        End If
        calc()
    End Sub

    Private Sub Epc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Epc.TextChanged

    End Sub

    ''' <summary>
    ''' Prices the line into amt. Crates take priority over boxes, and boxes over loose pieces.
    ''' Extra pieces (Epc) are charged at the per-piece share of the crate rate, e.g. rat 120, crt
    ''' 2, Epc 6, perC 12 gives 240 + 60 = 300.00. If any conversion fails, the message is shown and
    ''' amt keeps its old value.
    ''' </summary>
    Public Sub calc()
        Try
            Dim Total As Double = 0
            If (Val(crt.Text) <> 0) Then
                ' A bad or empty perC here is passed on to the outer handler, which reports
                ' it.
                Try
                    ' Format rounds to two decimals as text, and that text is converted back into
                    ' the Double Total.
                    Total = Format(((rat.Text * crt.Text) + (Epc.Text * rat.Text / perC.Text)), "0.00")
                Catch ex As Exception
                    Throw
                End Try
            Else
                If (Val(box.Text) <> 0) Then
                    Try
                        Total = Format(((rat.Text * box.Text) + (Epc.Text * rat.Text / perC.Text)), "0.00")
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    ' This pieces path also reports bad input through the outer handler.
                    Total = rat.Text * pc.Text
                End If
            End If
            amt.Text = Format(Total, "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub proP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles proP.Leave
        lessCalcu()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proP.TextChanged

    End Sub

    Private Sub showAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showAll.Click

    End Sub

    Private Sub TotProAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotProAmt.TextChanged

    End Sub

    Private Sub lessFrei_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lessFrei.Leave
        ' Re-running Tamt_TextChanged passes the new freight deduction on to the final amount.
        Tamt_TextChanged(sender, e)
    End Sub

    Private Sub lessFrei_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lessFrei.TextChanged

    End Sub

    Private Sub pro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pro.TextChanged

    End Sub

    ''' <summary>
    ''' Works out the buyer's dues up to and including cdat. Crates: opening crates plus crates sold
    ''' plus extra crates, minus crates returned. Amount: the ledger's opening balances plus the
    ''' totals of its entry table. Because of "&lt;=", invoices dated on cdat, and the open one if
    ''' it is saved, are counted. An unknown buyer blanks the address and both due boxes.
    ''' </summary>
    Private Sub dueCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dueCalc.Click
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (r = 0) Then
            MsgBox(" Invalid Party Data.")
            bAdd.Text = ""
            dCrt.Text = ""
            dAmt.Text = ""
        Else
            ' Ledger columns 8 and 9 hold the opening debit and credit, and column 18 the opening
            ' crate count.
            Dim openDebit As Double = Val(ds1.Tables("cha").Rows(0).Item(8).ToString)
            Dim openCredit As Double = Val(ds1.Tables("cha").Rows(0).Item(9).ToString)
            Dim obcrat As Integer = ds1.Tables("cha").Rows(0).Item(18).ToString

            st = "select sum(Crate) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice and Buyer=? and cdate(Invoice_Date)<= cdate(?)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim Sale As Long = 0
            ' SUM over no rows returns one row holding null, which ToString turns into "", so Sale
            ' stays 0 instead of failing.
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                ' Format "0" rounds the sum to a whole number as text before it is stored in the
                ' Long.
                Sale = Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
            End If

            'Add Extra crate
            st = "select sum(ExtraCrate) from SaleMaster mm where Buyer=? and cdate(Invoice_Date)<= cdate(?)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                Sale += Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
            End If

            ' Returns are matched by buyer on the item rows and by date through their master rows.
            st = "select sum(RecCrate) from SaleItemRetu where Buyer=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date)<= cdate(?))"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim SaleRetu As Long = 0
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                SaleRetu = Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
            End If

            Dim Par As String = bNam.Text
            Dim ledid As Integer = LedgerId(Par)
            Dim ds As New DataSet
            ' Each ledger's entries live in a table named L plus the id LedgerId returns, e.g. id
            ' 7 reads table L7.
            st = "SELECT * from L" & ledid & " where cdate(vDate)<= cdate(?)"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            r = adp.Fill(ds, "INV")
            Dim credit As Double = 0
            Dim debit As Double = 0
            ' r is the row count from Fill, so the loop visits every entry up to cdat, summing
            ' column 5 into credit and column 6 into debit.
            For i = 0 To r - 1
                credit += Val(ds.Tables("INV").Rows(i).Item(5).ToString)
                debit += Val(ds.Tables("INV").Rows(i).Item(6).ToString)
            Next
            Dim ChequeBounce As Double
            ChequeBounce = debit

            ' For example, 10 opening crates + 50 sold − 8 returned gives 52.
            Dim DueCrat As Long = obcrat + Sale - SaleRetu
            ' For example, 1000 + 5000 − 3000 − 200 gives 2800.
            Dim DueAmt As Double = openDebit + credit - debit - openCredit
            dCrt.Text = DueCrat
            dAmt.Text = DueAmt
        End If
    End Sub

    ''' <summary>
    ''' Prints the open invoice. SalePrint is emptied and refilled with this invoice's master and
    ''' item rows. The amount in words, the due crates and the due amount are then written in. Each
    ''' line's Amount is replaced by its loose pieces, and CashMemo_PRINT opens to show the table.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The insert has no column list, so, as in Access, it fills the SalePrint columns
            ' of the same names. The four "MRP as ..." columns only fill the PreDue/Rece
            ' columns and are overwritten below.
            st = "insert into SalePrint select mm.*, Commodity, HSN, CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            ' A non-numeric invoice number fails here and reaches the outer message, and cn is
            ' still closed in Finally.
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            ' w is cleared before nct and read after it, so the words for the amount come back
            ' through w and nothing is left over from an earlier call.
            w = ""
            Dim Tall As String = ""
            If fAmt.Text = "0" Then
            Else
                ' Int(Val(...)) drops the fraction, e.g. 1234.75 is written out as 1234. An fAmt
                ' of "0" leaves Note1 empty.
                nct(Int(Val(fAmt.Text)))
                Tall = "INR " & w & " Only."
            End If
            st = "update SalePrint  set Note1=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Tall)
            cmd.ExecuteNonQuery()
            Try
                st = "update SalePrint  set PreDueCrt=?"
                cmd = New OleDbCommand(st, cn)
                ' A non-numeric or empty dCrt makes CDbl fail, and the catch below writes 0
                ' instead.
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

            st = "select Commodity from SalePrint order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim n As Integer = adp.Fill(ds1, "cha")
            Dim productCode As String = ""
            Dim pcPerCrate As Integer = 0
            For i = 0 To n - 1
                ' Reset on every pass, so a commodity missing from Commo gets 0 and its Amount
                ' becomes simply PC.
                pcPerCrate = 0
                Dim commName As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                st = "select * from Commo where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commName)
                Dim ds As New DataSet
                Dim found As Integer = adp.Fill(ds, "cha")
                If (found <> 0) Then
                    productCode = ds.Tables("cha").Rows(0).Item(9).ToString
                    pcPerCrate = ds.Tables("cha").Rows(0).Item(11).ToString
                End If

                ' Column 11 of Commo gives the pieces per crate, e.g. PC 50 with 12 per crate and
                ' Crate 3 leaves Amount 14. The value is joined into the SQL as a number.
                st = "update SalePrint  set Amount=PC-" & pcPerCrate & "*Crate where  Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commName)
                cmd.ExecuteNonQuery()

            Next
            ' The print form reads Type, stPrint and PrintFlag to choose and fill its layout.
            Module1.Type = "salebillNew"
            st = "select * from SalePrint"

            stPrint = st
            PrintFlag = 1
            Dim c As New CashMemo_PRINT
            c.Show()
        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub proAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proAmt.TextChanged

    End Sub

    Private Sub rou_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rou.SelectedIndexChanged

    End Sub

    Private Sub cdat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdat.ValueChanged

    End Sub

    ''' <summary>
    ''' Builds the product summary for dp1 to dp2. Sales are grouped by commodity, piece totals are
    ''' added, and each commodity gets a product type and its pieces per crate. Pieces inside crates
    ''' are then split from the extra pieces, and the result opens in RepotPRINT ordered by type.
    ''' </summary>
    Private Sub Sal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sal.Click
        Tamt.Text = 0
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SaleProductReport"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Crate_Box adds crates and boxes together, and the SQL format stores the sale amount
            ' rounded to two decimals.
            st = "insert into SaleProductReport(Commodity, Crate_Box, PC, FreePC, SamplePC, DisputePC, FreightPC, SaleAmount) select Commodity, sum(Crate+Box), sum(PC), sum(FreePC), sum(SamplePC), sum(DisputePC), sum(FreightPC), format(sum(AmtAfterTax),'0.00') from SaleItem where Invoice in(select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?))  group by Commodity"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Total_PC counts every piece that left, whether sold, free, sample, disputed or
            ' freight.
            st = "update SaleProductReport  set Total_PC = PC+ FreePC+ SamplePC+ DisputePC+ FreightPC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleProductReport order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim n As Integer = adp.Fill(ds1, "cha")
            For i = 0 To n - 1
                Dim commName As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                Dim ProductType As String = ""
                Dim productCode As String = ""
                Dim pcPerCrate As Long = 0
                ' The first matching test wins, so the order of these checks decides names that
                ' contain more than one tag. Names matching none get an empty type, which sorts
                ' first in the final report.
                If commName.Contains("_TM") Or commName.Contains("_SM") Or commName.Contains("_DTM") Or commName.Contains("_CM") Then
                    ProductType = "MILK"
                ElseIf commName.Contains("MISTI_DAHI") Then
                    ProductType = "MISTI_DAHI"
                ElseIf commName.Contains("_TAK_DAHI") Then
                    ProductType = "TAK_DAHI"
                ElseIf commName.Contains("_GHEE") Then
                    ProductType = "GHEE"
                ElseIf commName.Contains("_LASSI") Then
                    ProductType = "LASSI"
                ElseIf commName.Contains("_PANEER") Then
                    ProductType = "PANEER"
                ElseIf commName.Contains("KHOA") Then
                    ProductType = "KHOA"
                Else
                    ProductType = ""
                End If

                st = "select * from Commo where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commName)
                Dim ds As New DataSet
                Dim found As Integer = adp.Fill(ds, "cha")
                If (found <> 0) Then
                    productCode = ds.Tables("cha").Rows(0).Item(9).ToString
                    pcPerCrate = ds.Tables("cha").Rows(0).Item(11).ToString
                End If

                ' Pieces per crate are joined into the SQL as a number. The type and commodity go
                ' in as parameters, in the order of their ? marks.
                st = "update SaleProductReport  set PC_per_CRATE=" & pcPerCrate & ", ProductType=? where  Commodity=?"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ProductType)
                cmd.Parameters.AddWithValue("?", commName)
                cmd.ExecuteNonQuery()
            Next

            ' For example, Crate_Box 4 at 12 pieces per crate gives CRATE_PC 48.
            st = "update SaleProductReport  set CRATE_PC = PC_per_CRATE * Crate_Box"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Continuing the example, a Total_PC of 55 leaves Extra_PC 7.
            st = "update SaleProductReport  set Extra_PC = Total_PC - CRATE_PC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "update SaleProductReport  set Period=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select * from SaleProductReport order by ProductType,Commodity"
            stPrint = st
            Module1.Type = "OrderSumm"
            Dim s As New RepotPRINT
            s.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Returns the next voucher number, max(vNo) + 1, or 1 when Voucher is empty because MAX then
    ''' returns null. After an error it returns the Long default, 0. The local ds1 hides the shared
    ''' one, so the caller's ds1 is left alone.
    ''' </summary>
    Function VoucherNo() As Long
        Try
            Dim st = "select max(vNo) from Voucher"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                Return 1
            Else
                Dim n As Long = ds1.Tables("cha").Rows(0).Item(0) + 1
                Return n
            End If
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Takes the next number into vno.Text and inserts that voucher dated cdat. r ends as the
    ''' inserted row count, or 0 after an error, so callers can check it.
    ''' </summary>
    Public Sub VoucherSave()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            vno.Text = VoucherNo()
            st = "insert into Voucher values(" & vno.Text & ",?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            r = cmd.ExecuteNonQuery
        Catch ex As Exception
            MsgBox(ex.ToString)
            r = 0
        End Try
    End Sub

    ''' <summary>
    ''' Fills dg1 from a SaleItem-first query (values for its ? marks follow) and totals crates,
    ''' pieces, tax, promotion and amount after tax; Tamt then gives rOff and fAmt.
    ''' </summary>
    Public Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            ' Each value in v fills the next ? mark in order.
            adp = New OleDbDataAdapter(ddd, cn)
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            ' co shows how many item rows were loaded.
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim s(4) As Double
            For Each rw As DataRow In dsDepo.Tables("cha").Rows
                ' The positions follow SaleItem's column order as bsave_1 writes it: 3 crt, 5 pc,
                ' 17 ttax, 18 gtot, 22 proAmt. A query must therefore begin with SaleItem's
                ' columns for these totals to hold.
                s(0) += Val(rw(3).ToString) : s(1) += Val(rw(5).ToString) : s(2) += Val(rw(17).ToString) : s(3) += Val(rw(22).ToString) : s(4) += Val(rw(18).ToString)
            Next
            ' Setting Tamt fires its TextChanged handler, which works out the round-off and final
            ' amount from the new total.
            Tcrt.Text = s(0) : Tpc.Text = s(1) : Tgst.Text = Format(s(2), "0.00") : TotProAmt.Text = Format(s(3), "0.00") : Tamt.Text = Format(s(4), "0.00")
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads invoice cNo: the SaleMaster row, by position and by name, and its SaleItem rows.
    ''' DashBoardSelect and MilkPurchaseReport call this after setting cNo.Text.
    ''' </summary>
    Public Sub cNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' init clears the form first, so fields the invoice leaves empty keep nothing from the
        ' invoice shown before.
        init()
        Try
            st = "select  * from SaleMaster where Invoice=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' An unknown invoice number stops here, leaving the form as init left it.
            If r = 0 Then MsgBox(" Invalid Invoice Code.") : Exit Sub
            Dim m As DataRow = ds.Tables("cha").Rows(0)
            ' The buyer goes first: picking it from the list fills the party fields, which the
            ' invoice's own values below then replace.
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
            rou.Text = m(12).ToString
            vno.Text = m(17).ToString
            lna.Text = m(19).ToString
            crem.Text = m(20).ToString
            ' Val turns empty or null numeric fields into 0 instead of failing.
            excrt.Text = Val(m(22).ToString)
            excrtNote.Text = m("ExtraCrateNote").ToString
            dCrt.Text = Val(m(25).ToString)
            dAmt.Text = Val(m(26).ToString)
            lessFrei.Text = Val(m("FreightAmt").ToString)
            ' Finalize makes new credit vouchers only while these hold 0.
            CreditPerCrate.Text = Val(m("CreditForCrate").ToString)
            crVou.Text = Val(m("CreditForCrateVou").ToString)
            CreditPerPC.Text = Val(m("CreditForPC").ToString)
            pcVou.Text = Val(m("CreditForPCVou").ToString)
            ' An invoice kept under the Cash ledger checks Cash; any other ledger name checks
            ' Credit.
            If lna.Text = "Cash" Then rd11.Checked = True Else rd33.Checked = True
            ' The items load before the stored totals below, so a saved invoice's round-off and
            ' net amount replace the ones Tamt just worked out.
            showItem("select  * from SaleItem where Invoice=?", cNo.Text)
            ' A net amount of 0 marks an invoice not yet finalized, and its computed figures stay.
            If Val(m("NetAmt").ToString) <> 0 Then rOff.Text = m("RoundOff").ToString : fAmt.Text = m("NetAmt").ToString
            pur_gb1.Visible = True
            ' The print panel is shown only for an invoice whose Status is "y".
            panPrint.Visible = m("Status").ToString = "y"
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Credit and Cash: Finalize reads which one is checked. A cash sale is kept under the Cash
    ''' ledger, a credit sale under the buyer's.
    ''' </summary>
    Private Sub rd33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.Click, rd11.Click
        lna.Enabled = True
        PanelBankto.Visible = False
        ' For example, clicking Credit for buyer "Ram Traders" puts "Ram Traders" in lna, while
        ' Cash puts "Cash".
        lna.Text = If(sender Is rd11, "Cash", bNam.Text)
    End Sub

    Private Sub rd33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.CheckedChanged, rd11.CheckedChanged, state.SelectedIndexChanged, tno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A round-off typed by the user gives fAmt as Tamt_TextChanged does, without re-running it.
    ''' </summary>
    Private Sub rOff_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rOff.TextChanged, rOff.Click
        Try
            ' For example, 1050.40 − 50 freight − 0.40 round-off gives 1000. If any box is not a
            ' number, fAmt keeps its old value.
            fAmt.Text = CDbl(Tamt.Text) - CDbl(lessFrei.Text) - CDbl(rOff.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The lists are read again on each click, so vehicles, states and products added since the
    ''' form opened appear.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click, state.Click, comm.Click
        Dim c As ComboBox = sender
        ' The commodity list leaves out Milling and WHEAT.
        st = If(c Is tno, "select distinct Vehicle from SaleMaster order by 1", If(c Is state, "select distinct State from Ledger order by 1", "select Commodity from commo where Commodity not in('Milling','WHEAT') order by Commodity"))
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' The list is cleared before it is filled, so repeated clicks do not duplicate entries.
        c.Items.Clear()
        For i As Integer = 0 To r - 1
            c.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub upMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles upMemo.Click, downMemo.Click
        If cNo.Items.Count = 0 Then Exit Sub
        ' Text not in the list counts as -1, so > shows the first invoice and < does nothing.
        Dim id As Integer = cNo.Items.IndexOf(cNo.Text) + If(sender Is upMemo, 1, -1)
        ' For example, with 5 invoices and the last shown, 4 + 1 = 5 is out of range and nothing
        ' changes. Setting SelectedIndex loads the invoice through cNo_SelectedIndexChanged.
        If id >= 0 And id < cNo.Items.Count Then cNo.SelectedIndex = id
    End Sub

    Private Sub totType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles totType.Click, totSeller.Click
        ' Lists the item lines of one commodity (comm1) or one buyer over dp1 to dp2. The invoice
        ' panel is hidden because these rows span many invoices.
        Dim c As Control = If(sender Is totType, comm1, bNam)
        If c.Text = "" Then MsgBox("Empty Data.") : Exit Sub
        pur_gb1.Visible = False
        ' Only the fixed words Buyer or Commodity go into the SQL; the text entered by the user
        ' goes in as parameters.
        showItem("select ii.*,Invoice_Date,Buyer,Vehicle,DriverName  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and " & If(c Is bNam, "Buyer", "Commodity") & "=? and cdate(Invoice_Date) between cdate(?) and cdate(?)  order by ii.Invoice", c.Text, dp1.Text, dp2.Text)
    End Sub

    ''' <summary>
    ''' Saves the item line in the column order dg1_CellDoubleClick reads back.
    ''' </summary>
    Private Sub bsave_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        If cNo.Text = "" Or comm.Text = "" Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' There is no column list, so the 25 marks fill SaleItem's columns in table order. The
            ' control array below must keep that same order and count.
            cmd = New OleDbCommand("insert into SaleItem values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            For Each c As Control In New Control() {cNo, comm, hsn, crt, box, pc, mrp, rat, amt, leaAmt, bas, CGSTrat, CGSTamt, SGSTrat, SGSTamt, IGSTrat, IGSTamt, ttax, gtot, pcFre, pcSam, pcLea, proAmt, pcFrei, pcFreiAmt}
                cmd.Parameters.AddWithValue("?", c.Text)
            Next
            cmd.ExecuteNonQuery()
            showItem("select  * from SaleItem where Invoice=?", cNo.Text)
        Catch ex As Exception
            ' Any failure, not only a duplicate, lands here with the full exception text.
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles delete_item.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every item line of this invoice with that commodity name is removed.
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
    ''' Deletes the invoice, its items and its vouchers in every ledger: the sale voucher, the
    ''' promotion voucher after it (counted as updat_Click counts it) and the two credit vouchers.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show(" Confirm Delete ? Master, Item and Ledger data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim i As Integer = 0
            ' A credit sale with a promotion amount has a second voucher numbered right after the
            ' sale voucher. When i is 0, the second number simply repeats vno, which changes
            ' nothing in the IN list.
            If rd33.Checked And Val(TotProAmt.Text) > 0 Then i = 1
            ' A voucher box holding 0 matches no voucher.
            Dim f = Function(x As Double) If(x > 0, x, -1)
            For Each tb In {"SaleMaster", "SaleItem"}
                cmd = New OleDbCommand("delete from " & tb & " where Invoice=?", cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()
            Next
            ' Errors are ignored one table at a time, so one failing table does not stop the
            ' deletes in the rest. For example, vno 120 with a promotion deletes vNo 120, 121 and
            ' the two credit vouchers, or −1 for those that hold 0.
            For Each tb In tables.Concat({"Voucher"})
                Try
                    cmd = New OleDbCommand("delete from " & tb & " where vNo in(?,?,?,?)", cn)
                    For Each x In {f(Val(vno.Text)), f(Val(vno.Text) + i), f(Val(crVou.Text)), f(Val(pcVou.Text))}
                        cmd.Parameters.AddWithValue("?", x)
                    Next
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            MsgBox(" Successfully Delete.")
            ' cnew_Click resets the form once the invoice is gone.
            cnew_Click(sender, e)
        Catch ex As Exception
            MsgBox(" Empty Data or Improper Data Enter. Check Properly." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The GST HSN-wise output of the period, as DashBoardSelect's: taxed item lines with the
    ''' buyers' GST number and address from Ledger.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand("delete from SalePrint", cn)
            cmd.ExecuteNonQuery()
            ' CRATE here holds crates plus boxes. The four "MRP as" columns only fill positions
            ' and are not written later in this report.
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND  mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            cmd = New OleDbCommand("update SalePrint  set Remark=?", cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' Lines with no CGST, SGST or IGST are dropped, so the report holds taxed lines only.
            cmd = New OleDbCommand("delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0", cn)
            cmd.ExecuteNonQuery()
            adp = New OleDbDataAdapter("select * from Ledger", cn)
            Dim dsBuy As New DataSet
            adp.Fill(dsBuy, "cha")
            ' One update runs per Ledger row. Ledger column 1 is matched to Buyer, and columns 15
            ' and 6 give the GST number and address, so buyers with no ledger row keep them empty.
            For Each b As DataRow In dsBuy.Tables("cha").Rows
                cmd = New OleDbCommand("Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?", cn)
                cmd.Parameters.AddWithValue("?", b(15).ToString)
                cmd.Parameters.AddWithValue("?", b(6).ToString)
                cmd.Parameters.AddWithValue("?", b(1).ToString)
                cmd.ExecuteNonQuery()
            Next
            [Type] = "BillGstOutComm"
            stPrint = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            ' The grid gets a short GST view of the same rows, while the print form runs the full
            ' query in stPrint.
            st = "Select Buyer, BuyerGST, Invoice_Date, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim f As New RepotPRINT
            f.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
