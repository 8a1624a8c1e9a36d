Imports StoreApp2425

''' <summary>StoreApp2425's production forms: ProcessMilk, Production, Production_ExcSho, ProductionCream,
''' the cutting and receive forms and StockReg (002), driven through their controls.</summary>
Public Class ProductionTests
    Private Shared ReadOnly D0 As New Date(2025, 6, 1)

    ''' <summary>
    ''' Searches the whole control tree and takes the first match; a missing name makes the index
    ''' into the empty array fail.
    ''' </summary>
    Private Shared Function C(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Sets the form's report range to ten days either side of D0, found by control name so any
    ''' form type fits.
    ''' </summary>
    Private Shared Sub Period(ByVal f As Form)
        CType(C(f, "dp1"), DateTimePicker).Value = D0.AddDays(-10)
        CType(C(f, "dp2"), DateTimePicker).Value = D0.AddDays(10)
    End Sub

    ''' <summary>A saved DTM batch of 1000 LTR with 100 LTR raw milk, through ProcessMilk.</summary>
    Private Shared Function Batch() As ProcessMilk
        ' WATER is priced at 0.5 in CommoNot, which later costs the water item.
        Exec("insert into Brand values ('DTM',0,0,0)")
        Exec("insert into CommoLocation values ('FACTORY','RAW_MILK',0,'01-04-2025','LTR','','')")
        Exec("insert into CommoLocation values ('FACTORY','SUGAR',0,'01-04-2025','KG','','')")
        Exec("insert into CommoNot values ('WATER',0.5,0,0)")
        Dim f = Open(New ProcessMilk)
        f.cdat.Value = D0
        f.Bty.Text = "DTM" : f.BqtLtr.Text = "1000" : f.Bqt.Text = "1032" : f.Brem.Text = "b1"
        f.saveMaster.PerformClick()
        f.comm.Text = "RAW_MILK"
        ' 100 L of raw milk is costed at 40.
        f.stack.Text = "NA" : f.qtLtr.Text = "100" : f.qt.Text = "100" : f.costRate.Text = "40"
        f.bsave_1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub ProcessMilk_BatchSavedAndReloadedWithItemsAndWater()
        Harness.Start()
        Dim f = Batch()
        ' Water still to add is the batch minus the items: 1000 − 100 = 900 L.
        Assert.Equal("900.00", f.waterQ.Text)
        ' Button2 saves that water as an item: 900 × 0.5 = 450.
        f.Button2.PerformClick()
        Dim w = Rows("select QtyLtr, ItemCostRate, ItemCostAmt, SiteName from ProcessItem where Commodity='WATER' and Id=1")
        Assert.Equal(1, w.Count)
        Assert.Equal(900.0, CDbl(w(0)(0)))
        Assert.Equal(0.5, CDbl(w(0)(1)))
        Assert.Equal(450.0, CDbl(w(0)(2)))
        Dim m = Rows("select BatchDate, Type, BatchQtyLtr, Remark from ProcessMaster where ID=1")
        Assert.Equal("01-06-2025", m(0)(0))
        Assert.Equal("b1", m(0)(3))
        f.new_inv.PerformClick()
        ' Reloading batch 1 finds two items (milk and water) whose litres add to 100 + 900 = 1000,
        ' so no water is left.
        Assert.Equal("2", f.cNo.Text)
        f.cNo.SelectedIndex = 0
        Assert.Equal("2", f.co.Text)
        Assert.Equal("1000.00", f.woQty.Text)
        Assert.Equal("0.00", f.waterQ.Text)
        Assert.Equal("b1", f.Brem.Text)
        Assert.Equal("DTM", f.Bty.Text)
        Dim ltr = f.BqtLtr.Text
        ' Text with a unit suffix on Leave must not change the batch litres.
        f.Bqt.Text = "1032 kg" : Raise(f.Bqt, "Leave")
        f.qt.Text = "100 kg" : Raise(f.qt, "Leave")
        Assert.Equal(ltr, f.BqtLtr.Text)
    End Sub

    <Fact>
    Public Sub ProcessMilk_UpdateFinalizeDeleteAndItemDelete()
        Harness.Start()
        Dim f = Batch()
        f.Brem.Text = "b2" : f.updat.PerformClick()
        Assert.Equal("b2", Rows("select Remark from ProcessMaster where ID=1")(0)(0))
        ' No water item was added here, so the grand cost is 100 × 40 + 5 = 4005.
        f.Mcost.Text = "5" : f.finalS.PerformClick()
        Dim m = Rows("select MiscCost, GrandCost from ProcessMaster where ID=1")
        Assert.Equal(5.0, CDbl(m(0)(0)))
        Assert.Equal(4005.0, CDbl(m(0)(1)))
        f.delete_item.PerformClick()
        Assert.Equal(0, Rows("select * from ProcessItem").Count)
        ' A Production row for batch 1 blocks deleting the batch until it is removed.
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
        ' 2 × 30 = 60; the unit KG is taken from SUGAR's CommoLocation row.
        f.save3.PerformClick()
        Dim o = Rows("select Unit, Qty, Amount, SiteName from ProcessItemOther where Id=1")
        Assert.Equal("KG", o(0)(0))
        Assert.Equal(60.0, CDbl(o(0)(2)))
        Assert.Equal("60.00", f.inDcost.Text)
        ' Harness.Answer is the reply given to confirmations; Cancel keeps the row and Yes deletes
        ' it.
        Harness.Answer = DialogResult.Cancel
        f.dele3.PerformClick()
        Assert.Equal(1, Rows("select * from ProcessItemOther").Count)
        Harness.Answer = DialogResult.Yes
        f.dele3.PerformClick()
        Assert.Equal(0, Rows("select * from ProcessItemOther").Count)
        ' Button5 opens the SetOpening form.
        f.Button5.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of SetOpening))
    End Sub

    <Fact>
    Public Sub ProcessMilk_WaterRefusedWhenNoneLeft()
        Harness.Start()
        Dim f = Open(New ProcessMilk)
        ' A water quantity of 0 means there is nothing left to add, so Button2 refuses.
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
        ' Button1 pivots items into SaleRegTemp, with one column per commodity.
        f.Button1.PerformClick()
        Dim s = Rows("select ID, RAW_MILK from SaleRegTemp")
        Assert.Equal(100.0, CDbl(s(0)(1)))
        Totals(f.dg1, 4, 100)
        ' Button3 and Button4 summarise by Type, and Button4 adds amount columns.
        f.Button3.PerformClick()
        Assert.Equal("DTM", Rows("select Type from SaleRegTemp")(0)(0))
        f.Button4.PerformClick()
        s = Rows("select Type, RAW_MILK, RAW_MILK_Amount from SaleRegTemp")
        Assert.Equal(100.0, CDbl(s(0)(1)))
    End Sub

    <Fact>
    Public Sub ProcessMilk_RateLookupsAndSiteMilkStock()
        Harness.Start()
        ' SILO1's stock is opening plus received minus used: 500 + 100 − 50 = 550 L.
        Exec("insert into CommoMilk (SiteName, Commodity, OpeningQty, KgFat, KgSnf, QtyLtr) values ('SILO1','RAW_MILK',516,20,40,500)")
        Exec("insert into MilkReceiveItem values (1,'SILO1',100,103.2,4,8)")
        Exec("insert into ProcessItem (Id, Commodity, RMST, QtyLtr, Qty, KgFat, KgSnf) values (9,'RAW_MILK','SILO1',50,50,2,4)")
        Exec("insert into MilkRate values (4.5, 8.5, 42, 'BMC A')")
        Dim f = Batch()
        f.comm.Text = "SUGAR"
        ' The rate is added after the form opened; switching to RAW_MILK and back forces a fresh
        ' read of SUGAR's ItemCostRate, 36.
        Exec("insert into PurchaseItem (Commodity, ItemCostRate) values ('SUGAR', 36)")
        f.comm.SelectedIndex = f.comm.Items.IndexOf("RAW_MILK")
        f.comm.SelectedIndex = f.comm.Items.IndexOf("SUGAR")
        Assert.Equal("36.00", f.costRate.Text)
        f.bmc.Text = "BMC A" : f.fatP.Text = "4.5" : f.snfP.Text = "8.5"
        ' RateFind matches BMC, fat and SNF against MilkRate and gets 42.
        f.RateFind()
        Assert.Equal("42", f.costRate.Text)
        f.comm.SelectedIndex = f.comm.Items.IndexOf("RAW_MILK")
        f.stack.SelectedIndex = f.stack.Items.IndexOf("SILO1")
        Assert.Equal("550", f.stockQt.Text)
    End Sub
    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        CType(C(f, name), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Going through -1 first makes the change event fire even if the item is already selected.
    ''' </summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal name As String, ByVal item As String)
        Dim b = CType(C(f, name), ComboBox)
        b.SelectedIndex = -1
        b.SelectedIndex = b.Items.IndexOf(item)
    End Sub

    ''' <summary>
    ''' Builds a form from its type name in the assembly that holds ChhanaCut, so theories can pass
    ''' form names as strings.
    ''' </summary>
    Private Shared Function NewForm(ByVal name As String) As Form
        Return Open(CType(Activator.CreateInstance(GetType(ChhanaCut).Assembly.GetType("StoreApp2425." & name)), Form))
    End Function

    ''' <summary>A 1000 LTR DTM batch dated D0 with a 500ML product in Commo.</summary>
    Private Shared Sub ProductBatch()
        ' The batch's raw milk fat is 1032 × 3 % = 30.96 kg.
        Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift, BatchQtyLtr, BatchQty, BatchFatPer, BatchSnfPer) values (1,'01-06-2025','DTM','A',1000,1032,3,8.5)")
        Exec("insert into ProcessItem (Id, Commodity, Qty, KgFat, KgSnf) values (1,'RAW_MILK',1032,30.96,87.72)")
        ' The product code D500 becomes the report column name.
        Exec("insert into Commo (Commodity, Unit, ProductCode, MRP) values ('DTM 500ML','PCS','D500',25)")
    End Sub

    <Theory>
    <InlineData("Production", "Production")>
    <InlineData("Production_ExcSho", "ProductionExcSho")>
    Public Sub Production_ItemSavedAndDeleted(ByVal form As String, ByVal table As String)
        Harness.Start()
        ProductBatch()
        Dim f = NewForm(form)
        Pick(f, "cNo", "1")
        Assert.Equal("01-06-2025", C(f, "cdat").Text)
        Assert.Equal("30.96", C(f, "Rfat").Text)
        Pick(f, "comm3", "DTM 500ML")
        Assert.Equal("25", C(f, "mrp3").Text)
        ' 100 pieces of 500 ML give 50 L, and 50 × 1.032 = 51.6 kg.
        C(f, "pcs3").Text = "100" : Raise(C(f, "pcs3"), "Leave")
        Assert.Equal("50", C(f, "qt3").Text)
        Raise(C(f, "qt3"), "Leave")
        Click(f, "save3")
        Dim p = Rows("select Pcs, Qty, QtyKg, Unit, MRP from " & table & " where Id=1")
        Assert.Equal(100.0, CDbl(p(0)(0)))
        Assert.Equal(50.0, CDbl(p(0)(1)))
        Assert.Equal(51.6, CDbl(p(0)(2)))
        ' A row of the batch-and-product list fills the product boxes from its product row.
        Period(f) : Click(f, "Period") : C(f, "uni3").Text = ""
        ' Production lists in dg1 and Production_ExcSho in dg4.
        Raise(C(f, If(form = "Production", "dg1", "dg4")), "CellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Assert.Equal("DTM 500ML|PCS|51.6", C(f, "comm3").Text & "|" & C(f, "uni3").Text & "|" & C(f, "qt").Text)
        Click(f, "dele3")
        Assert.Equal(0, Rows("select * from " & table).Count)
    End Sub

    <Fact>
    Public Sub Production_QuantitiesAndReports()
        Harness.Start()
        ProductBatch()
        Exec("insert into Brand values ('DTM',0,0,0)")
        Exec("insert into Commo (Commodity) values ('PANEER 1KG')")
        Dim f = Open(New Production)
        Pick(f, "Bty", "DTM")
        ' At first comm3 holds only products of the picked Brand; Button2 lists every product.
        Assert.Equal(1, f.comm3.Items.Count)
        f.Button2.PerformClick()
        Assert.Equal(2, f.comm3.Items.Count)
        Pick(f, "cNo", "1")
        Pick(f, "comm3", "DTM 500ML")
        f.pcs3.Text = "100" : Raise(f.pcs3, "Leave") : Raise(f.qt3, "Leave")
        f.save3.PerformClick()
        ' 50 L was made, so 1000 − 50 = 950 L of the batch is left.
        Assert.Equal("50.00", f.woQty.Text)
        Assert.Equal("950.000", f.wstLtr.Text)
        f.stack.Text = "SILO1"
        ' Button1 records the leftover as ProductionByMilk at SILO1: 950 L is 980.4 kg, and at the
        ' batch's 3 % that is 29.412, stored as 29.41.
        f.Button1.PerformClick()
        Dim m = Rows("select QtyLtr, Qty, KgFat, RMST, BatchDate from ProductionByMilk where Id=1")
        Assert.Equal(980.4, CDbl(m(0)(1)))
        Assert.Equal(29.41, CDbl(m(0)(2)))
        Assert.Equal("SILO1", m(0)(3))
        Period(f)
        f.detail.PerformClick()
        Assert.Equal(50.0, CDbl(Rows("select D500 from SaleRegTemp where ID=1")(0)(0)))
        Totals(f.dg1, 4, 50)
        f.Summa.PerformClick()
        Assert.Equal(50.0, CDbl(Rows("select D500 from SaleRegTemp where Type='DTM'")(0)(0)))
        f.Button4.PerformClick()
        ' Button4 reports pieces in a column named code plus _PCS.
        Assert.Equal(100.0, CDbl(Rows("select D500_PCS from SaleRegTemp where Type='DTM'")(0)(0)))
        f.Period.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.itemBase.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.Button6.PerformClick()
        Assert.Equal("01-06-2025", f.dg1.Rows(0).Cells(1).Value)
        ' Button3 deletes the ProductionByMilk rows.
        f.Button3.PerformClick()
        Assert.Equal(0, Rows("select * from ProductionByMilk").Count)
    End Sub

    <Theory>
    <InlineData("Production")>
    <InlineData("Production_ExcSho")>
    Public Sub Production_ReportsTakeProductCodeWithHyphen(ByVal form As String)
        Harness.Start()
        ProductBatch()
        ' With a hyphen in the product code, the report column names must be bracketed.
        Exec("update Commo set ProductCode='D-500'")
        Exec("insert into Production (Id, Commodity, Pcs, Qty) values (1,'DTM 500ML',100,50)")
        Dim f = NewForm(form)
        Period(f)
        C(f, "Panel4").Visible = True
        Click(f, "detail")
        Assert.Equal(50.0, CDbl(Rows("select [D-500] from SaleRegTemp where ID=1")(0)(0)))
        Click(f, "Summa")
        Assert.Equal(50.0, CDbl(Rows("select [D-500] from SaleRegTemp where Type='DTM'")(0)(0)))
        Click(f, "Button4")
        Assert.Equal(100.0, CDbl(Rows("select [D-500_PCS] from SaleRegTemp where Type='DTM'")(0)(0)))
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Exception"))
    End Sub

    <Fact>
    Public Sub Production_MilkUseOfZeroLitresRefused()
        Harness.Start()
        ProductBatch()
        Dim f = Open(New Production)
        Pick(f, "cNo", "1")
        Pick(f, "comm3", "DTM 500ML")
        ' 2000 pieces of 500 ML use all 1000 L, so no leftover remains and Button1 refuses.
        f.pcs3.Text = "2000" : Raise(f.pcs3, "Leave") : Raise(f.qt3, "Leave")
        f.save3.PerformClick()
        Assert.Equal("0.000", f.wstLtr.Text)
        f.stack.Text = "SILO1"
        f.Button1.PerformClick()
        Assert.Contains("Empty Field Data - Stack/Qty.", Messages)
        Assert.Equal(0, Rows("select * from ProductionByMilk").Count)
    End Sub

    <Fact>
    Public Sub ProductionCream_SavedWithRemarkUpdatedAndDeleted()
        Harness.Start()
        Exec("insert into ProcessMaster (ID, BatchDate, Type, BatchQty) values (1,'01-06-2025','SKIM MILK',1032)")
        Exec("insert into ProcessItem (Id, Commodity, Qty, KgFat, KgSnf) values (1,'RAW_MILK',1032,30,80)")
        Dim f = Open(New ProductionCream)
        Pick(f, "cNo", "1")
        ' Picking the batch warns that nothing has been received yet, and mixT shows the items'
        ' 1032 kg.
        Assert.Contains("No Receive Done.", Messages)
        Assert.Equal("1032.00", f.mixT.Text)
        ' 100 L of skim milk gives 103.2 kg.
        f.Ncr.Text = "20" : f.Nmi.Text = "100" : Raise(f.Nmi, "Leave")
        Assert.Equal("103.2", f.qt.Text)
        f.fatP.Text = "0.5" : Raise(f.fatP, "Leave")
        f.rat.Text = "30" : f.Brem.Text = "r1"
        f.saveMaster.PerformClick()
        Dim c1 = Rows("select CreamRec, SkimMilkLtr, KgFat, SiteName, Remark from ProductCream")
        ' 103.2 × 0.5 % = 0.516, stored as 0.52; the site defaults to FACTORY.
        Assert.Equal(0.52, CDbl(c1(0)(2)))
        Assert.Equal("FACTORY", c1(0)(3))
        Assert.Equal("r1", c1(0)(4))
        ' The remark is cleared before reloading, so only reading it back can restore it.
        f.Brem.Text = "" : Pick(f, "cNo", "1")
        Assert.Equal("r1", f.Brem.Text)
        Assert.Equal("100", f.Nmi.Text)
        f.Ncr.Text = "25" : f.updat.PerformClick()
        c1 = Rows("select CreamRec, Remark from ProductCream")
        Assert.Equal(1, c1.Count)
        Assert.Equal(25.0, CDbl(c1(0)(0)))
        Period(f)
        f.Period.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' new_inv's totals show the cream stock of 25.
        f.new_inv.PerformClick()
        Assert.Equal("25", f.Scr.Text)
        f.cDELETE.PerformClick()
        Assert.Equal(0, Rows("select * from ProductCream").Count)
    End Sub

    <Theory>
    <InlineData("ChhanaCut", "ChhanaCutMaster", "ChhanaCutItem", "ChhanaRec", "CHHANA")>
    <InlineData("PaneerCut", "PanCutMaster", "PanCutItem", "PanRec", "PANEER")>
    <InlineData("GheCut", "GHEECutMaster", "GHEECutItem", "GHEERec", "GHEE")>
    <InlineData("KhoasCut", "KHOACutMaster", "KHOACutItem", "KHOARec", "KHOA")>
    Public Sub Cutting_SavedCheckedFinalizedWithStockAndReports(ByVal form As String, ByVal master As String, ByVal item As String, ByVal rec As String, ByVal brand As String)
        Harness.Start()
        ' Each cutting form reads its own receive table: 10 pieces of 250 are received for batch
        ' 1.
        Exec("insert into Brand values (?,0,0,2)", brand)
        Exec("insert into " & rec & " values (1,10,250,'')")
        Exec("insert into Commo (Commodity, Rate, Unit, ProductCode, MRP) values (?,100,'PCS','P500',60)", brand & " 500GM")
        Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift, BatchQty) values (1,'01-06-2025','DTM','A',100)")
        Dim f = NewForm(form)
        Assert.Equal("1", C(f, "cNo").Text)
        CType(C(f, "cdat"), DateTimePicker).Value = D0
        C(f, "shi").Text = "A" : C(f, "Npc").Text = "5" : C(f, "Nwt").Text = "25" : C(f, "Prem").Text = "p"
        Click(f, "saveMaster")
        Dim m = Rows("select CuttingDate, Shift, RecLooseWt, Remark from " & master & " where ID=1")
        Assert.Equal("01-06-2025", m(0)(0))
        Pick(f, "comm3", brand & " 500GM")
        ' A blank pieces box gives quantity 0, and a blank quantity gives amount 0.00.
        C(f, "pcs3").Text = "" : Raise(C(f, "pcs3"), "Leave")
        Assert.Equal("0", C(f, "qt3").Text)
        C(f, "qt3").Text = "" : Raise(C(f, "rate3"), "Leave")
        Assert.Equal("0.00", C(f, "amt3").Text)
        ' 12 pieces of 500 GM are 6 kg.
        C(f, "pcs3").Text = "12" : Raise(C(f, "pcs3"), "Leave")
        Assert.Equal("6", C(f, "qt3").Text)
        Raise(C(f, "rate3"), "Leave")
        ' The remaining loose weight is 25 − 6 = 19.
        Click(f, "save3")
        Assert.Equal("19.000", C(f, "Rwt").Text)
        ' 20 exceeds the 19 left, so the item is refused and only the first one stays, worth 6 ×
        ' 100 = 600.
        C(f, "qt3").Text = "20" : Click(f, "save3")
        Assert.Contains("Given Weight > Production Weight. Check It.", Messages)
        Dim it = Rows("select Pcs, Qty, Amount from " & item)
        Assert.Equal(1, it.Count)
        Assert.Equal(600.0, CDbl(it(0)(2)))
        Click(f, "updat")
        Assert.Equal(19.0, CDbl(Rows("select RecLooseWt from " & master)(0)(0)))
        ' new_inv's totals show what is left of the received block: 10 − 5 pieces and 250 − 25
        ' weight.
        Click(f, "new_inv")
        Assert.Equal("5", C(f, "Spc").Text)
        Assert.Equal("225", C(f, "Swt").Text)
        Assert.Equal("21", C(f, "Lwt").Text)
        Pick(f, "cNo", "1")
        Assert.Equal("25", C(f, "Nwt").Text)
        Assert.Equal("19.000", C(f, "Rwt").Text)
        Period(f)
        Click(f, "Period")
        Assert.Equal("1", C(f, "co").Text)
        Pick(f, "comm3", brand & " 500GM")
        Click(f, "itemBase")
        Assert.Equal("1", C(f, "co").Text)
        C(f, "Panel4").Visible = True
        Click(f, "detail")
        Assert.Equal(6.0, CDbl(Rows("select P500 from SaleRegTemp where ID=1")(0)(0)))
        Totals(CType(C(f, "dg1"), DataGridView), 5, 6)
        Click(f, "Summa")
        Assert.Equal(6.0, CDbl(Rows("select P500 from SaleRegTemp")(0)(0)))
        Click(f, "Button4")
        Assert.Equal(12.0, CDbl(Rows("select P500_PCS from SaleRegTemp")(0)(0)))
        Click(f, "Button1")
        Assert.Equal("0.000", C(f, "woQty").Text)
        Pick(f, "cNo", "1")
        Pick(f, "comm3", brand & " 500GM")
        ' With Cancel answered, neither the item nor the master is deleted.
        Harness.Answer = DialogResult.Cancel
        Click(f, "dele3") : Click(f, "cDELETE")
        Assert.Equal(1, Rows("select * from " & item).Count)
        Assert.Equal(1, Rows("select * from " & master).Count)
        Harness.Answer = DialogResult.Yes
        Click(f, "dele3")
        Assert.Equal(0, Rows("select * from " & item).Count)
        Click(f, "cDELETE")
        Assert.Equal(0, Rows("select * from " & master).Count)
        ' With every master gone, numbering starts again at 1.
        Click(f, "cnew")
        Assert.Equal("1", C(f, "cNo").Text)
    End Sub

    <Theory>
    <InlineData("ChhanaRec", "ChhanaRec", "CHHANA", "ProdChhanaCutItem")>
    <InlineData("PaneerRec", "PanRec", "PANEER", "ProdPanCutItem")>
    <InlineData("GheRec", "GHEERec", "GHEE", "GHEECutItem")>
    <InlineData("KhoasRec", "KHOARec", "KHOA", "KHOACutItem")>
    Public Sub Receive_SavedUpdatedDeletedRaisesBlockStock(ByVal form As String, ByVal rec As String, ByVal type As String, ByVal cut As String)
        Harness.Start()
        Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift, BatchQty, BatchFatPer) values (1,'01-06-2025',?,'A',100,5)", type)
        ' The two raw milk items add to 100 + 20 = 120, which is the mixT shown later.
        Exec("insert into ProcessItem (Id, Commodity, Qty, KgFat, KgSnf) values (1,'RAW_MILK',100,4,8)")
        Exec("insert into ProcessItem (Id, Commodity, Qty, KgFat, KgSnf) values (1,'RAW_MILK',20,1,2)")
        Exec("insert into Commo (Commodity, ProductCode) values ('X 500GM','P500')")
        ' The cut item gives 12 pieces and 6 kg for ID 1.
        Exec("insert into " & cut & " values (1,'X 500GM','PCS',12,6,0,0,0,'')")
        ' The Prod tables are read without a cutting master; the other tables need a master with
        ' the same ID.
        If Not cut.StartsWith("Prod") Then Exec("insert into " & cut.Replace("Item", "Master") & " (ID, CuttingDate, Shift) values (1,'01-06-2025','A')")
        Dim f = NewForm(form)
        Assert.Equal("0", C(f, "Spc").Text)
        Pick(f, "cNo", "1")
        Assert.Contains("No Receive Done.", Messages)
        Assert.Equal("120.00", C(f, "mixT").Text)
        C(f, "Npc").Text = "10" : C(f, "Nwt").Text = "250" : C(f, "Brem").Text = "r"
        Click(f, "saveMaster")
        Assert.Equal("r", Rows("select * from " & rec & " where ID=1")(0)(3))
        Click(f, "new_inv")
        Assert.Equal("10", C(f, "Spc").Text)
        Assert.Equal("250", C(f, "Swt").Text)
        Pick(f, "cNo", "1")
        Assert.Equal("10", C(f, "Npc").Text)
        Assert.Equal("r", C(f, "Brem").Text)
        C(f, "Npc").Text = "12" : Click(f, "updat")
        Dim r1 = Rows("select * from " & rec)
        Assert.Equal(1, r1.Count)
        Assert.Equal(12.0, CDbl(r1(0)(1)))
        ' 4 % of the batch's 100 gives 4.00.
        C(f, "BfatP").Text = "4" : Raise(C(f, "BfatP"), "Leave")
        Assert.Equal("4.00", C(f, "BfatK").Text)
        Period(f)
        Click(f, "Period")
        Assert.Equal("1", C(f, "co").Text)
        C(f, "Panel4").Visible = True
        Click(f, "detail")
        Assert.Equal(6.0, CDbl(Rows("select P500 from SaleRegTemp where ID=1")(0)(0)))
        Totals(CType(C(f, "dg1"), DataGridView), 5, 6)
        Click(f, "Summa")
        Assert.Equal(6.0, CDbl(Rows("select P500 from SaleRegTemp")(0)(0)))
        Click(f, "Button4")
        Assert.Equal(12.0, CDbl(Rows("select P500_PCS from SaleRegTemp")(0)(0)))
        ' The test goes on to the deletes after updating with a unit suffix in the weight.
        C(f, "Nwt").Text = "250 kg" : Click(f, "updat")
        Harness.Answer = DialogResult.Cancel
        Click(f, "cDELETE")
        Assert.Equal(1, Rows("select * from " & rec).Count)
        Harness.Answer = DialogResult.Yes
        Click(f, "cDELETE")
        Assert.Equal(0, Rows("select * from " & rec).Count)
    End Sub

    ''' <summary>Two batches of one Type, in shifts A and B, and (for the cutting tables) two cuttings
    ''' whose IDs are not the batch IDs: the reports read cut items by their cutting's ID, the summaries
    ''' add each only to its own shift's row, and the pieces report totals kilograms in TotalQty and
    ''' pieces in TotalPcs. The product code has a hyphen, so every report must bracket it.</summary>
    <Theory>
    <InlineData("ChhanaCut", "CHHANA", "ChhanaCutItem")>
    <InlineData("PaneerCut", "PANEER", "PanCutItem")>
    <InlineData("GheCut", "GHEE", "GHEECutItem")>
    <InlineData("KhoasCut", "KHOA", "KHOACutItem")>
    <InlineData("ChhanaRec", "CHHANA", "ProdChhanaCutItem")>
    <InlineData("PaneerRec", "PANEER", "ProdPanCutItem")>
    <InlineData("GheRec", "GHEE", "GHEECutItem")>
    <InlineData("KhoasRec", "KHOA", "KHOACutItem")>
    Public Sub Summaries_KeepShiftsApartAndKilogramsFromPieces(ByVal form As String, ByVal type As String, ByVal cut As String)
        Harness.Start()
        Exec("insert into Commo (Commodity, ProductCode) values ('X 500GM','P-500')")
        ' Batch 1 is shift A and batch 2 shift B; the cutting tables store cuttings 3 and 4 under
        ' masters of those IDs, while the Prod tables use the batch ID.
        For id = 1 To 2
            Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift, BatchQty) values (?,'01-06-2025',?,?,100)", id, type, If(id = 1, "A", "B"))
            Dim cid = If(cut.StartsWith("Prod"), id, id + 2)
            If cid <> id Then Exec("insert into " & cut.Replace("Item", "Master") & " (ID, CuttingDate, Shift) values (?,'01-06-2025',?)", cid, If(id = 1, "A", "B"))
            ' Each batch gets 10 × id pieces and 5 × id kg: 10 and 5 for batch 1, 20 and 10 for
            ' batch 2.
            Exec("insert into " & cut & " values (?,'X 500GM','PCS',?,?,0,0,0,'')", cid, 10 * id, 5 * id)
        Next
        Dim f = NewForm(form)
        Period(f)
        C(f, "Panel4").Visible = True
        Click(f, "detail")
        Assert.Equal(10.0, CDbl(Rows("select [P-500] from SaleRegTemp where Shift='B'")(0)(0)))
        Click(f, "Summa")
        Assert.Equal(5.0, CDbl(Rows("select [P-500] from SaleRegTemp where Shift='A'")(0)(0)))
        Click(f, "Button4")
        Assert.Equal(10.0, CDbl(Rows("select [P-500_PCS] from SaleRegTemp where Shift='A'")(0)(0)))
        ' Columns 5 and 6 total kilograms and pieces: 5 + 10 = 15 and 10 + 20 = 30.
        Totals(CType(C(f, "dg1"), DataGridView), 5, 15)
        Totals(CType(C(f, "dg1"), DataGridView), 6, 30)
    End Sub

    ''' <summary>SUGAR: opening 10 at FACTORY and 3 at SITE2, 5 purchased at 40 on D0.</summary>
    Private Shared Function Store() As Global.StoreApp2425.StockReg
        ' SUGAR opens at 10 + 3 = 13 across both sites.
        Exec("insert into CommoLocation values ('FACTORY','SUGAR',10,'01-04-2025','KG','','')")
        Exec("insert into CommoLocation values ('SITE2','SUGAR',3,'01-04-2025','KG','','')")
        Exec("insert into PurchaseMaster (PurchaseId, Purchase_Date, Buyer, VNo) values (1,'01-06-2025','Seller',7)")
        Exec("insert into PurchaseItem (PurchaseId, Commodity, Unit, Qty, Rate, Location, SiteName) values (1,'SUGAR','KG',5,40,'FACTORY','FACTORY')")
        ' A batch the day after D0 has no items, so it issues nothing.
        Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift) values (1,'02-06-2025','DTM','A')")
        Dim f = Open(New Global.StoreApp2425.StockReg)
        Period(f)
        Return f
    End Function

    <Fact>
    Public Sub StockReg_PeriodicSummaryWithValuation()
        Harness.Start()
        Dim f = Store()
        f.Button11.PerformClick()
        Dim i = Rows("select NewIssueQty, PurchaseQty, BalanceQty, Comments from Issue_ItemTemp where Commodity='SUGAR'")
        ' NewIssueQty carries the 13 opening; the balance is 13 + 5 = 18, and the comment values
        ' it at the purchase rate, 18 × 40 = 720.
        Assert.Equal(13.0, CDbl(i(0)(0)))
        Assert.Equal(18.0, CDbl(i(0)(2)))
        Assert.Equal("720", i(0)(3))
        Assert.Equal("SUGAR", f.dg1.Rows(0).Cells(0).Value)
        ' TEA, with nothing returned, follows SUGAR, returned in the period: TEA opens at 0, not at SUGAR's return.
        Exec("insert into MilkCollectReturn values (1,'01-06-2025','FACTORY','SUGAR','KG',4)")
        Exec("insert into CommoLocation values ('FACTORY','TEA',0,'01-04-2025','KG','','')")
        f.Button11.PerformClick()
        Assert.Empty(Rows("select * from Issue_ItemTemp where Commodity='TEA'"))
    End Sub

    <Fact>
    Public Sub StockReg_ItemLedgers()
        Harness.Start()
        Dim f = Store()
        ' Processing issues 2 of SUGAR from FACTORY.
        Exec("insert into ProcessItem (Id, Commodity, Unit, Qty, SiteName) values (1,'SUGAR','KG',2,'FACTORY')")
        f.cnam.Text = "SUGAR"
        ' Button2 writes opening, purchase and issue rows: 13 + 5 − 2 = 16.
        f.Button2.PerformClick()
        Dim l = Rows("select Rece_Qty, Issue_Qty, Balance_Qty from PurchaseTemp order by cdate(SDate)")
        Assert.Equal(3, l.Count)
        Assert.Equal(13.0, CDbl(l(0)(0)))
        Assert.Equal(16.0, CDbl(l(2)(2)))
        f.God.Text = "FACTORY"
        ' Button3 limits the ledger to FACTORY: 10 + 5 − 2 = 13.
        f.Button3.PerformClick()
        l = Rows("select Rece_Qty, Issue_Qty, Balance_Qty from PurchaseTemp order by cdate(SDate)")
        Assert.Equal(13.0, CDbl(l(l.Count - 1)(2)))
    End Sub

    <Fact>
    Public Sub StockReg_ExceptFactoryAndPeriodicDetails()
        Harness.Start()
        Dim f = Store()
        ' 2 moved from FACTORY to SITE2 come in to the sites outside FACTORY and go out of none.
        Exec("insert into SiteToSiteMaster values (1,'03-06-2025','SITE2')")
        Exec("insert into SiteToSiteItem values (1,'SUGAR','KG',2,'FACTORY')")
        f.Button9.PerformClick()
        Assert.Equal("SUGAR", f.dg1.Rows(0).Cells(0).Value)
        ' Column 3 is SITE2's opening of 3, column 5 the 2 transferred in, and column 8 the 0
        ' going out.
        Assert.Equal("3", f.dg1.Rows(0).Cells(3).Value.ToString)
        Assert.Equal({2.0, 0.0, 10.0}, {5, 8, 10}.Select(Function(c) Val(f.dg1.Rows(0).Cells(c).Value.ToString)))
        f.Button10.PerformClick()
        Assert.NotEqual(0, Rows("select * from Issue_ItemTemp").Count)
        f.Button12.PerformClick()
        Assert.NotEqual(0, Rows("select * from Issue_ItemTemp where Commodity='SUGAR'").Count)
    End Sub

    <Fact>
    Public Sub StockReg_SumOfSelectedCellsAndExcel()
        Harness.Start()
        Dim f = Store()
        f.Button11.PerformClick()
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells(2).Selected = True : f.dg1.Rows(0).Cells(3).Selected = True
        f.dgSum.PerformClick()
        ' DoEvents processes pending window messages so the Sum_Display form and its message are
        ' ready to read.
        Application.DoEvents()
        Assert.Contains("No of cells selected=2", Messages)
        Dim s = Application.OpenForms.OfType(Of Sum_Display).Last
        ' The two selected cells of the SUGAR row add to 18.
        Assert.Contains("Total:(2) = 18", s.t1.Text)
        IO.File.Delete("report.xls")
        f.exp_excel.PerformClick()
        Assert.Contains("You can find the file report.xls", Messages)
        Assert.Contains("SUGAR", IO.File.ReadAllText("report.xls"))
    End Sub
End Class
