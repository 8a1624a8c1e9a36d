Imports System.Reflection

''' <summary>MilkPurchase and MilkReceive (001), driven through their controls.</summary>
Public Class MilkTests
    ''' <summary>
    ''' D0 is the date every bill and receipt in these tests is dated on; Period puts the report
    ''' range five days either side of it, so the reports include those rows.
    ''' </summary>
    Private Shared ReadOnly D0 As New Date(2025, 6, 1)

    ''' <summary>A Sundry Creditors ledger with its voucher table, listed in tables.</summary>
    Friend Shared Sub Ledger(ByVal id As Integer, ByVal name As String, ByVal head As String)
        Exec("insert into Ledger(IDno,LName,gName,HeadType,OpenDate,OpenDebit,OpenCredit,OpenCan) values(?,?,'Sundry Creditors',?,'01-04-2025',0,0,0)", id, name, head)
        ' Purchase saves post into this table, so the tests read the farmer's voucher number and
        ' credit back from L1 or L2.
        Exec("create table L" & id & " (vNo Number, vDate Text, DrCr Text, Lname Text, vType Text, Debit Number, Credit Number, Remark Text)")
        loadTables()
    End Sub

    ''' <summary>
    ''' Tests that move dp1 past D0 or dp2 before it expect empty reports, because both bills sit on
    ''' D0.
    ''' </summary>
    Private Shared Sub Period(ByVal dp1 As DateTimePicker, ByVal dp2 As DateTimePicker)
        dp1.Value = D0.AddDays(-5)
        dp2.Value = D0.AddDays(5)
    End Sub

    ''' <summary>MilkPurchase with farmers RAM and SHYAM under BMC1 and two saved bills on D0: RAM 103.2 kg
    ''' at 4.5/8.5 % and rate 40 (Morning), SHYAM 206.4 kg at 4/8 % and rate 30 (Evening).</summary>
    Private Shared Function Purchases() As MilkPurchase
        ' The farmers get ids 1 and 2 and the BMC gets id 3, so the first bill posts to L1 and the
        ' second to L2, which the delete test relies on.
        Ledger(1, "RAM", "Farmer") : Ledger(2, "SHYAM", "Farmer") : Ledger(3, "BMC1", "BMC")
        Dim f = Open(New MilkPurchase)
        ' Each array holds supplier, kg, fat %, SNF %, rate and shift; the first one saved becomes
        ' BILL_NO 1 and the second BILL_NO 2.
        For Each b In {({"RAM", "103.2", "4.5", "8.5", "40", "Morning"}), ({"SHYAM", "206.4", "4", "8", "30", "Evening"})}
            ' cnew starts a blank bill before each entry, so the second save adds a new bill
            ' instead of changing the first.
            f.cnew.PerformClick()
            f.rdat.Value = D0
            f.rBuy.Text = b(0) : f.bmc.Text = "BMC1" : f.shi.Text = b(5) : f.tno.Text = "OD01"
            ' Leave is raised after each box, in the order a user tabs through, so the form
            ' derives the dependent values from it; for example 103.2 kg yields 100 L and 4.5 %
            ' yields 4.644 kg fat.
            f.qt.Text = b(1) : Raise(f.qt, "Leave")
            f.fatP.Text = b(2) : Raise(f.fatP, "Leave")
            f.snfP.Text = b(3) : Raise(f.snfP, "Leave")
            f.Mrat.Text = b(4) : Raise(f.Mrat, "Leave")
            f.saveMaster.PerformClick()
        Next
        ' The report range is set after saving so that every report test sees both D0 bills.
        Period(f.dp1, f.dp2)
        Return f
    End Function

    <Fact>
    Public Sub Purchase_SaveBillPostsLedgerAndReselects()
        Harness.Start()
        Dim f = Purchases()
        ' BILL_NO 1 is the first farmer's bill, saved first by Purchases.
        Dim b = Rows("select * from MilkPurchase where BILL_NO=1")
        ' Columns 1 to 4 hold the bill date in dd-MM-yyyy text, the supplier, the shift and the
        ' vehicle.
        Assert.Equal({"01-06-2025", "RAM", "Morning", "OD01"}, {b(0)(1), b(0)(2), b(0)(3), b(0)(4)})
        ' Columns 11 to 18 hold litres, kg, fat %, SNF %, fat kg, SNF kg, rate and amount: 103.2
        ' kg gives 100 L, 103.2 × 4.5 % = 4.644, 103.2 × 8.5 % = 8.772, and 103.2 × 40 = 4128, so
        ' the amount is kilograms times rate.
        Assert.Equal({100.0, 103.2, 4.5, 8.5, 4.644, 8.772, 40.0, 4128.0}, {11, 12, 13, 14, 15, 16, 17, 18}.Select(Function(i) CDbl(b(0)(i))))
        Assert.Equal("BMC1", b(0)(22))
        ' Saving posts exactly one credit for the bill amount to the farmer's ledger, and its vNo
        ' equals column 5 of the bill row.
        Dim l = Rows("select vNo, Credit, Remark from L1")
        Assert.Equal(1, l.Count)
        Assert.Equal(4128.0, CDbl(l(0)(1)))
        Assert.Equal(CDbl(b(0)(5)), CDbl(l(0)(0)))
        ' Voucher holds one row per saved bill, which makes two here.
        Assert.Equal(2, Rows("select * from Voucher").Count)
        ' After the second save the form is ready for bill 3 with the supplier box cleared.
        Assert.Equal("3", f.rNo.Text)
        Assert.Equal("", f.rBuy.Text)
        ' RowCount counts the grid's new-row placeholder, so subtracting 1 leaves the two saved
        ' bills.
        Assert.Equal(2, f.dg1.RowCount - 1)
        ' Double-clicking grid row 0 reloads bill 1 into the entry boxes, including its litres and
        ' amount.
        Raise(f.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("RAM", f.rBuy.Text)
        Assert.Equal("100", f.qtLT.Text)
        Assert.Equal("4128", f.Mamt.Text)
        ' upMemo steps to the next bill and downMemo steps back to the previous one.
        f.upMemo.PerformClick()
        Assert.Equal("SHYAM", f.rBuy.Text)
        f.downMemo.PerformClick()
        Assert.Equal("RAM", f.rBuy.Text)
        ' new_inv only resets the boxes: the next number is still 3 and the quantity goes to 0,
        ' and nothing is saved.
        f.new_inv.PerformClick()
        Assert.Equal("3", f.rNo.Text)
        Assert.Equal("0", f.qt.Text)
    End Sub

    <Fact>
    Public Sub Purchase_SaveForUnknownFarmerIsRefused()
        Harness.Start()
        Dim f = Open(New MilkPurchase)
        f.rBuy.Text = "NOBODY" : f.qt.Text = "10"
        ' The supplier has no Ledger row, so the save must stop before any MilkPurchase row is
        ' written.
        f.saveMaster.PerformClick()
        Assert.Contains("Supplier is New One. At first Create its Ledger.", Messages)
        Assert.Equal(0, Rows("select * from MilkPurchase").Count)
    End Sub

    <Fact>
    Public Sub Purchase_DeleteBillRemovesItAndItsLedgerEntry()
        Harness.Start()
        Dim f = Purchases()
        ' Index 0 of the bill list is bill 1.
        f.rNo.SelectedIndex = 0
        ' The test expects the confirmation message, then finds bill 1 and its L1 voucher gone
        ' while the second farmer's L2 row stays.
        f.dele.PerformClick()
        Assert.Contains("Confirm Delete?", Messages)
        Assert.Equal(0, Rows("select * from MilkPurchase where BILL_NO=1").Count)
        Assert.Equal(0, Rows("select * from L1").Count)
        Assert.Equal(1, Rows("select * from L2").Count)
        ' Moving away and back to index 0 selects the number that was just deleted, and the form
        ' reports it as invalid.
        f.rNo.SelectedIndex = 1
        f.rNo.SelectedIndex = 0
        Assert.Contains(" Invalid BILL_NO.", Messages)
    End Sub

    <Fact>
    Public Sub Purchase_QuantitiesRateAndAmount()
        Harness.Start()
        ' The rate row matches fat 4.5 and SNF 8.5 and applies to each BMC in its comma list, so a
        ' lookup for BMC2 finds 41.5.
        Exec("insert into MilkRate values(4.5, 8.5, 41.5, 'BMC1,BMC2')")
        Dim f = Open(New MilkPurchase)
        f.qt.Text = "103.2" : f.qtLT.Text = "0"
        ' Clicking qtLT derives litres from kg: 103.2 kg gives 100 L.
        Harness.Click(f.qtLT)
        Assert.Equal(100.0, CDbl(f.qtLT.Text))
        f.qt.Text = "100"
        f.fatP.Text = "4.5" : f.snfP.Text = "8.5"
        ' Fat and SNF kg are taken from qt: 100 × 4.5 % = 4.5 and 100 × 8.5 % = 8.5.
        Harness.Click(f.fatQ) : Harness.Click(f.snfQ)
        Assert.Equal(4.5, CDbl(f.fatQ.Text))
        Assert.Equal(8.5, CDbl(f.snfQ.Text))
        f.bmc.Text = "BMC2"
        Harness.Click(f.Mrat)
        Assert.Equal("41.5", f.Mrat.Text)
        f.qt.Text = "100.5"
        ' The amount drops the fraction: 100.5 × 41.5 = 4170.75, which shows as 4170.
        Harness.Click(f.Mamt)
        Assert.Equal("4170", f.Mamt.Text)
        ' No rate row exists for 5 % fat, so the rate lookup falls back to 0.
        f.fatP.Text = "5"
        Harness.Click(f.Mrat)
        Assert.Equal("0", f.Mrat.Text)
    End Sub

    <Fact>
    Public Sub Purchase_GroupedReports()
        Harness.Start()
        Dim f = Purchases()
        ' Button16 lists both bills, with kg and litres to three decimals and the amount to two:
        ' 103.2 + 206.4 = 309.6 kg, 100 + 200 = 300 L, 4128 + 6192 = 10320.
        f.Button16.PerformClick()
        Assert.Equal("2", f.co.Text)
        Assert.Equal("309.600", f.totalM.Text)
        Assert.Equal("300.000", f.totalL.Text)
        Assert.Equal("10320.00", f.totalAmt.Text)
        ' Button13 groups by BMC, giving one BMC1 row that carries both bills' kilograms.
        Harness.Click(f.Button13)
        Assert.Equal("1", f.co.Text)
        Assert.Equal("BMC1", f.dg1.Rows(0).Cells(0).Value)
        Assert.Equal("309.600", f.totalM.Text)
        f.bmc.Text = "BMC1"
        ' Button1 lists the bills of the BMC typed in bmc.
        Harness.Click(f.Button1)
        Assert.Equal("2", f.co.Text)
        Assert.Equal("10320.00", f.totalAmt.Text)
        f.rBuy.Text = "RAM" : f.shi.Text = "Morning"
        ' Button14 filters by farmer and shift; the first farmer has only a Morning bill, so
        ' Evening yields 0 rows.
        Harness.Click(f.Button14)
        Assert.Equal("1", f.co.Text)
        Assert.Equal("103.200", f.totalM.Text)
        f.shi.Text = "Evening"
        Harness.Click(f.Button14)
        Assert.Equal("0", f.co.Text)
        f.shi.Text = ""
        ' With dp2 moved to the day before D0 the range excludes both bills.
        f.dp2.Value = D0.AddDays(-1)
        Harness.Click(f.Button13)
        Assert.Equal("0", f.co.Text)
    End Sub

    <Fact>
    Public Sub Purchase_PeriodicAndRegisterList()
        Harness.Start()
        Dim f = Purchases()
        ' Button8 lists the bills within dp1 to dp2.
        Harness.Click(f.Button8)
        Assert.Equal("2", f.co.Text)
        Assert.Equal("309.600", f.totalM.Text)
        ' totPeri writes one MilkPurchasePrint row per bill in the range.
        Harness.Click(f.totPeri)
        Assert.Equal(2, Rows("select * from MilkPurchasePrint").Count)
        Assert.Equal("2", f.co.Text)
        ' Starting the range the day after D0 leaves the print table empty.
        f.dp1.Value = D0.AddDays(1)
        Harness.Click(f.totPeri)
        Assert.Equal(0, Rows("select * from MilkPurchasePrint").Count)
        Harness.Click(f.Button8)
        Assert.Equal("0", f.co.Text)
    End Sub

    <Fact>
    Public Sub Purchase_DayByDayReports()
        Harness.Start()
        Dim f = Purchases()
        f.bmc.Text = "BMC1"
        ' Button11 builds a per-farmer month table for the chosen BMC, with one column per day; D0
        ' falls in the 01 column, and SLNO order puts the first farmer first.
        Harness.Click(f.Button11)
        Dim m = Rows("select CENTER_NAME, [01_MilkKG], MONTH_MilkKG, MONTH_Amount from MilkPurchaseMonth order by SLNO")
        Assert.Equal({"RAM", "SHYAM"}, {m(0)(0), m(1)(0)})
        Assert.Equal(206.4, CDbl(m(1)(1)))
        ' Button10 collapses the month table to one row per BMC: 309.6 kg and 10320 in total.
        Harness.Click(f.Button10)
        m = Rows("select CENTER_NAME, [01_MilkKG], MONTH_Amount from MilkPurchaseMonth")
        Assert.Equal(1, m.Count)
        Assert.Equal("BMC1", m(0)(0))
        Assert.Equal(309.6, CDbl(m(0)(1)))
        Assert.Equal(10320.0, CDbl(m(0)(2)))
        f.rBuy.Text = "RAM"
        ' Button15 limits the month table to the farmer typed in rBuy.
        Harness.Click(f.Button15)
        m = Rows("select CENTER_NAME, MONTH_MilkKG from MilkPurchaseMonth")
        Assert.Equal("RAM", m(0)(0))
        Assert.Equal(103.2, CDbl(m(0)(1)))
        f.bmc.Text = ""
        ' The day-by-day report needs a BMC and refuses an empty one.
        Harness.Click(f.Button11)
        Assert.Contains("Empty BMC.", Messages)
    End Sub

    <Fact>
    Public Sub Purchase_DuesVendorReportAndPrints()
        Harness.Start()
        Dim f = Purchases()
        f.rBuy.Text = "SHYAM"
        ' Button5 writes the second farmer's purchase as one RAW_MILK line worth 206.4 × 30 = 6192
        ' and sets [Type] to the report name.
        f.Button5.PerformClick()
        Dim v = Rows("select iName, Charge, Remark, Qty, Amount from RateAmtTemp")
        Assert.Equal(1, v.Count)
        Assert.Equal({"RAW_MILK", "SHYAM"}, {v(0)(0), v(0)(2)})
        Assert.Equal(6192.0, CDbl(v(0)(4)))
        Assert.Equal("PurchDetail-2", [Type])
        f.rNo.SelectedIndex = 0
        ' printPur fills WheatPrint from the bill selected in rNo.
        Harness.Click(f.printPur)
        Assert.Equal("RAM", Rows("select Supplier from WheatPrint")(0)(0))
        Assert.Equal("PaddyPurchase", [Type])
        ' newPrint writes the farmer's ledger print with a single 4128 credit row.
        f.newPrint.PerformClick()
        Dim w = Rows("select Party, Credit, Balance from WheatLedgerPrint")
        Assert.Equal(1, w.Count)
        Assert.Equal(4128.0, CDbl(w(0)(1)))
        Assert.Equal("WheatPartyLedger", [Type])
        ' Button4 writes one dues row per supplier; the first farmer's net amount and amount are
        ' both 4128.
        Harness.Click(f.Button4)
        Dim s = Rows("select Buyer, NetAmt, Amount from SalePrint order by Buyer")
        Assert.Equal({"RAM", "SHYAM"}, {s(0)(0), s(1)(0)})
        Assert.Equal({"4128", "4128"}, {s(0)(1).ToString, s(0)(2).ToString})
        Assert.Equal("PurDue", [Type])
    End Sub

    <Fact>
    Public Sub Purchase_ListsMonthAndShiftChoices()
        Harness.Start()
        Dim f = Purchases()
        ' A Vehicle ledger is added only after Purchases, so tno must list it from the Ledger
        ' table and not from the bills.
        Exec("insert into Ledger(IDno,LName,gName,HeadType) values(4,'OD02','Sundry Creditors','Vehicle')")
        Exec("insert into CommoLocation(SiteName, Commodity) values('FACTORY','RAW_MILK')")
        ' Clicking each combo fills its item list from the database.
        For Each c As ComboBox In {f.bmc, f.tno, f.shi, f.TyNa, f.rBuy}
            Harness.Click(c)
        Next
        ' bmc lists only BMC-type ledgers and rBuy only Farmer ones, while tno lists the Vehicle
        ' ledger.
        Assert.Equal({"BMC1"}, f.bmc.Items.Cast(Of String))
        Assert.Equal({"OD02"}, f.tno.Items.Cast(Of String))
        ' The shifts come back sorted.
        Assert.Equal({"Evening", "Morning"}, f.shi.Items.Cast(Of String))
        Assert.Equal({"FACTORY"}, f.TyNa.Items.Cast(Of String))
        Assert.Equal({"RAM", "SHYAM"}, f.rBuy.Items.Cast(Of String))
        ' cMon lists twelve months starting with April.
        Assert.Equal(12, f.cMon.Items.Count)
        Assert.StartsWith("Apr.", f.cMon.Items(0))
        ' Index 10 counted from April is February; picking it sets dp1 to the first of that month
        ' and dp2 to the last, with the year read from the text after its four-character prefix.
        f.cMon.SelectedIndex = 10
        Assert.Equal(New Date(CInt(f.cMon.Text.Substring(4)), 2, 1), f.dp1.Value.Date)
        Assert.Equal(New Date(CInt(f.cMon.Text.Substring(4)), 3, 1).AddDays(-1), f.dp2.Value.Date)
        f.purDat.Value = D0
        f.d2.Value = D0
        ' purshi and shi2 list the shifts purchased on purDat and d2, which are both D0 here, so
        ' each holds two.
        Harness.Click(f.purshi) : Harness.Click(f.shi2)
        Assert.Equal({2, 2}, {f.purshi.Items.Count, f.shi2.Items.Count})
        f.bmc.Text = "BMC1" : f.ch1.Checked = True : f.purshi.Text = "Morning"
        ' With ch1 checked, Button18 filters by BMC and purchase shift, which leaves only the
        ' 103.2 kg Morning bill.
        f.Button18.PerformClick()
        Assert.Equal("103.200", f.totalM.Text)
    End Sub

    <Fact>
    Public Sub Purchase_CreateLedgersSumAndExport()
        Harness.Start()
        Dim f = Purchases()
        f.rBuy.Text = "GOPAL"
        ' For a supplier without a ledger, creaSunCr opens LedgerEntry prefilled as a Farmer in
        ' Sundry Creditors, with the update button hidden because the ledger is new.
        f.creaSunCr.PerformClick()
        Dim le = Opened(Of LedgerEntry)()
        Assert.Equal({"GOPAL", "Farmer", "Sundry Creditors"}, {le.leg.Text, le.legTy.Text, le.grp.Text})
        Assert.False(le.updat.Visible)
        le.Close()
        f.bmc.Text = "BMC9"
        ' Button6 does the same for the BMC box, prefilling head type BMC.
        f.Button6.PerformClick()
        le = Opened(Of LedgerEntry)()
        Assert.Equal({"BMC9", "BMC"}, {le.leg.Text, le.legTy.Text})
        le.Close()
        f.Button16.PerformClick()
        f.dg1.ClearSelection()
        ' Column 2 holds kg, so the two selected cells are 103.2 and 206.4.
        f.dg1.Rows(0).Cells(2).Selected = True : f.dg1.Rows(1).Cells(2).Selected = True
        ' dgSum shows the sum of the selected cells, 309.6, in a Sum_Display form.
        f.dgSum.PerformClick()
        Assert.Contains("309.6", Opened(Of Sum_Display)().t1.Text)
        ' The old export is deleted first so the read below sees only this export.
        IO.File.Delete("report.xls")
        f.exp_excel.PerformClick()
        Assert.Contains("SHYAM", IO.File.ReadAllText("report.xls"))
    End Sub

    ''' <summary>MilkReceive with BMC1, sites SITE1/SITE2 and receipt 1 of 100 LTR at 4 %/8 %, rate 40,
    ''' against BMC1's Morning purchase of D0 by farmer RAM.</summary>
    Private Shared Function Receipt() As MilkReceive
        Ledger(3, "BMC1", "BMC") : Ledger(1, "RAM", "Farmer")
        ' Two RAW_MILK sites at zero stock become the stack choices for splitting a receipt.
        Exec("insert into CommoMilk(SiteName, Commodity, OpeningQty, KgFat, KgSnf, QtyLtr) values('SITE1','RAW_MILK',0,0,0,0)")
        Exec("insert into CommoMilk(SiteName, Commodity, OpeningQty, KgFat, KgSnf, QtyLtr) values('SITE2','RAW_MILK',0,0,0,0)")
        Dim f = Open(New MilkReceive)
        f.cdat.Value = D0 : f.purDat.Value = D0
        f.bmc.Text = "BMC1" : f.far.Text = "RAM" : f.shi.Text = "Morning" : f.purshi.Text = "Morning"
        ' 100 L gives 103.2 kg on Leave.
        f.qtLT.Text = "100" : Raise(f.qtLT, "Leave")
        f.fatP.Text = "4" : Raise(f.fatP, "Leave")
        f.snfP.Text = "8" : Raise(f.snfP, "Leave")
        ' The rate goes into rat, but Leave is raised on Mamt, which works out the amount 103.2 ×
        ' 40 = 4128.
        f.rat.Text = "40" : Raise(f.Mamt, "Leave")
        ' csave writes receipt 1, linked to the purchase date, shift and farmer set above.
        f.csave.PerformClick()
        Period(f.dp1, f.dp2)
        Return f
    End Function

    <Fact>
    Public Sub Receive_LoadSaveReselectUpdateDelete()
        Harness.Start()
        Dim f = Receipt()
        Assert.Equal({"BMC1"}, f.bmc.Items.Cast(Of String))
        Assert.Equal({"SITE1", "SITE2"}, f.stack.Items.Cast(Of String))
        Dim m = Rows("select * from MilkReceive")
        Assert.Equal(1, m.Count)
        Assert.Equal({"01-06-2025", "Morning", "BMC1", "RAW_MILK"}, {m(0)(1), m(0)(2), m(0)(3), m(0)(4)})
        ' Columns 5 to 12 are litres, kg, fat %, SNF %, fat kg, SNF kg, rate and amount; 103.2 × 4
        ' % = 4.128 is stored as 4.13 and 103.2 × 8 % = 8.256 as 8.26.
        Assert.Equal({100.0, 103.2, 4.0, 8.0, 4.13, 8.26, 40.0, 4128.0}, {5, 6, 7, 8, 9, 10, 11, 12}.Select(Function(i) CDbl(m(0)(i))))
        ' Columns 13, 14 and 18 are the linked purchase date, purchase shift and farmer; column 15
        ' is left blank.
        Assert.Equal({"01-06-2025", "Morning", "", "RAM"}, {m(0)(13), m(0)(14), m(0)(15), m(0)(18)})
        Assert.Equal("1", f.co.Text)
        ' refre clears the boxes for receipt 2 without saving.
        f.refre.PerformClick()
        Assert.Equal("2", f.cNo.Text)
        Assert.Equal("0", f.qt.Text)
        ' Selecting index 0 reloads receipt 1, including its purchase links.
        f.cNo.SelectedIndex = 0
        Assert.Equal({"BMC1", "103.2", "4128", "RAM", "Morning"}, {f.bmc.Text, f.qt.Text, f.Mamt.Text, f.far.Text, f.purshi.Text})
        Assert.False(f.ch2.Checked)
        ' Clicking qt converts the new 50 L into 51.6 kg before the update reads it.
        f.qtLT.Text = "50" : Harness.Click(f.qt)
        ' The update rewrites the same receipt, so there is still one row afterwards.
        f.cupdat.PerformClick()
        Assert.Contains(" Successfully  Updated.", Messages)
        Assert.Equal(51.6, CDbl(Rows("select Qty from MilkReceive")(0)(0)))
        Assert.Equal(1, Rows("select * from MilkReceive").Count)
        f.cdele.PerformClick()
        Assert.Equal(0, Rows("select * from MilkReceive").Count)
        ' Going through -1 makes index 0 raise a change again, now for a receipt that no longer
        ' exists.
        f.cNo.SelectedIndex = -1
        f.cNo.SelectedIndex = 0
        Assert.Contains(" Invalid Receive.", Messages)
        ' Saving with no BMC is refused.
        f.bmc.Text = ""
        f.csave.PerformClick()
        Assert.Contains("Empty Data.", Messages)
    End Sub

    <Fact>
    Public Sub Receive_ItemsSplitTheReceiptIntoSites()
        Harness.Start()
        Dim f = Receipt()
        f.stack.Text = "SITE1"
        ' 60 L of the 100 L receipt goes to SITE1.
        f.qtLT1.Text = "60" : Raise(f.qtLT1, "Leave")
        f.fatP1.Text = "4" : Raise(f.fatP1, "Leave")
        f.snfP1.Text = "8" : Raise(f.snfP1, "Leave")
        ' Clicking Mamt1 prices the item: 60 L is 61.92 kg, and 61.92 × 40 = 2476.80.
        f.rat1.Text = "40" : Raise(f.Mamt1, "Click")
        Assert.Equal("2476.80", f.Mamt1.Text)
        f.bsave_1.PerformClick()
        Dim i = Rows("select * from MilkReceiveItem")
        Assert.Equal(1, i.Count)
        ' Columns 0 and 2 to 5 are the receipt id, litres, kg, fat kg (61.92 × 4 % = 2.4768,
        ' stored as 2.48) and SNF kg (4.9536, stored as 4.95).
        Assert.Equal({1.0, 60.0, 61.92, 2.48, 4.95}, {0, 2, 3, 4, 5}.Select(Function(k) CDbl(i(0)(k))))
        Assert.Equal("SITE1", i(0)(1))
        ' restLtr is the litres not yet placed (100 − 60), and kgq is the kilograms placed so far.
        Assert.Equal("40.000", f.restLtr.Text)
        Assert.Equal("61.920", f.kgq.Text)
        f.stack.Text = "SITE2" : f.qtLT1.Text = "40" : Raise(f.qtLT1, "Leave")
        ' The second item reuses the fat, SNF and rate boxes, and places the last 40 L.
        f.bsave_1.PerformClick()
        Assert.Equal("0.000", f.restLtr.Text)
        ' The delete removes the SITE2 item, so its 40 L go back to restLtr.
        f.delete_item.PerformClick()
        Assert.Equal(1, Rows("select * from MilkReceiveItem").Count)
        Assert.Equal("40.000", f.restLtr.Text)
        ' A blank or mistyped quantity box reads as 0 on tabbing out.
        For Each q As TextBox In {f.qtLT, f.qtLT1, f.qt, f.qt1}
            ' Text that is not a number must become 0, and the amounts that depend on it become
            ' 0.00.
            q.Text = "abc" : Raise(q, "Leave")
        Next
        Assert.Equal({"0", "0.00", "0", "0.00"}, {f.qtLT.Text, f.Mamt.Text, f.qtLT1.Text, f.Mamt1.Text})
        ' StockRegMilk shows SITE1's 60 L and 61.92 kg from the surviving item in columns 6 and 7.
        Dim s = Open(New StockRegMilk)
        Period(s.dp1, s.dp2)
        s.God.Text = "SITE1"
        s.details.PerformClick()
        Dim t = Rows("select * from MilkStockTemp")
        Assert.Equal("SITE1", t(0)(0))
        Assert.Equal(60.0, CDbl(t(0)(6)))
        Assert.Equal(61.92, CDbl(t(0)(7)))
    End Sub

    <Fact>
    Public Sub Receive_ListsAndGridJobs()
        Harness.Start()
        Dim f = Receipt()
        ' A matching purchase row lets the shift and farmer lists fill from MilkPurchase.
        Exec("insert into MilkPurchase(BILL_NO, BILL_Dat, Supplier, Shift, BMC) values(1,'01-06-2025','RAM','Morning','BMC1')")
        For Each c As ComboBox In {f.purshi, f.shi, f.far}
            Harness.Click(c)
        Next
        Assert.Equal({"Morning"}, f.purshi.Items.Cast(Of String))
        Assert.Equal({"Morning"}, f.shi.Items.Cast(Of String))
        Assert.Equal({"RAM"}, f.far.Items.Cast(Of String))
        f.d2.Value = D0
        Harness.Click(f.shi2)
        Assert.Equal({"Morning"}, f.shi2.Items.Cast(Of String))
        f.refre.PerformClick()
        ' Button2 lists the receipts; totPeri, Button1 (by BMC) and Button3 (by farmer) each
        ' narrow the list, and a farmer with no receipt gives 0.
        f.Button2.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.totPeri.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.bmc.Text = "BMC1"
        f.Button1.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.far.Text = "SHYAM"
        f.Button3.PerformClick()
        Assert.Equal("0", f.co.Text)
        f.far.Text = "RAM"
        f.Button3.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' Double-clicking the first grid row reloads receipt 1.
        Raise(f.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("103.2", f.qt.Text)
        ' Only one receipt exists, so moving up and then down lands on 1 again.
        f.upMemo.PerformClick() : f.downMemo.PerformClick()
        Assert.Equal("1", f.cNo.Text)
        f.Button2.PerformClick()
        f.dg1.ClearSelection()
        ' Column 6 of the receipt grid holds kg.
        f.dg1.Rows(0).Cells(6).Selected = True
        f.dgSum.PerformClick()
        Assert.Contains("103.2", Opened(Of Sum_Display)().t1.Text)
        IO.File.Delete("report.xls")
        f.exp_excel.PerformClick()
        Assert.Contains("01-06-2025", IO.File.ReadAllText("report.xls").Split({vbLf}, StringSplitOptions.None)(1))
        ' Button9 closes the form.
        f.Button9.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Receive_StatusShowsPurchasedReceivedAndDue()
        Harness.Start()
        Dim f = Receipt()
        ' The purchase was 150 L, or 154.8 kg, and the receipt covered 103.2 kg of it.
        Exec("insert into MilkPurchase(BILL_NO, BILL_Dat, Supplier, Shift, BMC, QtyLTR, QtyKG, KgFat, KgSnf) values(1,'01-06-2025','RAM','Morning','BMC1',150,154.8,6.2,12.4)")
        f.ch1.Checked = True
        f.Button4.PerformClick()
        ' The boxes show purchased, received and due kg: 154.8 − 103.2 = 51.6, and in litres 150 −
        ' 100 = 50.
        Assert.Equal({"154.800", "103.200", "51.600"}, {f.qt2.Text, f.qt5.Text, f.qt4.Text})
        Assert.Equal("50.000", f.qtLT4.Text)
        Assert.Equal({"0.00", "0.00"}, {f.fatP3.Text, f.snfP3.Text})
        Assert.Equal(1, f.dg2.RowCount - 1)
        ' Button6 writes the BMC item ledger with whole-number quantities: 154.8 comes in as 155,
        ' and after the 103.2 kg receipt the balance is 52.
        f.Button6.PerformClick()
        Dim p = Rows("select Rece_Qty, Issue_Qty, Balance_Qty from PurchaseTemp order by SLNO")
        Assert.Equal({0.0, 155.0, 0.0}, p.Cast(Of DataRow).Select(Function(x) CDbl(x(0))))
        Assert.Equal({0.0, 155.0, 52.0}, p.Cast(Of DataRow).Select(Function(x) CDbl(x(2))))
        Assert.Equal("itemLedgerBMC", [Type])
    End Sub
End Class
