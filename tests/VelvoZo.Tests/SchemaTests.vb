''' <summary>Jobs that rest on the schema's layout, keys and types: Stock Valuation, the location-wise
''' register, Print Return, the duplicate-number saves and the credit limit, driven through their controls.</summary>
Public Class SchemaTests
    Private Shared ReadOnly D0 As New Date(2025, 6, 1)

    <Fact>
    Public Sub StockValuation_RevaluesTheIssuedPartOfEachPurchase()
        Harness.Start()
        ' The purchase and its issue rows are inserted directly, and the report is then run from
        ' StockReg.
        Exec("insert into PurchaseMaster (PurchaseId, Purchase_Date, Buyer, InvDate) values (1,'01-06-2025','SUPP A','01-06-2025')")
        ' GRN 5 buys 10 KG at 40, which is 400, with GST 5, SGST 2.5 and LessAmt 20.
        Exec("insert into PurchaseItem (PurchaseId, Commodity, Unit, GRNno, Qty, Rate, Amount, GSTRate, LessAmt, SGSTRate, Location) values (1,'SUGAR','KG',5,10,40,400,5,20,2.5,'GODOWN')")
        ' 4 of the 10 KG are issued against GRN 5.
        Exec("insert into Issue_ItemTemp (GRNno, Commodity, IssueQty) values (5,'SUGAR',4)")
        Dim f = Open(New StockReg)
        Harness.Click(f.Button1)
        Dim v = Opened(Of RepotPRINT)().CRV1.Rows(0)
        Assert.Equal({"SUGAR", "1", "Period Upto Date"}, {"Commodity", "PurchaseId", "Note1"}.Select(Function(c) v.Cells(c).Value.ToString))
        ' The issued part is valued at 4 × 40 = 160, GST 5% is 8, SGST 2.5% is 4, and LessAmt 20 ×
        ' 4/10 is 8.
        Assert.Equal({4.0, 160.0, 8.0, 4.0, 8.0, 164.0}, {"Qty", "Amount", "GSTAmt", "SGSTAmt", "LessAmt", "NetAmt"}.Select(Function(c) CDbl(v.Cells(c).Value)))
        ' No message box may appear while the report runs.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub LocationRegister_ListsEachProduct()
        Harness.Start()
        Exec("insert into Commo values ('SUGAR',40,10,'01-04-2025','1701',0,0,0,'KG','S1',0,0,0,0,0)")
        Dim f = Open(New StockReg)
        Harness.Click(f.Button6)
        Dim v = Opened(Of RepotPRINT)().CRV1.Rows(0)
        ' The item name is padded and joined with its unit into one display string.
        Assert.Equal("SUGAR *       in   KG", v.Cells("iName").Value)
        Assert.Equal(10.0, CDbl(v.Cells("Qty").Value))
        ' The same quantity of 10 reaches both the report row and CommoTemp.
        Assert.Equal(10.0, CDbl(Rows("select OpeningQty from CommoTemp")(0)(0)))
    End Sub

    <Fact>
    Public Sub PrintReturn_ShowsTheReturnsItems()
        Harness.Start()
        Exec("insert into Ledger (IDno, LName, gName, OpenDebit, OpenCrate) values (1,'RAM STORE','Sundry Debtors',0,0)")
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer) values (7,'01-02-2026','RAM STORE')")
        Exec("insert into SaleMasterProRetu (SaleReturnNo, Return_Date, Buyer, Invoice, NetAmt) values (1,'10-02-2026','RAM STORE',7,630)")
        Exec("insert into SaleItemProRetu (SaleReturnNo, Commodity, Crate, PC, AmtAfterTax) values (1,'DTM_500',2,24,630)")
        Dim f = Open(New SaleOtherReturn)
        Raise(f.cNo, "Click")
        ' Setting SelectedIndex selects return 1 as a pick in the list would.
        f.cNo.SelectedIndex = f.cNo.Items.IndexOf("1")
        Harness.Click(f.Button1)
        Dim v = Opened(Of CashMemo_PRINT)().CRV1
        Assert.Empty(Messages)
        ' The one item line of return 1 gives exactly one print row.
        Assert.Equal(1, v.Rows.Count)
        Assert.Equal({"1", "10-02-2026", "RAM STORE", "DTM_500", "24"}, {"SaleReturnNo", "Return_Date", "Buyer", "Commodity", "PC"}.Select(Function(c) v.Rows(0).Cells(c).Value.ToString))
    End Sub

    <Fact>
    Public Sub MilkPurchase_SavingALoadedBillAgainIsRefused()
        Harness.Start()
        MilkTests.Ledger(1, "RAM", "Farmer")
        Dim f = Open(New MilkPurchase)
        f.rdat.Value = D0 : f.rBuy.Text = "RAM" : f.bmc.Text = "BMC1" : f.shi.Text = "Morning"
        f.qt.Text = "103.2" : Raise(f.qt, "Leave")
        f.Mrat.Text = "40" : Raise(f.Mrat, "Leave")
        f.saveMaster.PerformClick()
        ' Reselects the saved bill so that the second save targets an existing number.
        f.rNo.SelectedIndex = 0
        f.saveMaster.PerformClick()
        ' Single also proves that the first save showed no message.
        Assert.StartsWith("Already Present.", Messages.Single)
        Assert.Equal(1, Rows("select * from MilkPurchase").Count)
        ' The refused save adds neither a second bill nor a second posting.
        Assert.Equal(1, Rows("select * from L1").Count)
    End Sub

    <Fact>
    Public Sub MilkReceive_SaveNewOnALoadedReceiptIsRefused()
        Harness.Start()
        Dim f = Open(New MilkReceive)
        f.cdat.Value = D0 : f.bmc.Text = "BMC1" : f.shi.Text = "Morning"
        f.qtLT.Text = "100" : Raise(f.qtLT, "Leave")
        f.csave.PerformClick()
        ' Refreshing fills cNo with the saved receipt so it can be reselected.
        f.refre.PerformClick()
        f.cNo.SelectedIndex = 0
        f.csave.PerformClick()
        Assert.StartsWith("Already Present Receive-No.", Messages.Single)
        Assert.Equal(1, Rows("select * from MilkReceive").Count)
    End Sub

    <Fact>
    Public Sub CreditLimit_TextIsRefused()
        Harness.Start()
        Exec("insert into Ledger (IDno, LName, gName, CreditLimit) values (1,'P1','Sundry Debtors',100)")
        Dim f = Open(New CreditLimitUpdate)
        f.bNam.SelectedIndex = 0
        f.climit.Text = "abc" : f.updat.PerformClick()
        ' Text in the limit box shows only this message.
        Assert.Equal({"Wrond Data Input."}, Messages)
        ' The stored limit keeps its earlier 100.
        Assert.Equal(100.0, CDbl(Rows("select CreditLimit from Ledger")(0)(0)))
    End Sub
End Class
