''' <summary>The opening balance forms SetOpeningMilk (CommoMilk) and SetOpening (CommoLocation), set from an
''' empty database through their controls and seen by the forms that read them.</summary>
Public Class OpeningTests
    Private Shared ReadOnly D0 As New Date(2025, 6, 1)

    <Fact>
    Public Sub RawMilkOpening_IsASiteOfMilkReceiveAndStockRegMilk_SiteTwiceRefused()
        Harness.Start()
        Dim f = Open(New SetOpeningMilk)
        f.cdat.Value = D0 : f.stack.Text = "SILO1"
        ' Leave turns 1000 L into 1032 kg, and 4 % and 8 % of that give 41.28 kg fat and 82.56 kg
        ' SNF.
        f.qtLtr.Text = "1000" : Raise(f.qtLtr, "Leave")
        f.fatP.Text = "4" : Raise(f.fatP, "Leave")
        f.snfP.Text = "8" : Raise(f.snfP, "Leave")
        f.csave.PerformClick()
        ' The second save of the same site is refused; Messages holds only that text, so the first
        ' save raised nothing.
        f.csave.PerformClick()
        Assert.Equal({"Already Present Site."}, Messages)
        Assert.Equal("1", f.co.Text)
        Dim m = Rows("select * from CommoMilk")
        ' The CommoMilk row is stored as site, commodity, kg, date, unit, fat kg, SNF kg, a zero
        ' and litres.
        Assert.Equal(New Object() {"SILO1", "RAW_MILK", 1032.0, "01-06-2025", "LTR", 41.28, 82.56, 0.0, 1000.0}, m(0).ItemArray)
        ' The new site becomes a MilkReceive stack choice and StockRegMilk's opening stock.
        Assert.Equal({"SILO1"}, Open(New MilkReceive).stack.Items.Cast(Of String))
        Dim s = Open(New StockRegMilk)
        s.details.PerformClick()
        Dim t = Rows("select OpenQtyLtr, OpenQty, OpenKgFat, OpenKgSnf from MilkStockTemp where SiteName='SILO1'")
        Assert.Equal({1000.0, 1032.0, 41.28, 82.56}, t(0).ItemArray.Select(Function(x) CDbl(x)))
    End Sub

    <Fact>
    Public Sub MaterialOpening_IsAPurchaseItemAndInStockReg_EmptySiteRefused()
        Harness.Start()
        Dim f = Open(New SetOpening)
        f.sdat.Value = D0.AddDays(-1) : f.cnam.Text = "SUGAR" : f.qty11.Text = "10" : f.uni.Text = "KG"
        ' With no stack set the save is refused and no row is written.
        f.csave.PerformClick()
        Assert.Equal({"Empty Data."}, Messages)
        f.stack.Text = "GODOWN" : f.csave.PerformClick()
        ' The opening date is stored as dd-MM-yyyy text, one day before D0.
        Assert.Equal(New Object() {"GODOWN", "SUGAR", 10.0, "31-05-2025", "KG", "", ""}, Rows("select * from CommoLocation")(0).ItemArray)
        Exec("insert into Ledger (IDno, LName, gName) values (1,'SUPP A','Sundry Creditors')")
        Exec("create table L1 (vNo Number primary key, vDate Text, DrCr Text, Lname Text, vType Text, Debit Number, Credit Number, Remark Text)")
        Dim p = Open(New PurchaseRice)
        ' The purchase master is saved before any item is added to it.
        p.cBuy.Text = "SUPP A" : p.cdat.Value = D0 : p.saveMaster.PerformClick()
        Raise(p.comm, "Click")
        Assert.Equal({"SUGAR"}, p.comm.Items.Cast(Of String))
        p.comm.Text = "SUGAR" : p.qt.Text = "5" : p.rat.Text = "40" : Raise(p.rat, "Leave")
        p.bsave_1.PerformClick()
        ' The purchased item takes the site of SUGAR's opening.
        Assert.Equal("GODOWN", Rows("select SiteName from PurchaseItem where Commodity='SUGAR'")(0)(0))
        Dim s = Open(New Global.StoreApp2425.StockReg)
        s.dp1.Value = D0.AddDays(-1) : s.dp2.Value = D0.AddDays(1)
        ' Button11 adds opening and purchase: 10 + 5 = 15.
        s.Button11.PerformClick()
        Dim i = Rows("select NewIssueQty, PurchaseQty, BalanceQty from Issue_ItemTemp where Commodity='SUGAR'")(0)
        Assert.Equal({10.0, 5.0, 15.0}, i.ItemArray.Select(Function(x) CDbl(x)))
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Exception"))
    End Sub
End Class
