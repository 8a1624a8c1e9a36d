''' <summary>Sale set-up from the menus: a buyer's credit and bill limits through Tools, Credit Limit
''' (CreditLimitUpdate), and its terms per product through Buyer Setting (SaleOtherSetting), as the
''' GST sale invoice SaleOthersAttaGST then uses them.</summary>
Public Class SaleSetupTests
    ''' <summary>DTM_500 (rate 25, 12 per crate) and DTM_1000 (rate 50, 6 per crate).</summary>
    Private Shared Sub Products()
        Exec("insert into Commo values ('DTM_500',25,1000,'01-01-2026','0401',2.5,2.5,5,'PC','D5',30,12,0,0,0)")
        Exec("insert into Commo values ('DTM_1000',50,1000,'01-01-2026','0401',2.5,2.5,5,'PC','D10',60,6,0,0,0)")
    End Sub

    <Fact>
    Public Sub NewBuyer_LimitsSetThroughToolsCreditLimit_HoldAtFinalize()
        Harness.Start()
        Products()
        Dim f = Open(New SaleOthersAttaGST)
        f.bNam.Text = "NEW SHOP"
        Click(f.creaSunCr)
        Dim le = Opened(Of LedgerEntry)()
        le.ladd.Text = "Kolkata" : le.creat.PerformClick()
        Assert.Equal({0.0, 0.0}, Rows("select CreditLimit, BillLimit from Ledger where LName='NEW SHOP'")(0).ItemArray.Select(Function(x) CDbl(x)))
        Dim g = Open(New SaleOthersAttaGST)
        SaleOthersAttaGSTTests.Order(g, "NEW SHOP")
        SaleOthersAttaGSTTests.Item(g, "DTM_500", "2")
        g.finalS.PerformClick()
        Assert.Contains("BILL Limit=0. Finalize not Possible.", Messages)
        Dim m As New VelvoZo.MainMenu
        m.CreditLimitToolStripMenuItem.PerformClick()
        Dim c = Opened(Of CreditLimitUpdate)()
        Pick(c.bNam, "NEW SHOP")
        c.climit.Text = "5000" : c.updat.PerformClick()
        c.climit.Text = "500" : c.updatBILL.PerformClick()
        g.finalS.PerformClick()
        Assert.Contains("BILL Limit=500. Finalize not Possible.", Messages)
        Assert.Equal("n", Rows("select Status from SaleMaster")(0)(0))
        c.climit.Text = "1000" : c.updatBILL.PerformClick()
        g.finalS.PerformClick()
        Assert.Equal("y", Rows("select Status from SaleMaster")(0)(0))
        Assert.Equal(630.0, CDbl(Rows("select Debit from L1 where vType='Sale Journal'")(0)(0)))
        Pick(Open(New SaleOthersAttaGST).bNam, "NEW SHOP")
        Assert.Equal("5000", Opened(Of SaleOthersAttaGST)().climit.Text)
    End Sub

    <Fact>
    Public Sub BuyerSetting_TermsForTwoProducts_TakenByTheInvoiceAndFinalize()
        Harness.Start()
        Products()
        SaleOthersAttaGSTTests.Buyer(1, "RAM STORE", "19", "Sundry Debtors")
        Dim g = Open(New SaleOthersAttaGST)
        Pick(g.bNam, "RAM STORE")
        Click(g.buyerSet)
        Dim s = Opened(Of SaleOtherSetting)()
        Assert.Equal({"RAM STORE", "Kolkata"}, {s.bNam.Text, s.bAdd.Text})
        Assert.Equal({"RAM STORE"}, s.bNam.Items.Cast(Of String))
        s.csave.PerformClick()
        Assert.Equal({"Empty Data."}, Messages)
        Pick(s.cnam, "DTM_500")
        s.crRat.Text = "228" : s.pcRat.Text = "20" : s.leaP.Text = "2" : s.freP.Text = "1" : s.samP.Text = "1" : s.proC.Text = "5" : s.creC.Text = "1.5"
        s.csave.PerformClick()
        Pick(s.cnam, "DTM_1000")
        s.crRat.Text = "270" : s.pcRat.Text = "45" : s.leaP.Text = "0" : s.freP.Text = "2" : s.samP.Text = "0" : s.proC.Text = "0" : s.creC.Text = "2"
        s.csave.PerformClick()
        s.cdele.PerformClick()
        Assert.Equal("1", s.co.Text)
        s.csave.PerformClick()
        Raise(s.dg1, "CellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal({"DTM_500", "20"}, {s.cnam.Text, s.pcRat.Text})
        s.pcRat.Text = "19" : s.cupdat.PerformClick()
        Assert.Equal("2", s.co.Text)
        Assert.Equal(New Object() {"RAM STORE", "DTM_500", 228.0, 0.0, 19.0, 2.0, 1.0, 1.0, 5.0, 1.5}, Rows("select * from CommoSaleSet where Commodity='DTM_500'")(0).ItemArray)
        SaleOthersAttaGSTTests.Order(g, "RAM STORE")
        Pick(g.comm, "DTM_500")
        Assert.Equal({"19", "2", "1", "1", "5"}, {g.rat.Text, g.lea.Text, g.pcFre.Text, g.pcSam.Text, g.pro.Text})
        SaleOthersAttaGSTTests.Item(g, "DTM_500", "2")
        SaleOthersAttaGSTTests.Item(g, "DTM_1000", "1")
        Dim i = Rows("select Commodity, Rate, Amount, LeakageLess, FreePC, SamplePC, PromoDisc from SaleItem order by Commodity")
        Assert.Equal(New Object() {"DTM_1000", 270.0, 270.0, 0.0, 2.0, 0.0, 0.0}, i(0).ItemArray)
        Assert.Equal(New Object() {"DTM_500", 228.0, 456.0, 9.12, 1.0, 1.0, 10.0}, i(1).ItemArray)
        g.finalS.PerformClick()
        Assert.Equal(5.0, CDbl(Rows("select CreditForCrate from SaleMaster")(0)(0)))
        Dim l = Rows("select vType, Debit, Credit from L1 order by vNo")
        Assert.Equal("Sale Journal", l(0)(0))
        Assert.Equal(CDbl(g.fAmt.Text), CDbl(l(0)(1)))
        Assert.Equal(5.0, CDbl(l(l.Count - 1)(2)))
        Assert.DoesNotContain(Messages, Function(x) x.Contains("Exception"))
    End Sub
End Class
