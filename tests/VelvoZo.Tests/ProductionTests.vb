Imports StoreApp2425

''' <summary>StoreApp2425's production forms: ProcessMilk, Production, Production_ExcSho, ProductionCream,
''' the cutting and receive forms and StockReg (002), driven through their controls.</summary>
Public Class ProductionTests
    Private Shared ReadOnly D0 As New Date(2025, 6, 1)

    Private Shared Sub Raise(ByVal c As Control, ByVal ev As String)
        c.GetType.GetMethod("On" & ev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function C(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Period(ByVal f As Form)
        CType(C(f, "dp1"), DateTimePicker).Value = D0.AddDays(-10)
        CType(C(f, "dp2"), DateTimePicker).Value = D0.AddDays(10)
    End Sub

    ''' <summary>A saved DTM batch of 1000 LTR with 100 LTR raw milk, through ProcessMilk.</summary>
    Private Shared Function Batch() As ProcessMilk
        Exec("insert into Brand values ('DTM',0,0,0)")
        Exec("insert into CommoLocation values ('FACTORY','RAW_MILK',0,'01-04-2025','LTR','','')")
        Exec("insert into CommoLocation values ('FACTORY','SUGAR',0,'01-04-2025','KG','','')")
        Exec("insert into CommoNot values ('WATER',0.5,0,0)")
        Dim f = Open(New ProcessMilk)
        f.cdat.Value = D0
        f.Bty.Text = "DTM" : f.BqtLtr.Text = "1000" : f.Bqt.Text = "1032" : f.Brem.Text = "b1"
        f.saveMaster.PerformClick()
        f.comm.Text = "RAW_MILK"
        f.stack.Text = "NA" : f.qtLtr.Text = "100" : f.qt.Text = "100" : f.costRate.Text = "40"
        f.bsave_1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ProcessMilk_BatchSavedAndReloadedWithItemsAndWater()
        Harness.Start()
        Dim f = Batch()
        Assert.Equal("900.00", f.waterQ.Text)
        f.Button2.PerformClick()
        Dim w = Rows("select QtyLtr, ItemCostRate, ItemCostAmt, SiteName from ProcessItem where Commodity='WATER' and Id=1")
        Assert.Equal(1, w.Count)
        Assert.Equal(900.0, CDbl(w(0)(0)))
        Assert.Equal(450.0, CDbl(w(0)(2)))
        Dim m = Rows("select BatchDate, Type, BatchQtyLtr, Remark from ProcessMaster where ID=1")
        Assert.Equal("01-06-2025", m(0)(0))
        Assert.Equal("b1", m(0)(3))
        f.new_inv.PerformClick()
        Assert.Equal("2", f.cNo.Text)
        f.cNo.SelectedIndex = 0
        Assert.Equal("2", f.co.Text)
        Assert.Equal("1000.00", f.woQty.Text)
        Assert.Equal("0.00", f.waterQ.Text)
        Assert.Equal("b1", f.Brem.Text)
        Assert.Equal("DTM", f.Bty.Text)
    End Sub

    <Fact>
    Public Sub ProcessMilk_UpdateFinalizeDeleteAndItemDelete()
        Harness.Start()
        Dim f = Batch()
        f.Brem.Text = "b2" : f.updat.PerformClick()
        Assert.Equal("b2", Rows("select Remark from ProcessMaster where ID=1")(0)(0))
        f.Mcost.Text = "5" : f.finalS.PerformClick()
        Dim m = Rows("select MiscCost, GrandCost from ProcessMaster where ID=1")
        Assert.Equal(5.0, CDbl(m(0)(0)))
        Assert.Equal(4005.0, CDbl(m(0)(1)))
        f.delete_item.PerformClick()
        Assert.Equal(0, Rows("select * from ProcessItem").Count)
        Exec("insert into Production (Id, Commodity) values (1,'X')")
        f.cDELETE.PerformClick()
        Assert.Contains("Batch Has Production Items. At First, delete all Production Items.", Messages)
        Exec("delete from Production")
        f.cDELETE.PerformClick()
        Assert.Equal(0, Rows("select * from ProcessMaster").Count)
    End Sub

    <Fact>
    Public Sub ProcessMilk_IndirectItemSavedAndDeleted()
        Harness.Start()
        Dim f = Batch()
        f.comm3.Text = "SUGAR"
        f.qt3.Text = "2" : f.costRate3.Text = "30"
        f.save3.PerformClick()
        Dim o = Rows("select Unit, Qty, Amount, SiteName from ProcessItemOther where Id=1")
        Assert.Equal("KG", o(0)(0))
        Assert.Equal(60.0, CDbl(o(0)(2)))
        Assert.Equal("60.00", f.inDcost.Text)
        f.dele3.PerformClick()
        Assert.Equal(0, Rows("select * from ProcessItemOther").Count)
    End Sub

    <Fact>
    Public Sub ProcessMilk_WaterRefusedWhenNoneLeft()
        Harness.Start()
        Dim f = Open(New ProcessMilk)
        f.waterQ.Text = "0"
        f.Button2.PerformClick()
        Assert.Contains("Water Already Added.", Messages)
        Assert.Equal(0, Rows("select * from ProcessItem").Count)
    End Sub

    <Fact>
    Public Sub ProcessMilk_BatchReports()
        Harness.Start()
        Dim f = Batch()
        Period(f)
        f.Period.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.Button1.PerformClick()
        Dim s = Rows("select ID, RAW_MILK from SaleRegTemp")
        Assert.Equal(100.0, CDbl(s(0)(1)))
        f.Button3.PerformClick()
        Assert.Equal("DTM", Rows("select Type from SaleRegTemp")(0)(0))
        f.Button4.PerformClick()
        s = Rows("select Type, RAW_MILK, RAW_MILK_Amount from SaleRegTemp")
        Assert.Equal(100.0, CDbl(s(0)(1)))
    End Sub

    <Fact>
    Public Sub ProcessMilk_RateLookupsAndSiteMilkStock()
        Harness.Start()
        Exec("insert into CommoMilk (SiteName, Commodity, OpeningQty, KgFat, KgSnf, QtyLtr) values ('SILO1','RAW_MILK',516,20,40,500)")
        Exec("insert into MilkReceiveItem values (1,'SILO1',100,103.2,4,8)")
        Exec("insert into ProcessItem (Id, Commodity, RMST, QtyLtr, Qty, KgFat, KgSnf) values (9,'RAW_MILK','SILO1',50,50,2,4)")
        Exec("insert into MilkRate values (4.5, 8.5, 42, 'BMC A')")
        Dim f = Batch()
        f.comm.Text = "SUGAR"
        Exec("insert into PurchaseItem (Commodity, ItemCostRate) values ('SUGAR', 36)")
        f.comm.SelectedIndex = f.comm.Items.IndexOf("RAW_MILK")
        f.comm.SelectedIndex = f.comm.Items.IndexOf("SUGAR")
        Assert.Equal("36.00", f.costRate.Text)
        f.bmc.Text = "BMC A" : f.fatP.Text = "4.5" : f.snfP.Text = "8.5"
        f.RateFind()
        Assert.Equal("42", f.costRate.Text)
        f.comm.SelectedIndex = f.comm.Items.IndexOf("RAW_MILK")
        f.stack.SelectedIndex = f.stack.Items.IndexOf("SILO1")
        Assert.Equal("550", f.stockQt.Text)
    End Sub
End Class
