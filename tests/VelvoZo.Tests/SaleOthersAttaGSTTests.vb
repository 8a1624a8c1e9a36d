''' <summary>The live sale invoice SaleOthersAttaGST and the Sales Register DashBoardSelect, driven
''' through their controls.</summary>
Public Class SaleOthersAttaGSTTests
    ''' <summary>
    ''' A fixed date lets the saved Invoice_Date be asserted as 10-02-2026.
    ''' </summary>
    Private Shared ReadOnly D0 As New Date(2026, 2, 10)

    ''' <summary>A buyer ledger with its L(id) voucher table, and the product DTM_500 (rate 25, 12 per crate).</summary>
    Friend Shared Sub Buyer(ByVal id As Integer, ByVal name As String, ByVal code As String, Optional ByVal grp As String = "Sundry Creditors", Optional ByVal limit As Double = 0)
        ' State code 19 stores West Bengal and any other code stores Bihar; the tax tests rely on
        ' 19 to get CGST and SGST.
        Exec("insert into Ledger (IDno, LName, gName, HeadType, Address, OpenDebit, OpenCredit, Phone, GSTIN, State, StateCode, OpenCrate, CreditLimit, Route) values (?,?,?,'','Kolkata',0,0,'98300','19AB',?,?,0,?,'R1')", id, name, grp, If(code = "19", "West Bengal", "Bihar"), code, limit)
        ' Each ledger gets its own voucher table, named L followed by its id, where its journals
        ' are posted.
        Exec("create table L" & id & " (vNo Number, vDate Text, DrCr Text, Lname Text, vType Text, Debit Number, Credit Number, Remark Text)")
        ' The product row is inserted only once, so a second buyer does not add a duplicate;
        ' loadTables runs after the seeding.
        If Rows("select * from Commo").Count = 0 Then Exec("insert into Commo values ('DTM_500',25,1000,'01-01-2026','0401',2.5,2.5,5,'PC','D5',30,12,0,0,0)")
        loadTables()
    End Sub

    ''' <summary>Order 1 for RAM STORE: 2 crates and 6 extra of DTM_500, saved and finalized.</summary>
    Private Shared Function Invoice(Optional ByVal finalize As Boolean = True) As SaleOthersAttaGST
        Buyer(1, "RAM STORE", "19")
        Exec("insert into CommoSaleSet values ('RAM STORE','DTM_500',300,0,25,0,0,0,0,1.5)")
        Dim f = Open(New SaleOthersAttaGST)
        Order(f, "RAM STORE")
        Item(f, "DTM_500", "2", "6")
        If finalize Then f.finalS.PerformClick()
        Return f
    End Function

    ''' <summary>A new invoice dated D0 for the buyer, its order saved.</summary>
    Friend Shared Sub Order(ByVal f As SaleOthersAttaGST, ByVal buyer As String)
        f.cnew.PerformClick()
        f.cdat.Value = D0
        Pick(f.bNam, buyer)
        ' saveMaster creates the order row before any item line is added.
        f.saveMaster.PerformClick()
    End Sub

    ''' <summary>An item line of crt crates (and pc extra pieces, when given), saved.</summary>
    Friend Shared Sub Item(ByVal f As SaleOthersAttaGST, ByVal comm As String, ByVal crt As String, Optional ByVal pc As String = Nothing)
        Pick(f.comm, comm)
        ' Each Leave recomputes the quantities, first for crates and then for extra pieces;
        ' clicking bas works out the tax before the line is saved.
        f.crt.Text = crt : Raise(f.crt, "Leave")
        If pc IsNot Nothing Then f.Epc.Text = pc
        Raise(f.Epc, "Leave")
        Raise(f.bas, "Click")
        f.bsave_1.PerformClick()
    End Sub

    <Fact>
    Public Sub BuyerSelect_StateCode19TakesCgstSgstElseIgst()
        Harness.Start()
        Buyer(1, "RAM STORE", "19", "Sundry Debtors", 5000)
        Buyer(2, "PATNA MART", "10")
        Dim f = Open(New SaleOthersAttaGST)
        Pick(f.bNam, "RAM STORE")
        ' A buyer in the same state gets CGST and SGST, with the IGST box disabled.
        Assert.False(f.IGSTrat.Enabled)
        Assert.True(f.CGSTrat.Enabled)
        Assert.Equal("5000", f.climit.Text)
        Assert.True(f.rd33.Checked)
        Pick(f.comm, "DTM_500")
        Assert.Equal("2.5", f.CGSTrat.Text)
        Assert.Equal("0", f.IGSTrat.Text)
        Pick(f.bNam, "PATNA MART")
        Assert.True(f.IGSTrat.Enabled)
        ' The selection is cleared first, so picking the same product again counts as a change and
        ' picks up the new buyer's state.
        f.comm.SelectedIndex = -1
        Pick(f.comm, "DTM_500")
        Assert.Equal("0", f.CGSTrat.Text)
        Assert.Equal("5", f.IGSTrat.Text)
    End Sub

    <Fact>
    Public Sub ProductSelect_CratePricingStockAndTax()
        Harness.Start()
        Buyer(1, "RAM STORE", "19")
        Dim f = Open(New SaleOthersAttaGST)
        f.cdat.Value = D0
        Pick(f.bNam, "RAM STORE")
        Pick(f.comm, "DTM_500")
        ' The product shows 1000 in stock and 12 pieces per crate.
        Assert.Equal("1000", f.Spc.Text)
        Assert.Equal("12", f.perC.Text)
        f.crt.Text = "2" : Raise(f.crt, "Leave")
        f.Epc.Text = "6" : Raise(f.Epc, "Leave")
        ' 2 crates × 12 + 6 extra = 30 pieces, and 30 × 25 = 750.00.
        Assert.Equal("30", f.pc.Text)
        Assert.Equal("750.00", f.amt.Text)
        Raise(f.bas, "Click")
        ' CGST 2.5% plus SGST 2.5% is 5% of 750 = 37.50, for a total of 787.5.
        Assert.Equal("37.50", f.ttax.Text)
        Assert.Equal("787.5", f.gtot.Text)
        ' NIL counts as zero, so only SGST applies: 18.75 in tax and 768.75 in total.
        f.CGSTrat.Text = "NIL" : Raise(f.bas, "Click")
        Assert.Equal({"0", "18.75", "768.75"}, {f.CGSTamt.Text, f.ttax.Text, f.gtot.Text})
        ' A base that is not a number, such as "750/-", gives a tax of 0.00.
        f.bas.Text = "750/-" : Raise(f.ttax, "Click")
        Assert.Equal("0.00", f.ttax.Text)
    End Sub

    <Fact>
    Public Sub SaveOrderSaveItemFinalize_WriteRowsAndJournals()
        Harness.Start()
        Dim f = Invoice()
        ' The net 788 is 787.5 rounded, and the round-off is stored as 787.5 − 788 = −0.5; status
        ' y marks the order as finalized.
        Dim m = Rows("select Buyer, StateCode, VNo, Ledger, NetAmt, RoundOff, Status, CreditForCrate, CreditForCrateVou, Invoice_Date from SaleMaster where Invoice=1")
        Assert.Equal("RAM STORE", m(0)(0))
        Assert.Equal(1.0, CDbl(m(0)(2)))
        Assert.Equal(788.0, CDbl(m(0)(4)))
        Assert.Equal(-0.5, CDbl(m(0)(5)))
        Assert.Equal("y", m(0)(6))
        Assert.Equal(3.0, CDbl(m(0)(7)))
        Assert.Equal(2.0, CDbl(m(0)(8)))
        Assert.Equal("10-02-2026", m(0)(9))
        Dim i = Rows("select * from SaleItem")
        Assert.Equal(25, i(0).ItemArray.Length)
        Assert.Equal(2.0, CDbl(i(0)("Crate")))
        Assert.Equal(30.0, CDbl(i(0)("PC")))
        Assert.Equal(787.5, CDbl(i(0)("AmtAfterTax")))
        Assert.Equal("787.50", f.Tamt.Text)
        Assert.Equal("2", f.Tcrt.Text)
        Assert.Equal("788", f.fAmt.Text)
        ' L1 holds two journal lines: a Sale Journal debit of 788 and a credit of 3, the value
        ' also stored as CreditForCrate.
        Dim l = Rows("select vNo, DrCr, vType, Debit, Credit from L1 order by vNo")
        Assert.Equal(2, l.Count)
        Assert.Equal(788.0, CDbl(l(0)(3)))
        Assert.Equal("Sale Journal", l(0)(2))
        Assert.Equal(3.0, CDbl(l(1)(4)))
        Assert.Equal(2, Rows("select * from Voucher").Count)
        Assert.True(f.panPrint.Visible)
        ' Print fills SalePrint with the extra pieces, 30 − 2 × 12 = 6, and Note1 holds the amount
        ' text starting with INR.
        f.Button6.PerformClick()
        Dim p = Rows("select Invoice, Amount, Note1, PreDueAmt from SalePrint")
        Assert.Equal(6.0, CDbl(p(0)(1)))
        Assert.StartsWith("INR ", CStr(p(0)(2)))
        Assert.Equal("salebillNew", Module1.Type)
        ' A new invoice proposes number 2 and hides the print panel.
        f.new_inv.PerformClick()
        Assert.Equal("2", f.cNo.Text)
        Assert.False(f.panPrint.Visible)
    End Sub

    <Fact>
    Public Sub PrintBill_LineWithNoProductRowKeepsAllItsPieces()
        Harness.Start()
        Dim f = Invoice()
        ' This product has no Commo row, so no per-crate count applies and all 15 pieces stay as
        ' the amount (DTM_500 sorts first with 6).
        Exec("insert into SaleItem (Invoice, Commodity, Crate, PC) values (1,'ZZ_OLD',1,15)")
        f.Button6.PerformClick()
        Assert.Equal({6.0, 15.0}, Rows("select Amount from SalePrint order by Commodity").Cast(Of DataRow).Select(Function(x) CDbl(x(0))))
    End Sub

    <Fact>
    Public Sub RoundOff_FromTotalAndTypedByUser()
        Harness.Start()
        Dim f = Open(New SaleOthersAttaGST)
        ' Setting the total rounds to the nearest rupee, 1051, with rOff = 1050.60 − 1051 = −0.40.
        f.Tamt.Text = "1050.60"
        Assert.Equal("-0.40", f.rOff.Text)
        Assert.Equal("1051", f.fAmt.Text)
        ' A typed round-off is subtracted from the total: 1050.60 − 0.60 = 1050.
        f.rOff.Text = "0.60"
        Assert.Equal("1050", f.fAmt.Text)
        ' Leaving the freight box recomputes from the total: 1050.60 − 50 = 1000.60, rounded to
        ' 1001, which replaces the typed 0.60.
        f.lessFrei.Text = "50" : Raise(f.lessFrei, "Leave")
        Assert.Equal("1001", f.fAmt.Text)
        f.Tamt.Text = ""
        Assert.Equal("1001", f.fAmt.Text)
    End Sub

    <Fact>
    Public Sub SaveOrder_CreditLimitExceededIsRefused()
        Harness.Start()
        Buyer(1, "RAM STORE", "19", "Sundry Debtors", 100)
        ' A debit of 500 in L1 is above the limit of 100, so the order is refused, dAmt shows 500
        ' and no invoice is saved.
        Exec("insert into L1 values (9,'01-02-2026','Cr','x','Sale Journal',500,0,'')")
        Dim f = Open(New SaleOthersAttaGST)
        f.cnew.PerformClick()
        f.cdat.Value = D0
        Pick(f.bNam, "RAM STORE")
        f.saveMaster.PerformClick()
        Assert.Contains("Credit-Limit Exceeded for the Party.", Messages)
        Assert.Equal("500", f.dAmt.Text)
        Assert.Equal(0, Rows("select * from SaleMaster").Count)
    End Sub

    <Fact>
    Public Sub SaveOrder_DebtorWithASettledLedgerIsNotStopped()
        Harness.Start()
        Buyer(1, "RAM STORE", "19", "Sundry Debtors", 5000)
        Dim day = Function(n As Integer) Date.Today.AddDays(n).ToString("dd-MM-yyyy")
        ' Debits of 100 + 200 and a receipt credit of 300 settle L1 to zero; OnDialog closes any
        ' dialog the save opens.
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer, NetAmt) values (9,?,'RAM STORE',200)", day(-2))
        Exec("insert into L1 values (1,?,'Cr','x','Journal',100,0,'')", day(-1))
        Exec("insert into L1 values (2,?,'Cr','x','Sale Journal',200,0,'')", day(-2))
        Exec("insert into L1 values (3,?,'Dr','x','Receipt',0,300,'')", day(-5))
        OnDialog = Sub(d) d.Close()
        Order(Open(New SaleOthersAttaGST), "RAM STORE")
        ' No overdue message appears, and the new order is saved next to invoice 9, giving 2 rows.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("1-Days Before"))
        Assert.Equal(2, Rows("select * from SaleMaster").Count)
    End Sub

    <Fact>
    Public Sub LoadStepAndDelete_InvoiceItemAndVouchers()
        Harness.Start()
        Invoice()
        Dim g = Open(New SaleOthersAttaGST)
        ' upMemo on a fresh form loads invoice 1 with voucher 2, a net of 788 and one item line.
        g.upMemo.PerformClick()
        Assert.Equal("1", g.cNo.Text)
        Assert.Equal("RAM STORE", g.bNam.Text)
        Assert.Equal("2", g.crVou.Text)
        Assert.Equal("788", g.fAmt.Text)
        Assert.Equal("1", g.co.Text)
        ' Double-clicking cell (1, 0) loads the item line for editing.
        Raise(g.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("DTM_500", g.comm.Text)
        g.tno.Text = "WB09" : g.updat.PerformClick()
        Assert.Equal("WB09", Rows("select Vehicle from SaleMaster")(0)(0))
        g.delete_item.PerformClick()
        Assert.Equal(0, Rows("select * from SaleItem").Count)
        Assert.Equal("0", g.co.Text)
        ' cDELETE removes the invoice row, its L1 journals and its vouchers, so the next number
        ' drops back to 1.
        g.cDELETE.PerformClick()
        Assert.Equal(0, Rows("select * from SaleMaster").Count)
        Assert.Equal(0, Rows("select * from L1").Count)
        Assert.Equal(0, Rows("select * from Voucher").Count)
        Assert.Equal("1", g.cNo.Text)
    End Sub

    ''' <summary>Today's orders skip an item line with no crates or pieces in their totals.</summary>
    <Fact>
    Public Sub TodayOrdersSkipEmptyCratesAndPieces()
        Harness.Start()
        Dim f = Invoice()
        ' This line has null Crate and PC.
        Exec("insert into SaleItem (Invoice, Commodity) values (1,'DTM_500')")
        f.Button11.PerformClick()
        Dim t = Opened(Of SaleOrderToday)()
        Assert.Equal({"2", "30"}, {t.crt.Text, t.pc.Text})
    End Sub

    <Fact>
    Public Sub ListsReportsAndGstHsnOutput()
        Harness.Start()
        Dim f = Invoice()
        f.Button11.PerformClick()
        Dim t = Application.OpenForms.OfType(Of SaleOrderToday).Last
        Assert.Equal("2", t.crt.Text)
        Assert.Equal("30", t.pc.Text)
        Exec("update SaleMaster set Vehicle='WB01'")
        ' Clicking the vehicle box lists the vehicles stored on saved invoices.
        Raise(f.tno, "Click")
        Assert.Contains("WB01", f.tno.Items.Cast(Of Object).Select(Function(x) x.ToString))
        f.dp1.Value = D0.AddDays(-5) : f.dp2.Value = D0.AddDays(5)
        f.totSeller.PerformClick()
        Assert.Equal("1", f.co.Text)
        Pick(f.comm1, "DTM_500") : f.totType.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' An unknown product matches no invoice, so the count is 0.
        f.comm1.Text = "NONE" : f.totType.PerformClick()
        Assert.Equal("0", f.co.Text)
        ' The GST/HSN output writes one SalePrint row that carries the buyer's GSTIN from Ledger,
        ' and it sets the shared report type.
        Raise(f.Button12, "Click")
        Dim p = Rows("select Invoice, BuyerGST, BuyerAddress, Crate from SalePrint")
        Assert.Equal(1, p.Count)
        Assert.Equal("19AB", p(0)(1))
        Assert.Equal("BillGstOutComm", Module1.Type)
        Assert.Equal("1", f.co.Text)
    End Sub

    Private Shared Sub Sale(ByVal inv As Integer, ByVal crt As Integer, ByVal pc As Integer, ByVal amt As Double)
        ' Writes a finalized invoice on vehicle WB01 whose VNo equals its invoice number, with one
        ' item line that has 1 free piece and tax 1 + 1 = 2.
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer, BuyerAddress, Vehicle, NetAmt, VNo, Ledger, Status) values (?,'10-02-2026','RAM STORE','Kolkata','WB01',?,?,'RAM STORE','y')", inv, amt, inv)
        Exec("insert into SaleItem (Invoice, Commodity, Crate, Box, PC, FreePC, SamplePC, DisputePC, FreightPC, AmtAfterTax, CGSTAmt, SGSTAmt, IGSTAmt, TotalTax, PromoDisc) values (?,'DTM_500',?,0,?,1,0,0,0,?,1,1,0,2,0)", inv, crt, pc, amt)
    End Sub

    <Fact>
    Public Sub DashBoard_DespatchSummaryTotalsAndDoubleClickOpensInvoice()
        Harness.Start()
        Buyer(1, "RAM STORE", "19")
        ' Invoice 42 has 2 crates, 30 pieces and 787.5; invoice 43 has 1 crate, 12 pieces and 300.
        Sale(42, 2, 30, 787.5)
        Sale(43, 1, 12, 300)
        Dim d = Open(New DashBoardSelect)
        Assert.Contains("RAM STORE", d.rBuy.Items.Cast(Of Object).Select(Function(x) x.ToString))
        d.dp1.Value = D0.AddDays(-5) : d.dp2.Value = D0.AddDays(5)
        ' Crates total 2 + 1 = 3 and the amount 787.5 + 300 = 1087.5; pieces 30 + 12 plus the two
        ' free pieces make 44.
        d.Sal.PerformClick()
        Dim s = Rows("select Crate_Box, Total_PC, CRATE_PC, Extra_PC from SaleProductReport")
        Assert.Equal(3.0, CDbl(s(0)(0)))
        Assert.Equal(8.0, CDbl(s(0)(3)))
        Assert.Equal("1", d.co.Text)
        Assert.Equal(1087.5, CDbl(d.dg1.Rows(0).Cells(7).Value))
        Assert.Equal(44.0, CDbl(d.dg1.Rows(0).Cells(8).Value))
        Totals(d.dg1, 7, 1087.5)
        Pick(d.tno, "WB01") : d.Button7.PerformClick()
        Assert.Equal("1087.50", d.Tamt.Text)
        Totals(d.dg1, 12, 1087.5)
        Pick(d.comm, "DTM_500") : d.Button5.PerformClick() : Totals(d.dg1, 12, 1087.5)
        d.Button1.PerformClick() : Totals(d.dg1, 1, 44)
        ' Every ledger is put under salesman S1 before the salesman view runs.
        Exec("update Ledger set UnderSalesman='S1'") : d.sMan.Text = "S1" : d.Button11.PerformClick() : Totals(d.dg1, 1, 44)
        Assert.DoesNotContain("Duplicate or Empty Product Code.", Messages)
        d.Button3.PerformClick()
        Assert.Equal("1087.50", d.Tamt.Text)
        Totals(d.dg1, 4, 1087.5)
        ' Double-clicking the first row opens invoice 42 in a new invoice form.
        Raise(d.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Dim g = Application.OpenForms.OfType(Of SaleOthersAttaGST).Last
        Assert.Equal("42", g.cNo.Text)
        Assert.Equal("RAM STORE", g.bNam.Text)
        Assert.Equal("787.50", g.Tamt.Text)
        Assert.Equal("1", g.co.Text)
        ' A product with no Commo row gets its own column, named after it.
        Exec("insert into SaleItem (Invoice, Commodity, PC, FreePC, SamplePC, DisputePC, FreightPC) values (43,'ZZ_OLD',5,0,0,0,0)")
        ' ZZ_OLD's 5 pieces fill its own column 2 and raise column 3 to 44 + 5 = 49.
        d.Button1.PerformClick() : Totals(d.dg1, 2, 5) : Totals(d.dg1, 3, 49)
        d.Button11.PerformClick() : Totals(d.dg1, 2, 5) : Totals(d.dg1, 3, 49)
    End Sub
End Class
