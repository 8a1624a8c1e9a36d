''' <summary>The product return SaleOtherReturn, the crate return SaleOthersAttaGSTReturn and the
''' unused order entry SaleOrderNotUsed, driven through their controls.</summary>
Public Class SaleReturnTests
    ''' <summary>
    ''' Fixed reference day for these tests. Invoices are dated the day before it, and report
    ''' periods are set around it so that those invoices fall inside.
    ''' </summary>
    Private Shared ReadOnly D0 As New Date(2026, 2, 10)

    ''' <summary>
    ''' Gives the first row of a query as strings, in column order, so that a whole row can be
    ''' compared with one array.
    ''' </summary>
    Private Shared Function Cells(ByVal sql As String) As String()
        Return Rows(sql)(0).ItemArray.Select(Function(x) x.ToString).ToArray
    End Function

    ''' <summary>A ledger with its L(id) table (vNo primary key, as LedgerEntry makes it), and the product
    ''' DTM_500 (rate 25, CGST/SGST 2.5, 12 per crate).</summary>
    Private Shared Sub Ledger(ByVal id As Integer, ByVal name As String, Optional ByVal grp As String = "Sundry Debtors", Optional ByVal head As String = "", Optional ByVal crates As Double = 0)
        ' The phone is built as "9830" plus the id, so ledger 1 gets 98301 and ledger 2 gets
        ' 98302. Both values are asserted later.
        Exec("insert into Ledger (IDno, LName, gName, HeadType, Address, OpenDate, OpenDebit, OpenCredit, Phone, OpenCrate, Route) values (?,?,?,?,'Kolkata','01-01-2026',0,0,?,?,'R1')", id, name, grp, head, "9830" & id, crates)
        ' Postings for this ledger land in its own L<id> table. The tests check the rows there by
        ' vNo.
        Exec("create table L" & id & " (vNo number primary key, vDate Text, DrCr Text, Lname Text, vType Text, Debit Number, Credit Number, Remark Text)")
        ' The product is inserted only while Commo is empty, so calling Ledger several times in
        ' one test still leaves a single DTM_500 row.
        If Rows("select * from Commo").Count = 0 Then Exec("insert into Commo values ('DTM_500',25,1000,'01-01-2026','0401',2.5,2.5,0,'PC','D5',30,12,0,0,0)")
        loadTables()
    End Sub

    ''' <summary>Invoice n of RAM STORE (ledger 1) in the live 32-column SaleMaster, with one SaleItem line.</summary>
    Private Shared Sub Invoice(ByVal n As Integer, ByVal crates As Integer, Optional ByVal comm As String = "DTM_500")
        ' VNo is n + 6, so invoice 1 carries voucher 7. The order tests expect 7 both as the
        ' form's vno and as the vNo of the L1 posting.
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer, BuyerAddress, Vehicle, DriverName, DriverPhone, VNo, Ledger, Remark, ExtraCrate) values (?,?,'RAM STORE','Kolkata','WB01','DRIVER A','99000',?,'RAM STORE','',0)", n, D0.AddDays(-1).ToString("dd-MM-yyyy"), n + 6)
        ' Each crate is 12 pieces at rate 25, which is 300 per crate. For 4 crates that gives 48
        ' PC and 1200. Tax is 0, so AmtAfterTax equals Amount.
        Exec("insert into SaleItem (Invoice, Commodity, HSN, Crate, Box, PC, MRP, Rate, Amount, D_BASIC, TotalTax, AmtAfterTax) values (?,?,'0401',?,0,?,30,25,?,?,0,?)", n, comm, crates, crates * 12, crates * 300, crates * 300, crates * 300)
    End Sub

    ''' <summary>SaleOtherReturn with return 1 saved against invoice 1 (voucher 1).</summary>
    Private Shared Function SavedReturn() As SaleOtherReturn
        Ledger(1, "RAM STORE")
        Invoice(1, 4)
        ' The return is created against invoice 1 with location FACTORY. Later tests rely on it
        ' being return number 1.
        Dim f = Open(New SaleOtherReturn)
        f.cdat.Value = D0
        Pick(f.cNo1, "1")
        f.loc1.Text = "FACTORY"
        f.saveMaster.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ProductReturn_ItemSavedThenDeleted()
        Harness.Start()
        Dim f = SavedReturn()
        ' Picks header columns by position. Vehicle WB01 and driver DRIVER A come from invoice 1,
        ' and the location is the FACTORY typed into the form.
        Assert.Equal({"1", "RAM STORE", "1", "WB01", "DRIVER A", "1", "FACTORY", "no"}, {0, 2, 3, 4, 5, 9, 12, 13}.Select(Function(i) Rows("select * from SaleMasterProRetu")(0)(i).ToString))
        Pick(f.comm, "DTM_500")
        ' The Leave events fill the derived boxes just as tabbing out would. Two crates give 24
        ' pieces.
        f.crt.Text = "2" : Raise(f.crt, "Leave")
        Raise(f.rat, "Leave")
        ' Clicking ttax computes the tax. The expected row works out as 2 × 12 × 25 = 600, then 5%
        ' (2.5 + 2.5) is 30, giving an AmtAfterTax of 630.
        Raise(f.ttax, "Click")
        f.bsave_1.PerformClick()
        Assert.Equal({"1", "DTM_500", "2", "24", "600", "600", "630", "Damage", "Allowed"}, Cells("select SaleReturnNo, Commodity, Crate, PC, Amount, D_BASIC, AmtAfterTax, ReturnStatus, Action from SaleItemProRetu"))
        ' co2 counts item lines. Tamt shows two decimals, while fAmt shows the whole-rupee figure.
        Assert.Equal({"1", "2", "630.00", "630"}, {f.co2.Text, f.Tcrt.Text, f.Tamt.Text, f.fAmt.Text})
        f.delete_item.PerformClick()
        Assert.Equal(0, Rows("select * from SaleItemProRetu").Count)
        ' The line count and the total fall back to zero once the only line is removed.
        Assert.Equal({"0", "0.00"}, {f.co2.Text, f.Tamt.Text})
    End Sub

    <Fact>
    Public Sub ProductReturn_FinalizeCreditsBuyerAndPromoJournal()
        Harness.Start()
        Dim f = SavedReturn()
        ' fAmt is the amount credited to the buyer, and TotProAmt becomes the separate journal
        ' debit.
        f.fAmt.Text = "500" : f.TotProAmt.Text = "40"
        f.finalS.PerformClick()
        ' vNo 1 in L1 credits RAM STORE with the 500 typed into fAmt.
        Assert.Equal({"1", "Dr", "Sale Return No.:1", "Sale Return Journal", "0", "500"}, Cells("select vNo, DrCr, Lname, vType, Debit, Credit from L1 where vNo=1"))
        ' The 40 from TotProAmt is posted as a second entry, vNo 2, on the debit side.
        Assert.Equal({"2", "Journal", "40", "0"}, Cells("select vNo, vType, Debit, Credit from L1 where vNo=2"))
        ' The finalized amount is also written back to the return header as NetAmt.
        Assert.Equal("500", Cells("select NetAmt from SaleMasterProRetu")(0))
        Assert.Equal(" Successfully Ledger Saved.", Messages.Last)
    End Sub

    <Fact>
    Public Sub ProductReturn_DeleteRemovesItemsHeaderAndItsPostingsOnly()
        Harness.Start()
        Dim f = SavedReturn()
        Pick(f.comm, "DTM_500")
        f.bsave_1.PerformClick()
        f.fAmt.Text = "500" : f.TotProAmt.Text = "40"
        f.finalS.PerformClick()
        ' An unrelated sale posting is added to L1 so the delete can be shown to remove only the
        ' return's own postings.
        Exec("insert into L1 values (3,'10-02-2026','Cr','Sale:9','Sale Journal',900,0,'')")
        ' Clicking cNo loads the list of saved returns before one is picked.
        Raise(f.cNo, "Click")
        Pick(f.cNo, "1")
        Assert.Equal({"1", "RAM STORE", "1"}, {f.vno.Text, f.bNam.Text, f.co2.Text})
        f.cDELETE.PerformClick()
        Assert.Equal(0, Rows("select * from SaleItemProRetu").Count + Rows("select * from SaleMasterProRetu").Count)
        ' Only the unrelated vNo 3 survives. The return's vNo 1 and 2 rows are gone.
        Assert.Equal({"3"}, Rows("select vNo from L1").Cast(Of DataRow).Select(Function(x) x(0).ToString))
        ' After the delete the number box offers 1 again, since no return remains.
        Assert.Equal("1", f.cNo.Text)
    End Sub

    <Fact>
    Public Sub ProductReturn_ProductBasedListsThatProductInThePeriod()
        Harness.Start()
        Ledger(1, "RAM STORE")
        ' Rows are inserted directly, so the report is tested without going through the form's
        ' saves.
        Exec("insert into SaleMasterProRetu (SaleReturnNo, Return_Date, Buyer, Invoice) values (1,'10-02-2026','RAM STORE',1)")
        Exec("insert into SaleItemProRetu (SaleReturnNo, Commodity, Crate, PC, AmtAfterTax, PromoDisc) values (1,'DTM_500',3,36,900,0)")
        Exec("insert into SaleItemProRetu (SaleReturnNo, Commodity, Crate, PC, AmtAfterTax, PromoDisc) values (1,'CURD',5,60,700,0)")
        Exec("insert into Commo (Commodity) values ('CURD')")
        Dim f = Open(New SaleOtherReturn)
        f.dp1.Value = D0.AddDays(-1) : f.dp2.Value = D0.AddDays(1)
        f.totType.PerformClick()
        ' Without a product chosen in comm1 the report stops with a message and lists nothing.
        Assert.Equal("Product not Selected.", Messages.Last)
        Pick(f.comm1, "DTM_500")
        f.totType.PerformClick()
        ' Only the DTM_500 line is listed, showing 3 crates, 36 pieces and 900. The CURD line of
        ' the same return is left out.
        Assert.Equal({"1", "3", "36", "900.00"}, {f.co2.Text, f.Tcrt.Text, f.Tpc.Text, f.Tamt.Text})
    End Sub

    ''' <summary>Blank tax amount and total boxes count as 0.</summary>
    <Fact>
    Public Sub ProductReturn_BlankBoxesCountAsZero()
        Harness.Start()
        Dim f = SavedReturn()
        Pick(f.comm, "DTM_500")
        f.IGSTamt.Text = "" : f.CGSTamt.Text = "15" : f.SGSTamt.Text = "15"
        ' The blank IGST counts as 0, so ttax is 0 + 15 + 15.
        Assert.Equal("30", f.ttax.Text)
        f.Tamt.Text = ""
        ' Clearing Tamt leaves fAmt at 0 rather than raising an error.
        Assert.Equal("0", f.fAmt.Text)
    End Sub

    ''' <summary>The party-wise return report: a product without a code gets a column named after it.</summary>
    <Fact>
    Public Sub ProductReturn_PartyReportKeepsProductWithoutCode()
        Harness.Start()
        Ledger(1, "RAM STORE")
        Exec("insert into SaleMasterProRetu (SaleReturnNo, Return_Date, Buyer, Invoice) values (1,'10-02-2026','RAM STORE',1)")
        Exec("insert into SaleItemProRetu (SaleReturnNo, Commodity, Crate, PC) values (1,'DTM_500',3,36)")
        Exec("insert into SaleItemProRetu (SaleReturnNo, Commodity, Crate, PC) values (1,'CURD',5,60)")
        ' CURD has a Commo row with no product code, unlike DTM_500.
        Exec("insert into Commo (Commodity) values ('CURD')")
        Dim f = Open(New SaleOtherReturn)
        f.dp1.Value = D0.AddDays(-1) : f.dp2.Value = D0.AddDays(1)
        f.Button2.PerformClick()
        ' DTM_500 is reported under its code D5, and CURD under its own name. TotalPC is 60 + 36 =
        ' 96.
        Assert.Equal({"RAM STORE", "60", "36", "96"}, Cells("select Buyer, CURD, D5, TotalPC from SalePartyReport"))
        ' The export is checked only by finding the buyer's name in the written file.
        RegisterTests.ExportFromBin(f.exp_excel)
        Assert.Contains("RAM STORE", IO.File.ReadAllText("report.xls"))
    End Sub

    ''' <summary>Crate return 1 by vehicle WB01 and DRIVER A: 35 crates back from RAM STORE.</summary>
    Private Shared Function CrateReturn() As SaleOthersAttaGSTReturn
        ' RAM STORE opens with 10 crates due, which feeds the balances below.
        Ledger(1, "RAM STORE", , , 10)
        ' The driver and vehicle are ledgers with their own HeadType, so they can be picked on the
        ' form.
        Ledger(2, "DRIVER A", "Sundry Creditors", "Driver")
        Ledger(3, "WB01", "Sundry Creditors", "Vehicle")
        ' Invoice 1 sends 40 crates to RAM STORE.
        Invoice(1, 40)
        Dim f = Open(New SaleOthersAttaGSTReturn)
        f.cdat.Value = D0
        ' The Click fills the vehicle list before WB01 is picked.
        Raise(f.tno, "Click")
        Pick(f.tno, "WB01")
        Pick(f.dNam, "DRIVER A")
        f.saveMaster.PerformClick()
        Pick(f.bNam, "RAM STORE")
        f.crt.Text = "35"
        ' Saving the item records 35 crates coming back from RAM STORE.
        f.bsave_1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub CrateReturn_SavedReloadsWithItemsAndDueCrates()
        Harness.Start()
        Dim f = CrateReturn()
        ' Picking DRIVER A fills its phone, which Ledger built as "9830" plus id 2.
        Assert.Equal("98302", f.dMob.Text)
        Assert.Equal({"1", f.cdat.Text, "WB01", "DRIVER A", "0"}, Cells("select * from SaleMasterRetu"))
        ' The item row copies the buyer's address and phone from the ledger. It has no commodity,
        ' and its crates are 35.
        Assert.Equal({"1", "RAM STORE", "Kolkata", "98301", "35", "", "0", "0", "0", "Damage", "Allowed", ""}, Cells("select * from SaleItemRetu"))
        f.dueCalc.PerformClick()
        ' Crates due are 10 opening + 40 sent − 35 returned = 15.
        Assert.Equal("15", f.dCrt.Text)
        ' With null opening amounts the due amount reads 0, and the crate figure is unchanged.
        Exec("update Ledger set OpenDebit=Null, OpenCredit=Null") : f.dueCalc.PerformClick()
        Assert.Equal({"15", "0"}, {f.dCrt.Text, f.dAmt.Text})
        f.new_inv.PerformClick()
        ' A new return takes the next number, 2, and clears the vehicle.
        Assert.Equal({"2", ""}, {f.cNo.Text, f.tno.Text})
        f.upMemo.PerformClick()
        ' upMemo reloads return 1 with its vehicle, driver, single line and 35 crates.
        Assert.Equal({"1", "WB01", "DRIVER A", "1", "35"}, {f.cNo.Text, f.tno.Text, f.dNam.Text, f.co.Text, f.Tcrt.Text})
        f.downMemo.PerformClick()
        Assert.Equal("1", f.cNo.Text)
        f.tno.Text = "WB02"
        ' Updating rewrites the saved header's vehicle from the form.
        f.updat.PerformClick()
        Assert.Equal("WB02", Cells("select Vehicle from SaleMasterRetu")(0))
    End Sub

    <Fact>
    Public Sub CrateReturn_ItemRefilledDeletedThenReturnDeleted()
        Harness.Start()
        Dim f = CrateReturn()
        Pick(f.comm, "DTM_500")
        ' Picking the product fills rate, HSN and MRP from its Commo row.
        Assert.Equal({"25", "0401", "30"}, {f.rat.Text, f.hsn.Text, f.mrp.Text})
        f.crt.Text = "2" : f.pc.Text = "4" : Raise(f.rat, "Leave")
        f.bsave_1.PerformClick()
        ' There are now two lines. Tcrt is 35 + 2 = 37, and Tamt 100.00 equals the 4 loose pieces
        ' at rate 25.
        Assert.Equal({"2", "37", "4", "100.00"}, {f.co.Text, f.Tcrt.Text, f.Tpc.Text, f.Tamt.Text})
        ' Calls the grid's protected OnCellDoubleClick through reflection so that the form's
        ' CellDoubleClick handler runs for row 0, the 35-crate line.
        f.dg1.GetType.GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dg1, {New DataGridViewCellEventArgs(1, 0)})
        ' Row 0 has no commodity, so comm comes back blank while crt shows its 35.
        Assert.Equal({"35", ""}, {f.crt.Text, f.comm.Text})
        f.delete_item.PerformClick()
        ' Deleting the loaded line leaves only the DTM_500 line.
        Assert.Equal({"DTM_500"}, Rows("select Commodity from SaleItemRetu").Cast(Of DataRow).Select(Function(x) x(0).ToString))
        f.cDELETE.PerformClick()
        Assert.Equal(0, Rows("select * from SaleItemRetu").Count + Rows("select * from SaleMasterRetu").Count)
        ' With no return left, the number box returns to 1.
        Assert.Equal("1", f.cNo.Text)
    End Sub

    <Fact>
    Public Sub CrateReturn_UpToDateCrateBalancePerParty()
        Harness.Start()
        Dim f = CrateReturn()
        f.Button2.PerformClick()
        ' The columns are buyer, opening 10, sent 40, returned 35 and balance 15.
        Assert.Equal({"RAM STORE", "10", "40", "35", "15"}, f.dg1.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString))
        RegisterTests.ExportFromBin(f.exp_excel)
        Assert.Contains("RAM STORE", IO.File.ReadAllText("report.xls"))
    End Sub

    ''' <summary>SHYAM STORE, with no ledger and no crate return, took 3 crates before the period:
    ''' both balances list it, and the periodic one rolls its opening forward though RAM STORE's
    ''' ledger opens on dp1.</summary>
    <Fact>
    Public Sub CrateReturn_BalancesListBuyersWithoutReturns()
        Harness.Start()
        Dim f = CrateReturn()
        ' This invoice falls before the period, and SHYAM STORE has no ledger row and no return.
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer, ExtraCrate) values (2,'20-12-2025','SHYAM STORE',0)")
        Exec("insert into SaleItem (Invoice, Commodity, Crate) values (2,'DTM_500',3)")
        f.Button2.PerformClick()
        ' In the up-to-date balance its 3 crates show as sent, with no opening.
        Assert.Equal({"SHYAM STORE", "0", "3", "0", "3"}, f.dg1.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString))
        f.dp1.Value = New Date(2026, 1, 1) : f.dp2.Value = D0
        ' Button6 runs the periodic balance from the first of January to D0.
        f.Button6.PerformClick()
        ' RAM STORE's invoice lies inside the period, so its row is unchanged at 10, 40, 35 and
        ' 15.
        Assert.Equal({"RAM STORE", "10", "40", "35", "15"}, f.dg1.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString))
        ' SHYAM STORE's earlier 3 crates move into the opening column, with nothing sent in the
        ' period.
        Assert.Equal({"SHYAM STORE", "3", "0", "0", "3"}, f.dg1.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString))
    End Sub

    ''' <summary>The allowed-return report gives each product its column: D5 though D50 came first,
    ''' and ZZZ, which has no Commo row, under its own name.</summary>
    <Fact>
    Public Sub CrateReturn_AllowedReturnReportKeepsEveryProduct()
        Harness.Start()
        Dim f = CrateReturn()
        ' AAA carries code D50. It is inserted after DTM_500's D5.
        Exec("insert into Commo (Commodity, ProductCode, UnitWeight) values ('AAA','D50',0)")
        For Each x In {"AAA|6", "DTM_500|4", "ZZZ|2"}
            ' Each entry is split into a commodity and a piece count, and written as an Allowed
            ' return line.
            Exec("insert into SaleItemRetu (ReturnID, Buyer, Commodity, PC, Action) values (1,'RAM STORE',?,?,'Allowed')", x.Split("|"c)(0), CInt(x.Split("|"c)(1)))
        Next
        f.dp1.Value = D0.AddDays(-1) : f.dp2.Value = D0.AddDays(1)
        f.Button12.PerformClick()
        ' The columns are D50 6, D5 4 and ZZZ 2 under its own name. TotalPC is 6 + 4 + 2 = 12.
        Assert.Equal({"6", "4", "2", "12"}, Cells("select D50, D5, ZZZ, TotalPC from SalePartyReport where Buyer='RAM STORE'"))
    End Sub

    <Fact>
    Public Sub CrateReturn_PrintFillsSalePrintRetu()
        Harness.Start()
        Dim f = CrateReturn()
        f.Button1.PerformClick()
        ' The print table joins the return header's vehicle with the item's buyer and its 35
        ' crates.
        Assert.Equal({"1", "WB01", "RAM STORE", "35"}, Cells("select ReturnID, Vehicle, Buyer, RecCrate from SalePrintRetu"))
        ' The shared Type value names the report that printing selected.
        Assert.Equal("salebillRetu", [Type])
    End Sub

    ''' <summary>Orders 1 (two lines) and 2 in the live layout, and the form opened on them.</summary>
    Private Shared Function Orders() As SaleOrderNotUsed
        Ledger(1, "RAM STORE")
        Invoice(1, 2)
        ' A second line on invoice 1 has 1 crate at 250.4, so the order totals 600 + 250.4 =
        ' 850.40.
        Exec("insert into SaleItem (Invoice, Commodity, Crate, PC, AmtAfterTax, TotalTax) values (1,'CURD',1,12,250.4,0)")
        ' Order 2 is 3 crates of CURD, which is 900.
        Invoice(2, 3, "CURD")
        Exec("insert into Commo (Commodity) values ('CURD')")
        Return Open(New SaleOrderNotUsed)
    End Function

    <Fact>
    Public Sub OrderEntry_NumberingAndReloadWithItems()
        Harness.Start()
        Dim f = Orders()
        ' With orders 1 and 2 saved, the form opens on the next number, 3.
        Assert.Equal("3", f.cNo.Text)
        f.cNo.Text = "" : f.cnew.PerformClick()
        ' The list holds the saved orders 1 and 2, and cnew refills the box with 3.
        Assert.Equal({"3", "1", "2"}, {f.cNo.Text, f.cNo.Items(0), f.cNo.Items(1)})
        Pick(f.cNo, "1")
        ' vno 7 is invoice 1's VNo of 1 + 6. Tcrt is 2 + 1 = 3, and fAmt rounds 850.40 to 850.
        Assert.Equal({"RAM STORE", "WB01", "DRIVER A", "7", "2", "3", "850.40", "850"}, {f.bNam.Text, f.tno.Text, f.dNam.Text, f.vno.Text, f.co.Text, f.Tcrt.Text, f.Tamt.Text, f.fAmt.Text})
        Assert.True(f.rd33.Checked)
        f.rd11.PerformClick()
        Assert.Equal("Cash", f.lna.Text)
        f.upMemo.PerformClick()
        ' upMemo moves to order 2, which has its single CURD line.
        Assert.Equal({"2", "1"}, {f.cNo.Text, f.co.Text})
    End Sub

    <Fact>
    Public Sub OrderEntry_FinalizeKeepsOneLedgerRow()
        Harness.Start()
        Dim f = Orders()
        Pick(f.cNo, "1")
        f.finalS.PerformClick()
        f.finalS.PerformClick()
        ' Two Finalize clicks still leave one L1 row, voucher 7, debiting the rounded 850.
        Assert.Equal({"7", "Sale Journal", "850", "0"}, Cells("select vNo, vType, Debit, Credit from L1"))
        Assert.Equal(1, Rows("select * from L1").Count)
        Assert.Equal("850", Cells("select NetAmt from SaleMaster where Invoice=1")(0))
    End Sub

    <Fact>
    Public Sub OrderEntry_ItemAndOrderDeleted()
        Harness.Start()
        Dim f = Orders()
        Pick(f.cNo, "1")
        f.finalS.PerformClick()
        ' Double-clicks row 1, the CURD line of order 1, through the grid's protected handler.
        f.dg1.GetType.GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.dg1, {New DataGridViewCellEventArgs(1, 1)})
        Assert.Equal("CURD", f.comm.Text)
        f.delete_item.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.cDELETE.PerformClick()
        ' The delete removes order 1's header, its remaining item and its L1 posting.
        Assert.Equal(0, Rows("select * from SaleMaster where Invoice=1").Count + Rows("select * from SaleItem where Invoice=1").Count + Rows("select * from L1").Count)
        ' Order 2's item is untouched, and the box returns to the next number, 3.
        Assert.Equal(1, Rows("select * from SaleItem").Count)
        Assert.Equal("3", f.cNo.Text)
    End Sub

    <Fact>
    Public Sub OrderEntry_ReportsListLines()
        Harness.Start()
        Dim f = Orders()
        f.dp1.Value = D0.AddDays(-2) : f.dp2.Value = D0
        Raise(f.Button2, "Click")
        ' Both invoices fall in the period, so all three item lines are listed.
        Assert.Equal("3", f.co.Text)
        Pick(f.comm1, "CURD")
        f.totType.PerformClick()
        ' Only CURD lines count: 2 of them, with 1 + 3 = 4 crates.
        Assert.Equal({"2", "4"}, {f.co.Text, f.Tcrt.Text})
        f.bNam.Text = "RAM STORE"
        f.totSeller.PerformClick()
        ' All lines belong to RAM STORE, so the seller filter still lists 3.
        Assert.Equal("3", f.co.Text)
        f.totPeri.PerformClick()
        Assert.Equal("3", f.co.Text)
    End Sub

    ''' <summary>Blank discount, tax amount and total boxes count as 0 instead of stopping the form.</summary>
    <Fact>
    Public Sub OrderEntry_BlankBoxesCountAsZero()
        Harness.Start()
        Dim f = Orders()
        f.amt.Text = "1000" : f.dis.Text = ""
        Raise(f.dis, "Leave")
        Raise(f.bas, "Leave")
        ' A blank discount counts as 0, so the base stays at the amount of 1000.
        Assert.Equal("1000", f.bas.Text)
        f.IGSTamt.Text = "" : f.CGSTamt.Text = "25" : f.SGSTamt.Text = "25"
        Assert.Equal("50", f.ttax.Text)
        f.CGSTrat.Text = "2.5" : f.SGSTrat.Text = "2.5" : f.IGSTrat.Text = ""
        Raise(f.ttax, "Click")
        ' The rates of 2.5 + 2.5 on 1000 give 50.00 tax and a grand total of 1050.
        Assert.Equal({"50.00", "1050"}, {f.ttax.Text, f.gtot.Text})
        ' No assertion follows, so the test only requires that clearing Tamt raises no exception.
        f.Tamt.Text = ""
    End Sub

    ''' <summary>Picking another party on a loaded order keeps its item lines and drops the first
    ''' party's GST number.</summary>
    <Fact>
    Public Sub OrderEntry_PartyPickKeepsItemsAndDropsOldGst()
        Harness.Start()
        Dim f = Orders()
        Ledger(2, "SHYAM STORE")
        Exec("update SaleMaster set BuyerGST='19AB'")
        Pick(f.cNo, "1")
        ' Loading order 1 shows the GST number stored on its header.
        Assert.Equal("19AB", f.gstNo.Text)
        f.bNam.Items.Add("SHYAM STORE") : Pick(f.bNam, "SHYAM STORE")
        ' The new party has no GST on record, and row 1 still holds the CURD line.
        Assert.Equal({"", "CURD"}, {f.gstNo.Text, f.dg1.Rows(1).Cells(1).Value.ToString})
    End Sub

    ''' <summary>The form writes SaleMaster in its 21-column and SaleItem in its 23-column layout; the
    ''' live tables are wider, so both saves report the error and write nothing.</summary>
    <Fact>
    Public Sub OrderEntry_SavesDoNotFitTheLiveLayout()
        Harness.Start()
        Dim f = Orders()
        f.bNam.Text = "RAM STORE"
        f.saveMaster.PerformClick()
        ' The failed insert's message names the 21 values the form supplies.
        Assert.Contains("21 values", Messages.Last)
        Assert.Equal(0, Rows("select * from SaleMaster where Invoice=3").Count)
        Pick(f.cNo, "1")
        Pick(f.comm, "DTM_500")
        f.bsave_1.PerformClick()
        Assert.Contains("23 values", Messages.Last)
        ' Order 1 still has exactly its two original lines.
        Assert.Equal(2, Rows("select * from SaleItem where Invoice=1").Count)
    End Sub
End Class
