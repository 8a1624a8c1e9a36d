Imports System.IO

''' <summary>The store purchase PurchaseRice, its return PurchaseRiceReturn and the product master
''' SetOpeningProduct, driven through their controls.</summary>
Public Class PurchaseTests
    ''' <summary>
    ''' Memo and invoice date for every memo built here; the report tests set their periods around
    ''' it, and the ledger remark expects it written as 10-02-2026.
    ''' </summary>
    Private Shared ReadOnly D0 As New Date(2026, 2, 10)

    ''' <summary>The control of that name on either purchase form.</summary>
    Private Shared Function C(ByVal f As Form, ByVal n As String) As Control
        ' Find with True searches nested containers too, and taking element 0 throws if no control
        ' has that name. Because it works through the Form base type, the generic Memo can reach
        ' controls on either purchase form.
        Return f.Controls.Find(n, True)(0)
    End Function

    Private Shared Sub Pick(ByVal f As Form, ByVal n As String, ByVal s As String)
        Dim b = DirectCast(C(f, n), ComboBox)
        ' Click is raised first so that any items the form loads on Click are present before
        ' IndexOf searches them. A text not in Items gives -1, which clears the selection.
        Raise(b, "Click")
        b.SelectedIndex = b.Items.IndexOf(s)
    End Sub

    ''' <summary>Supplier SUPP A (ledger 1 with L1) and MILK_POWDER (CGST/SGST 9, cost 150) at GODOWN.</summary>
    Private Shared Sub Setup()
        ' IDno 1 pairs SUPP A with the journal table L1 created next; the address and GSTIN here
        ' are what the form later shows in cAdd and gstNo.
        Exec("insert into Ledger (IDno, LName, gName, Address, OpenDebit, OpenCredit, Phone, GSTIN, State, StateCode) values (1,'SUPP A','Sundry Creditors','Kolkata',0,0,'98300','19AB','West Bengal','19')")
        ' Each run creates L1 afresh, so Setup can run only once per test: Memo calls it, so tests
        ' using Memo must not call it too.
        Exec("create table L1 (vNo Number primary key, vDate Text, DrCr Text, Lname Text, vType Text, Debit Number, Credit Number, Remark Text)")
        ' No column list is given, so these values must follow the Commo column order; tests read
        ' back unit KG, HSN 0402, tax 9 and cost 150 from this row.
        Exec("insert into Commo values ('MILK_POWDER',200,0,'01-01-2026','0402',9,9,0,'KG','MP',0,0,150,0,0)")
        ' The GODOWN location row is what lets an item save; SaveItem_ProductNotInCommoLocation
        ' shows a product without one is refused.
        Exec("insert into CommoLocation (SiteName, Commodity, OpeningQty) values ('GODOWN','MILK_POWDER',0)")
    End Sub

    ''' <summary>
    ''' Memo 1 from SUPP A: 10 KG at 100, CGST and SGST 9 (net 1180), freight 20, finalized (1200).
    ''' </summary>
    Private Shared Function Memo(Of T As {Form, New})(Optional ByVal finalize As Boolean = True) As T
        Setup()
        Dim f = Open(New T)
        Pick(f, "cBuy", "SUPP A")
        DirectCast(C(f, "cdat"), DateTimePicker).Value = D0
        C(f, "inv").Text = "INV-7" : DirectCast(C(f, "invDat"), DateTimePicker).Value = D0
        ' The header is saved before any item is entered, the same order the refusal tests use.
        Raise(C(f, "saveMaster"), "Click")
        Pick(f, "comm", "MILK_POWDER")
        C(f, "qt").Text = "10" : C(f, "rat").Text = "100"
        ' The Leave events run the amount chain: 10 × 100 = 1000, discount 0, CGST and SGST 9%
        ' give 90 each, net 1180.
        Raise(C(f, "dis"), "Leave")
        Raise(C(f, "CGSTrat"), "Leave") : Raise(C(f, "SGSTrat"), "Leave")
        DirectCast(C(f, "bsave_1"), Button).PerformClick()
        ' Freight is entered after the item and is not in the item net, so finalizing gives 1180 +
        ' 20 = 1200.
        C(f, "fri").Text = "20"
        ' Passing False leaves the memo unposted so a test can check screen totals or delete the
        ' item first.
        If finalize Then DirectCast(C(f, "finalS"), Button).PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub SaveMasterItemFinalize_WritesPurchaseAndSupplierJournal()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)(False)
        Assert.Equal("Kolkata", f.cAdd.Text)
        Assert.Equal("19AB", f.gstNo.Text)
        Assert.Equal("KG", f.uni.Text)
        Assert.Equal("150", f.costRate.Text)
        ' With one item the running total equals that item's net; freight is not yet included.
        Assert.Equal("1180.00", f.net.Text)
        Assert.Equal("1180.00", f.totA.Text)
        f.finalS.PerformClick()
        Dim m = Rows("select * from PurchaseMaster")
        Assert.Equal(1, m.Count)
        Assert.Equal("SUPP A", m(0)("Buyer"))
        ' The stored net is 1200 because finalize adds the 20 freight to the 1180 item total.
        Assert.Equal(1200.0, m(0)("NetAmount"))
        Assert.Equal(1.0, Rows("select * from Voucher")(0)("vNo"))
        Dim i = Rows("select * from PurchaseItem")
        ' The first 18 columns are compared by position: purchase 1, product, unit, qty 10, rate
        ' 100, amount 1000, the two 9% rates with 90 each, net 1180, location GODOWN and HSN last.
        Assert.Equal(New Object() {1.0, "MILK_POWDER", "KG", 0.0, 10.0, 100.0, 1000.0, 9.0, 150.0, 90.0, 1000.0, 1180.0, "GODOWN", 9.0, 90.0, 0.0, 0.0, "0402"}, i(0).ItemArray.Take(18).ToArray())
        Dim l = Rows("select * from L1")
        Assert.Equal("Purchase Journal", l(0)("vType"))
        Assert.Equal(1200.0, l(0)("Credit"))
        ' The supplier credit remark joins the supplier invoice number with the invoice date as
        ' dd-MM-yyyy.
        Assert.Equal("P.InvNo-INV-7(10-02-2026)", l(0)("Remark"))
    End Sub

    <Fact>
    Public Sub UnknownSupplier_IsRefusedOnSaveAndCheckLedger()
        Harness.Start()
        Setup()
        Dim f = Open(New PurchaseRice)
        f.cBuy.Text = "NOBODY"
        f.saveMaster.PerformClick()
        Raise(f.Button3, "Click")
        f.cBuy.Text = "SUPP A"
        Raise(f.Button3, "Click")
        ' Exactly three messages, in this order: the refused save, the failed check, then the
        ' successful check after the name is corrected.
        Assert.Equal({"NOBODY Invalid Ledger. Create New Ledger.", "NOBODY Invalid Ledger. Create New Ledger.", "SUPP A Ledger Present."}, Messages)
        Assert.Equal(0, Rows("select * from PurchaseMaster").Count)
    End Sub

    <Fact>
    Public Sub AmountChain_RateQtyDiscountTaxNet()
        Harness.Start()
        Dim f = Open(New PurchaseRice)
        ' Only the Leave on rate produces the formatted amount 4 × 250 = 1000.00.
        f.qt.Text = "4" : f.rat.Text = "250" : Raise(f.rat, "Leave")
        Assert.Equal("1000.00", f.amt.Text)
        f.dis.Text = "50"
        ' The taxable amount follows the discount text without a Leave and is not formatted to two
        ' places: 1000 − 50 = 950.
        Assert.Equal("950", f.tblAmt.Text)
        ' With discount back to 0, CGST 9% of 1000 is 90; SGST is empty, so net is 1090.
        f.dis.Text = "0" : f.CGSTrat.Text = "9" : Raise(f.CGSTrat, "Leave")
        Assert.Equal("90.00", f.CGSTamt.Text)
        Assert.Equal("1090.00", f.net.Text)
    End Sub

    <Fact>
    Public Sub SaveItem_ProductNotInCommoLocation_IsRefused()
        Harness.Start()
        Setup()
        Dim f = Open(New PurchaseRice)
        f.cBuy.Text = "SUPP A" : f.saveMaster.PerformClick()
        ' SUGAR has no Commo or CommoLocation row, so the item save is refused and nothing is
        ' written.
        f.comm.Text = "SUGAR" : f.bsave_1.PerformClick()
        Assert.Contains("SUGAR Invalid Item. Create New Item & Location.", Messages)
        Assert.Equal(0, Rows("select * from PurchaseItem").Count)
    End Sub

    <Fact>
    Public Sub SelectPurchase_LoadsHeaderAndItems_ArrowsMove_RefreshClears()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' A second memo is inserted directly so the arrow buttons have a neighbour to move to.
        Exec("insert into PurchaseMaster (PurchaseId, Purchase_Date, Buyer, NetAmount) values (2,'11-02-2026','SUPP B',50)")
        f.new_inv.PerformClick()
        ' The proposed number is one past the highest stored id (2), and the header is cleared.
        Assert.Equal("3", f.cNo.Text)
        Assert.Equal("", f.cBuy.Text)
        ' Selecting the first listed memo reloads memo 1; fAmt shows 1200 without decimals.
        f.cNo.SelectedIndex = 0
        Assert.Equal("SUPP A", f.cBuy.Text)
        Assert.Equal("1200", f.fAmt.Text)
        Assert.Equal("INV-7", f.inv.Text)
        ' The grid's blank new-row placeholder is subtracted when present, leaving the single
        ' saved item.
        Assert.Equal(1, f.dg1.Rows.Count - If(f.dg1.AllowUserToAddRows, 1, 0))
        f.upMemo.PerformClick()
        Assert.Equal("SUPP B", f.cBuy.Text)
        f.downMemo.PerformClick()
        Assert.Equal("SUPP A", f.cBuy.Text)
    End Sub

    <Fact>
    Public Sub Update_ChangesHeaderButNotSupplier()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' The supplier is changed as well, but the assertion below shows an update keeps the
        ' stored supplier.
        f.crem.Text = "late" : f.tno.Text = "WB01" : f.cBuy.Text = "OTHER"
        f.updat.PerformClick()
        Dim m = Rows("select * from PurchaseMaster")(0)
        Assert.Equal(New Object() {"late", "WB01", "SUPP A"}, {m("Remark"), m("Vehicle"), m("Buyer")})
        ' The message text, with its leading and doubled spaces, must match exactly.
        Assert.Contains(" Successfully  Updated.", Messages)
    End Sub

    <Fact>
    Public Sub DeleteItem_RemovesTheRowAndItsTotals()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)(False)
        ' Deleting the only item of an unposted memo empties the item table and resets the total
        ' to 0.00.
        f.delete_item.PerformClick()
        Assert.Equal(0, Rows("select * from PurchaseItem").Count)
        Assert.Equal("0.00", f.totA.Text)
    End Sub

    <Fact>
    Public Sub DeletePurchase_RemovesMasterItemsAndPostings()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        f.cDELETE.PerformClick()
        ' Deleting a posted memo clears its header, items, supplier journal and voucher rows.
        For Each tb In {"PurchaseMaster", "PurchaseItem", "L1", "Voucher"}
            Assert.Equal(0, Rows("select * from " & tb).Count)
        Next
    End Sub

    <Fact>
    Public Sub DisplayButtons_ListPeriodSupplierAndItem()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' The one-day period ends on D0, so memo 1 falls inside it.
        f.dp1.Value = D0.AddDays(-1) : f.dp2.Value = D0
        f.totPeri.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' The supplier filter for SUPP B finds no memo, so the count drops to 0.
        f.cBuy.Text = "SUPP B" : f.totSeller.PerformClick()
        Assert.Equal("0", f.co.Text)
        f.comm1.Text = "MILK_POWDER" : f.totType.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' The item filter finds one row, and totQ sums its quantity 10.
        Assert.Equal("10", f.totQ.Text)
    End Sub

    <Fact>
    Public Sub CashAndCredit_NameTheLedgerFinalizePostsTo()
        Harness.Start()
        Dim f = Open(New PurchaseRice)
        f.rd11.Checked = True
        Assert.Equal("Cash", f.cBuy.Text)
        f.rd33.Checked = True
        Assert.Equal("", f.cBuy.Text)
        ' Here Direct Purchase is set through the Click event, while the return form sets it
        ' through Checked.
        Raise(f.rd22, "Click")
        Assert.Equal("Direct Purchase", f.cBuy.Text)
    End Sub

    <Fact>
    Public Sub CreateSupplierAndNewItem_OpenTheirForms()
        Harness.Start()
        Dim f = Open(New PurchaseRice)
        f.cBuy.Text = "NEW SUPP"
        f.creaSunCr.PerformClick()
        ' Last picks the most recently opened ledger form, prefilled with the typed name and the
        ' creditor group.
        Dim le = Application.OpenForms.OfType(Of LedgerEntry).Last()
        Assert.Equal({"NEW SUPP", "Sundry Creditors"}, {le.leg.Text, le.grp.Text})
        Assert.True(le.rLi.Checked)
        Click(f.Button4)
        Assert.NotEmpty(Application.OpenForms.OfType(Of SetOpeningProduct))
    End Sub

    <Fact>
    Public Sub PrintMemo_WritesThisPurchaseToPurchasePrint()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' An item of another purchase is added so the print can be seen to copy only this memo's
        ' items: one row.
        Exec("insert into PurchaseItem (PurchaseId, Commodity) values (2,'OTHER')")
        Raise(f.print, "Click")
        Dim p = Rows("select * from PurchasePrint")
        Assert.Equal(1, p.Count)
        Assert.Equal(New Object() {"SUPP A", "MILK_POWDER"}, {p(0)("Buyer"), p(0)("Commodity")})
        Assert.Equal("BillGstInComm", Type)
    End Sub

    <Fact>
    Public Sub PurchaseReports_ItemSummaryVendorGstAndTcs()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' TCS and the invoice date are set directly so the TCS and GST reports have values in the
        ' D0 period.
        Exec("update PurchaseMaster set TCS=5, InvDate='10-02-2026'")
        f.dp1.Value = D0 : f.dp2.Value = D0
        f.Button7.PerformClick()
        Assert.Equal("MILK_POWDER(HSN-0402)", Rows("select * from RateAmtTemp")(0)("iName"))
        f.Button5.PerformClick()
        ' 180 matches the 90 CGST plus 90 SGST of the item.
        Assert.Equal(180.0, Rows("select * from RateAmtTemp")(0)("LoadingRate"))
        f.Button8.PerformClick()
        ' D_BASIC is the 1000 taxable amount, before tax and freight.
        Assert.Equal(1000.0, Rows("select * from SalePrint")(0)("D_BASIC"))
        f.Button10.PerformClick()
        Assert.Equal("Kolkata", Rows("select * from PurchasePrint")(0)("BuyerAddress"))
        f.Button9.PerformClick()
        Assert.Equal("1", f.co.Text)
    End Sub

    <Fact>
    Public Sub SupplierLedgerPrint_WritesThePeriodJournal()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        f.dp1.Value = D0 : f.dp2.Value = D0
        ' The supplier ledger print copies the period's journal: one row with the 1200 credit.
        f.newPrint.PerformClick()
        Dim w = Rows("select * from WheatLedgerPrint")
        Assert.Equal(1, w.Count)
        Assert.Equal(1200.0, w(0)("Credit"))
        Assert.Equal("WheatPartyLedger", Type)
    End Sub

    <Fact>
    Public Sub ExcelSumAndScan_UseTheGrid()
        Harness.Start()
        Dim f = Memo(Of PurchaseRice)()
        ' A fresh temporary folder becomes the working directory, so report.xls is written there
        ' and no earlier file can satisfy the check.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName
        f.exp_excel.PerformClick()
        Assert.Contains("MILK_POWDER", File.ReadAllText("report.xls"))
        ' Column 11 holds the item net; selecting only that cell makes the sum read one cell
        ' totalling 1180.
        f.dg1.ClearSelection() : f.dg1.Rows(0).Cells(11).Selected = True
        f.dgSum.PerformClick()
        Assert.Contains("Total:(1) = 1180", Application.OpenForms.OfType(Of Sum_Display).Last().t1.Text)
        f.saveDocu.PerformClick()
        ' The document form receives the current memo number 1.
        Assert.Equal("1", Application.OpenForms.OfType(Of SetDocumentChall).Last().bno)
    End Sub

    <Fact>
    Public Sub Return_SaveItemFinalize_DebitsTheSupplier()
        Harness.Start()
        Dim f = Memo(Of PurchaseRiceReturn)()
        Assert.Equal(1200.0, Rows("select * from PurchaseMasterRetu")(0)("NetAmount"))
        Assert.Equal(1180.0, Rows("select * from PurchaseItemRetu")(0)("NetAmt"))
        Dim l = Rows("select * from L1")(0)
        ' A return posts the opposite side of a purchase: the 1200 goes to Debit and Credit stays
        ' 0.
        Assert.Equal(New Object() {"Purchase Return", 1200.0, 0.0}, {l("vType"), l("Debit"), l("Credit")})
    End Sub

    <Fact>
    Public Sub Return_AmountNetAndModes()
        Harness.Start()
        Dim f = Open(New PurchaseRiceReturn)
        f.qt.Text = "2" : f.rat.Text = "500" : Raise(f.rat, "Leave")
        Assert.Equal("1000.00", f.amt.Text)
        f.dis.Text = "0" : Raise(f.dis, "Leave")
        ' IGST 18% of 1000 is 180, so net is 1180 with no CGST or SGST.
        f.IGSTrat.Text = "18" : Raise(f.IGSTrat, "Leave")
        Assert.Equal("1180.00", f.net.Text)
        f.rd22.Checked = True
        Assert.Equal("Direct Purchase", f.cBuy.Text)
        f.rd11.Checked = True
        Assert.Equal("Cash", f.cBuy.Text)
    End Sub

    <Fact>
    Public Sub Return_SelectPrintAndDelete()
        Harness.Start()
        Dim f = Memo(Of PurchaseRiceReturn)()
        f.new_inv.PerformClick()
        f.cNo.SelectedIndex = 0
        Assert.Equal("SUPP A", f.cBuy.Text)
        ' Reloading the return shows the item total 1180.00; freight is not part of it.
        Assert.Equal("1180.00", f.totA.Text)
        Raise(f.print, "Click")
        Assert.Equal("INV-7", Rows("select * from PurchasePrint")(0)("InvNo"))
        f.cDELETE.PerformClick()
        ' A return delete clears its header, items and journal; the Voucher table is not checked
        ' here.
        For Each tb In {"PurchaseMasterRetu", "PurchaseItemRetu", "L1"}
            Assert.Equal(0, Rows("select * from " & tb).Count)
        Next
    End Sub

    ''' <summary>
    ''' Every product made here shares code T1, rate 26, HSN 0401 and unit PC; only the name
    ''' differs.
    ''' </summary>
    Private Shared Function Product(ByVal name As String) As SetOpeningProduct
        Dim f = Open(New SetOpeningProduct)
        f.cnam.Text = name : f.pCode.Text = "T1" : f.rat.Text = "26" : f.hsn.Text = "0401" : f.uni.Text = "PC"
        f.csave.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub SaveNewProduct_StoresUnderscoredName_RefusesItTwice()
        Harness.Start()
        Dim f = Product("TM 450ML-26")
        ' Spaces and hyphens in the name are stored as underscores.
        Assert.Equal("TM_450ML_26", Rows("select * from Commo")(0)("Commodity"))
        ' Saving the same name again is refused, leaving one row and a message with this prefix.
        f.cnam.Text = "TM 450ML-26" : f.csave.PerformClick()
        Assert.Equal(1, Rows("select * from Commo").Count)
        Assert.Contains(Messages, Function(m) m.StartsWith("Commodity Empty-Data/already present."))
    End Sub

    <Fact>
    Public Sub UpdateAndDeleteProduct()
        Harness.Start()
        Dim f = Product("GHEE_1KG")
        f.rat.Text = "550" : f.cupdat.PerformClick()
        Assert.Equal(550.0, Rows("select * from Commo")(0)("Rate"))
        ' An update the table refuses (text in a number box) keeps the product as it was.
        f.rat.Text = "abc" : f.cupdat.PerformClick()
        Assert.Equal(550.0, Rows("select * from Commo")(0)("Rate"))
        f.cdele.PerformClick()
        Assert.Equal(0, Rows("select * from Commo").Count)
    End Sub

    <Fact>
    Public Sub ShowOpening_RowClick_HsnList_Refresh()
        Harness.Start()
        Product("CURD_200")
        Dim f = Product("BUTTER_100")
        f.cdisp.PerformClick()
        Assert.Equal("2", f.co.Text)
        ' Row 0 of the listing is BUTTER_100, and clicking it loads that product back into the
        ' fields.
        Raise(f.dg1, "CellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal({"BUTTER_100", "26", "PC"}, {f.cnam.Text, f.rat.Text, f.uni.Text})
        Raise(f.hsn, "Click")
        ' Both products share HSN 0401 and the list holds one entry for it.
        Assert.Equal(1, f.hsn.Items.Count)
        f.Button1.PerformClick()
        Assert.Equal("", f.cnam.Text)
    End Sub

    <Fact>
    Public Sub MillWorkRates_SaveSelectUpdatePrintDelete()
        Harness.Start()
        Dim f = Open(New SetOpeningProduct)
        ' The mill work fields are on Panel4, shown here before use.
        f.Panel4.Visible = True
        f.wNam.Text = "PACKING" : f.wUnit.Text = "BAG" : f.wRat.Text = "3"
        f.Button4.PerformClick()
        ' Click loads the work names; selecting the first one shows its number 1 in cNo.
        Raise(f.wNam, "Click") : f.wNam.SelectedIndex = 0
        Assert.Equal("1", f.cNo.Text)
        f.wRat.Text = "4" : f.Button3.PerformClick()
        Assert.Equal(4.0, Rows("select * from MillWorkBng")(0)("Rate"))
        ' The print copies the work rate row to MillWorkPrint before the delete empties
        ' MillWorkBng.
        f.Button5.PerformClick()
        Assert.Equal("PACKING", Rows("select * from MillWorkPrint")(0)("WorkName"))
        f.Button2.PerformClick()
        Assert.Equal(0, Rows("select * from MillWorkBng").Count)
    End Sub
End Class
