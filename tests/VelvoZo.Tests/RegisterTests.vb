Imports System.IO

''' <summary>VelvoZo's registers and lists: MilkPurchaseReport, MilkReturnStore, StockRegMilk, PurchaseRegist,
''' Attendence, CreditLimitUpdate, SaleOrderTruckList and StockReg (001), driven through their controls.</summary>
Public Class RegisterTests
    ''' <summary>
    ''' Base day five days before today, so offsets up to +2 stay in the past and today's date falls
    ''' after every seeded movement; seeded rows and pickers are all placed relative to it.
    ''' </summary>
    Private Shared ReadOnly D0 As Date = Date.Today.AddDays(-5)

    ''' <summary>
    ''' Renders D0 plus n days as dd-MM-yyyy, the text form the tables store dates in and the form
    ''' the assertions compare against; for example, Dt(-10) is fifteen days before today.
    ''' </summary>
    Private Shared Function Dt(ByVal n As Integer) As String
        Return D0.AddDays(n).ToString("dd-MM-yyyy")
    End Function

    ''' <summary>
    ''' Sets the form's from and to pickers to D0+a and D0+b, finding them by name anywhere in its
    ''' control tree; Find with True searches nested containers, and the (0) index throws if the
    ''' form has no such picker.
    ''' </summary>
    Private Shared Sub Period(ByVal f As Form, ByVal a As Integer, ByVal b As Integer)
        CType(f.Controls.Find("dp1", True)(0), DateTimePicker).Value = D0.AddDays(a)
        CType(f.Controls.Find("dp2", True)(0), DateTimePicker).Value = D0.AddDays(b)
    End Sub

    ''' <summary>Sites A (1000 LTR) and B (500 LTR); A: 10 LTR returned on day -10, 200 LTR received, 50 LTR
    ''' processed and 100 LTR moved to B on day 0.</summary>
    Private Shared Sub Milk()
        ' Opening balances of 1000 LTR at A and 500 at B are dated day -30, before every movement,
        ' so they count as opening in each period these tests use.
        Exec("insert into CommoMilk values ('A','RAW_MILK',1032,?,'LTR',40,80,0,1000)", Dt(-30))
        Exec("insert into CommoMilk values ('B','RAW_MILK',516,?,'LTR',20,40,0,500)", Dt(-30))
        ' This return is dated day -10, before the -2..2 and -1..0 ranges, so it is folded into
        ' A's opening balance: 1000 + 10 = 1010.
        Exec("insert into MilkStoreReturn values (1,?,'A','RAW_MILK',10,10.32,4,8,0.4,0.8,0,'')", Dt(-10))
        Exec("insert into MilkReceive (ReceiveNo, ReceiveDate, BMC) values (1,?,'B1')", Dt(0))
        ' A receives 200 LTR on day 0; with 50 processed and 100 moved out, A closes at 1000 + 10
        ' + 200 − 50 − 100 = 1060 and B at 500 + 100 = 600.
        Exec("insert into MilkReceiveItem values (1,'A',200,206.4,8,16)")
        Exec("insert into ProcessMaster (ID, BatchDate) values (1,?)", Dt(0))
        Exec("insert into ProcessItem values (1,'RAW_MILK','LTR','A',50,50,0,0,2,4,'',0,0,'FACTORY')")
        Exec("insert into MilkTransfer values (1,?,'A','B','RAW_MILK',100,103.2,4,8,4,8,0,'')", Dt(0))
    End Sub

    <Fact>
    Public Sub MilkReturnStore_SaveUpdateDeleteRoundTripWithKgAndFat()
        Harness.Start()
        Exec("insert into CommoMilk (SiteName) values ('A')")
        Dim f = Open(New MilkReturnStore)
        f.stack.Text = "A" : f.cdat.Value = D0 : f.qtLtr.Text = "100"
        ' Leaving the litre box converts litres to kilograms at 1.032 kg per litre: 100 → 103.2,
        ' the same ratio as the seeded rows (10 → 10.32).
        Raise(f.qtLtr, "Leave")
        Assert.Equal("103.2", f.qt.Text)
        f.fatP.Text = "4" : Raise(f.fatP, "Leave")
        f.snfP.Text = "8.5" : Raise(f.snfP, "Leave")
        ' Fat and SNF kilograms are the percentages of the kilogram quantity, rounded to two
        ' places: 4% of 103.2 = 4.128 → 4.13, and 8.5% of 103.2 = 8.772 → 8.77.
        Assert.Equal("4.13", f.fatQ.Text)
        Assert.Equal("8.77", f.snfQ.Text)
        f.rat.Text = "40" : f.crem.Text = "r1"
        f.csave.PerformClick()
        Dim w = Rows("select * from MilkStoreReturn")
        Assert.Equal(1, w.Count)
        ' Column 1 holds the date as dd-MM-yyyy text and column 5 holds the kilograms, in the same
        ' column order as the raw inserts in Milk().
        Assert.Equal(Dt(0), w(0)(1))
        Assert.Equal(103.2, CDbl(w(0)(5)))
        Assert.Equal("1", f.co.Text)
        f.crem.Text = "r2" : f.cupdat.PerformClick()
        Assert.Contains(" Successfully  Updated.", Messages)
        Assert.Equal("r2", Rows("select Remark from MilkStoreReturn where TransferNo=1")(0)(0))
        ' A non-numeric rate stops the update from reaching the table, so the stored remark stays
        ' r2.
        f.rat.Text = "x" : f.cupdat.PerformClick()
        Assert.Equal("r2", Rows("select Remark from MilkStoreReturn where TransferNo=1")(0)(0))
        ' Refresh blanks the form and proposes the next transfer number, one past the saved 1.
        f.refre.PerformClick()
        Assert.Equal("2", f.cNo.Text)
        ' Choosing the first number in the list loads that saved return back into the fields.
        f.cNo.SelectedIndex = 0
        Assert.Equal("A", f.stack.Text)
        Assert.Equal("r2", f.crem.Text)
        f.cdele.PerformClick()
        Assert.Equal(0, Rows("select * from MilkStoreReturn").Count)
    End Sub

    <Fact>
    Public Sub MilkReturnStore_RestListsArrowsSumAndExcel()
        Harness.Start()
        Exec("insert into CommoMilk (SiteName) values ('A')")
        Exec("insert into SaleMasterProRetuRec values (1,?,'DTM_500',12,0,'')", Dt(0))
        Exec("insert into MilkStoreReturn values (1,?,'A','RAW_MILK',2.5,2.58,0,0,0,0,0,'')", Dt(0))
        ' The second return is at site B on day -20, outside -1..1 but inside -30..1; the counts
        ' below depend on that difference.
        Exec("insert into MilkStoreReturn values (2,?,'B','RAW_MILK',1,1.03,0,0,0,0,0,'')", Dt(-20))
        Dim f = Open(New MilkReturnStore)
        ' Clicking the litre box fills it with a three-decimal figure, which is copied into qtLtr.
        Click(f.retLtr)
        Assert.Equal("2.500", f.retLtr.Text)
        Assert.Equal("2.500", f.qtLtr.Text)
        ' Button2 lists every return regardless of the pickers, which gives 2 rows.
        f.Button2.PerformClick()
        Assert.Equal("2", f.co.Text)
        Period(f, -1, 1)
        ' The period total for -1..1 keeps only the day-0 return at A.
        f.totPeri.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.stack.Text = "B" : Period(f, -30, 1)
        ' Button1 filters by the site in stack and by the period, leaving the single B return on
        ' day -20.
        f.Button1.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' upMemo steps from transfer 1 to 2 and loads it, so stack follows to B; downMemo steps
        ' back to 1.
        f.cNo.Text = "1" : f.upMemo.PerformClick()
        Assert.Equal("2", f.cNo.Text)
        Assert.Equal("B", f.stack.Text)
        f.downMemo.PerformClick()
        Assert.Equal("1", f.cNo.Text)
        f.Button2.PerformClick() : f.dg1.ClearSelection()
        ' Selecting column 4 in both rows and summing shows the cell count and their total: 2.5 +
        ' 1 = 3.5.
        f.dg1.Rows(0).Cells(4).Selected = True : f.dg1.Rows(1).Cells(4).Selected = True
        f.dgSum.PerformClick()
        Assert.Contains("Total:(2) = 3.5", Opened(Of Sum_Display)().t1.Text)
        ' The day -20 date in the file shows that the full list was exported, not only the last
        ' period.
        ExportFromBin(f.exp_excel)
        Assert.Contains(Dt(-20), File.ReadAllText("report.xls"))
    End Sub

    ''' <summary>Presses an export from the programs' folder, as the README runs them, and checks
    ''' that it started excel.Exe there on report.xls by its full path (then ends it).</summary>
    Friend Shared Sub ExportFromBin(ByVal export As Button)
        ' The path is resolved from the test output folder, three levels up and into the program's
        ' bin folder; this changes the current directory for the whole process, so later relative
        ' reads of report.xls resolve there too.
        Environment.CurrentDirectory = Path.Combine(AppContext.BaseDirectory, "../../../VelvoZo/bin")
        export.PerformClick()
        ' Searches /proc/<pid>/cmdline, where Linux keeps a process's arguments each ended by a
        ' null character, for a command whose last two arguments are excel.Exe and the full path
        ' of report.xls.
        Dim viewer = Process.GetProcesses.FirstOrDefault(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso
            File.ReadAllText("/proc/" & p.Id & "/cmdline").EndsWith("excel.Exe" & vbNullChar & Path.GetFullPath("report.xls") & vbNullChar))
        Assert.NotNull(viewer)
        ' Killing the started viewer stops it from outliving the test.
        viewer.Kill()
    End Sub

    <Fact>
    Public Sub StockRegMilk_DetailsSummaryRefreshSumAndExcel()
        Harness.Start()
        Milk()
        Dim f = Open(New StockRegMilk)
        ' Details writes one MilkStockTemp row per site, so there are 2 rows here.
        f.details.PerformClick()
        Assert.Equal(2, Rows("select * from MilkStockTemp").Count)
        Assert.Equal(1060.0, CDbl(Rows("select CloseQtyLtr from MilkStockTemp where SiteName='A'")(0)(0)))
        Assert.Equal(600.0, CDbl(Rows("select CloseQtyLtr from MilkStockTemp where SiteName='B'")(0)(0)))
        ' Restricting the view to site B shows only its row.
        f.God.Text = "B" : f.details.PerformClick()
        Assert.Equal("No.of Record Found:1", f.co2.Text)
        ' Summary collapses all sites into one row that closes at 1060 + 600 = 1660.
        f.summery.PerformClick()
        Assert.Equal(1660.0, CDbl(Rows("select CloseQtyLtr from MilkStockTemp")(0)(0)))
        ' In the summary row, column 2 is the opening and column 34 the closing: 1500 + 1660 =
        ' 3160.
        f.dg1.ClearSelection() : f.dg1.Rows(0).Cells(2).Selected = True : f.dg1.Rows(0).Cells(34).Selected = True
        f.dgSum.PerformClick()
        Assert.Contains("Total:(2) = 3160", Opened(Of Sum_Display)().t1.Text)
        ' This export writes report.xls relative to the current directory, which an earlier
        ' ExportFromBin in the same run may have moved; the header row carries the column names.
        f.exp_excel.PerformClick()
        Assert.Contains("CloseQtyLtr", File.ReadAllText("report.xls"))
        ' Button4 resets the site filter and removes every grid column.
        f.Button4.PerformClick()
        Assert.Equal("", f.God.Text)
        Assert.Equal(0, f.dg1.ColumnCount)
        ' Under a comma-decimal regional setting the fractions still reach MilkStockTemp.
        Dim ci = Threading.Thread.CurrentThread.CurrentCulture
        ' The saved culture is restored in Finally, so a failed assertion does not leave later
        ' tests running under de-DE, where a value such as 103.2 is written as 103,2.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            f.details.PerformClick()
            Assert.Equal(1060.0, CDbl(Rows("select CloseQtyLtr from MilkStockTemp where SiteName='A'")(0)(0)))
            f.summery.PerformClick()
            Assert.Equal(1660.0, CDbl(Rows("select CloseQtyLtr from MilkStockTemp")(0)(0)))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ci
        End Try
    End Sub

    <Fact>
    Public Sub StockRegMilk_PeriodicSummaryEqualsTotalOfPeriodicDetails()
        Harness.Start()
        Milk()
        Dim f = Open(New StockRegMilk)
        Period(f, -2, 2)
        ' Periodic details for -2..2 fold day -10's return into A's opening, giving 1010.
        f.Button3.PerformClick()
        Assert.Equal(1010.0, CDbl(Rows("select OpenQtyLtr from MilkStockTemp where SiteName='A'")(0)(0)))
        ' The totals row is found by the label in its first cell, including the two leading
        ' spaces.
        Dim tot = f.dg1.Rows.Cast(Of DataGridViewRow).First(Function(x) "  TOTAL =".Equals(x.Cells(0).Value))
        ' Cells 2 to 37 (36 columns) hold the quantity figures; t(0) is the opening total and
        ' t(32), from cell 34, is the closing total.
        Dim t = Enumerable.Range(2, 36).Select(Function(i) CStr(tot.Cells(i).Value)).ToList
        f.Button2.PerformClick()
        Assert.Equal("No.of Record Found:1", f.co2.Text)
        Dim s = Rows("select * from MilkStockTemp")
        Assert.Equal(1, s.Count)
        ' Stored figures are rounded to whole numbers before comparing, so the grid strings must
        ' already be whole: opening 1010 + 500 = 1510, closing 1060 + 600 = 1660.
        Assert.Equal(t, Enumerable.Range(2, 36).Select(Function(i) Format(CDbl(s(0)(i)), "0")).ToList)
        Assert.Equal("1510", t(0))
        Assert.Equal("1660", t(32))
    End Sub

    <Fact>
    Public Sub StockRegMilk_DayByDayBalanceOfOneSite()
        Harness.Start()
        Milk()
        Dim f = Open(New StockRegMilk)
        f.God.Text = "A" : Period(f, -1, 0)
        ' A day-by-day balance for A over -1..0 gives one row per day, 2 rows in all.
        f.Button6.PerformClick()
        Assert.Equal("No.of Record Found:2", f.co2.Text)
        ' On day 0 the opening is 1010, receipts are 200 and issues are 50 processed + 100
        ' transferred = 150, so the close is 1010 + 200 − 150 = 1060.
        Dim d = Rows("select OpeBag, PurBag, IssBag, CloBag from StockMilkDayTemp where SDate=?", Dt(0))(0)
        Assert.Equal({1010.0, 200.0, 150.0, 1060.0}, d.ItemArray.Select(Function(x) CDbl(x)).ToArray)
        ' A row for today also closes at 1060, because no movement is dated after day 0.
        Assert.Equal(1060.0, CDbl(Rows("select CloBag from StockMilkDayTemp where SDate=?", Date.Today.ToString("dd-MM-yyyy"))(0)(0)))
        ' The table keeps the Bag column names, but the grid headers show litres.
        Assert.Equal("CloLtr", f.dg1.Columns(13).HeaderText)
        ' A site with no CommoMilk row has no opening and is refused with a message.
        f.God.Text = "Z" : f.Button6.PerformClick()
        Assert.Contains("Opening Data Not Present.", Messages)
    End Sub

    <Fact>
    Public Sub PurchaseRegist_RegisterBySupplierAndByBmc()
        Harness.Start()
        ' Bills 1 and 2 are on day 0 at B1 and bill 3 is on day -20 at B2, so -1..1 holds two
        ' bills and -30..1 holds all three.
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, BMC, QtyLTR, QtyKG, KgFat, KgSnf, AmtMilk) values (1,?,'F1','B1',100,103.2,4,8,4000.5)", Dt(0))
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, BMC, QtyLTR, QtyKG, KgFat, KgSnf, AmtMilk) values (2,?,'F2','B1',50,51.6,2,4,2000.25)", Dt(0))
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, BMC, QtyLTR, QtyKG, KgFat, KgSnf, AmtMilk) values (3,?,'F1','B2',10,10.32,1,1,100)", Dt(-20))
        Dim f = Open(New PurchaseRegist)
        Period(f, -1, 1)
        f.totPeri.PerformClick()
        Assert.Equal("2", f.co.Text)
        Assert.Equal(2, Rows("select * from MilkPurchasePrint").Count)
        ' The litre total is 100 + 50 = 150, shown with three decimals.
        f.Button1.PerformClick()
        Assert.Equal("2", f.co.Text)
        Assert.Equal("150.000", f.totalL.Text)
        Assert.Equal("6000.00", f.totalAmt.Text)
        Period(f, -30, 1)
        ' Grouping by BMC over -30..1 gives B1 and B2, B1 first; the kilogram total is 103.2 +
        ' 51.6 + 10.32 = 165.12.
        f.Button3.PerformClick()
        Assert.Equal("2", f.co.Text)
        Assert.Equal("B1", f.dg1.Rows(0).Cells(0).Value)
        Assert.Equal("165.120", f.totalM.Text)
    End Sub

    Private Shared Function Staff() As Attendence
        ' Seeds three workers, E1..E3 named W1..W3, each at 500 a day, then loads the Staff
        ' attendance grid for D0.
        For i = 1 To 3
            Exec("insert into WorkerStaff (ID, ECode, WName, RatePerDay, RateOT, WeeklyOff) values (?,?,?,500,50,'')", i, "E" & i, "W" & i)
        Next
        Dim f = Open(New Attendence)
        f.aDat.Value = D0 : f.typ.Text = "Staff"
        f.BtnAtt.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub Attendence_SaveTwoOfThreeThenCountListAndDelete()
        Harness.Start()
        Dim f = Staff()
        Assert.Equal("Record Found : 3", f.co.Text)
        ' Select-all ticks every row; Button2 then clears them, so only the two rows ticked next
        ' are saved.
        f.selectAll.PerformClick()
        Assert.True(CBool(f.dg1.Rows(2).Cells("checkBoxColumn").Value))
        f.Button2.PerformClick()
        f.dg1.Rows(0).Cells("checkBoxColumn").Value = True : f.dg1.Rows(2).Cells("checkBoxColumn").Value = True
        ' Saving writes one Present row per ticked worker for D0, 2 rows in all.
        f.btnsave.PerformClick()
        Assert.Contains(" Successfully Saved. No.of Row=2", Messages)
        Assert.Equal(2, Rows("select * from WorkerAttend where Present='Present' and JobDate=?", Dt(0)).Count)
        ' Button3 counts all three workers with 2 attendances; Button8 over -1..1 gives the same
        ' figures because both attendances are on day 0.
        f.Button3.PerformClick()
        Assert.Equal("Record Found : 3  (Attendance = 2)", f.co.Text)
        Period(f, -1, 1) : f.Button8.PerformClick()
        Assert.Equal("Record Found : 3  (Attendance = 2)", f.co.Text)
        ' Filtering by the name W3 leaves one worker with one attendance.
        f.eNam.Text = "W3" : f.Button4.PerformClick()
        Assert.Equal("Record Found : 1  (Attendance = 1)", f.co.Text)
        ' Reloading the day shows the two saved ticks again.
        f.BtnAtt.PerformClick()
        Assert.Equal(2, f.dg1.Rows.Cast(Of DataGridViewRow).Count(Function(x) CBool(If(x.Cells("checkBoxColumn").Value, False))))
        f.cdele.PerformClick()
        Assert.Equal(0, Rows("select * from WorkerAttend").Count)
    End Sub

    <Fact>
    Public Sub Attendence_MonthSummaryAndSummaryOfType()
        Harness.Start()
        Dim f = Staff()
        f.dg1.Rows(1).Cells("checkBoxColumn").Value = True
        f.btnsave.PerformClick()
        ' The month label is an abbreviation with a trailing period followed by the year, built
        ' from D0; picking it moves dp1 to the first of that month.
        Dim m = {"Jan.", "Feb.", "Mar.", "Apr.", "May.", "Jun.", "Jul.", "Aug.", "Sep.", "Oct.", "Nov.", "Dec."}(D0.Month - 1) & D0.Year
        f.cMon.Text = m
        Assert.Equal("01-" & D0.ToString("MM-yyyy"), f.dp1.Text)
        f.Button1.PerformClick()
        Assert.Equal("Record Found : 3", f.co.Text)
        ' W2 was present on one day at 500 a day, so NetAmount is 1 × 500 = 500.
        Dim w = Rows("select No_of_Present, NetAmount from WorkerAttendMonth where EName='W2'")(0)
        Assert.Equal(1.0, CDbl(w(0)))
        Assert.Equal(500.0, CDbl(w(1)))
        ' There are no Driver workers, so the summary for that type writes no rows.
        f.typ.Text = "Driver" : f.Button5.PerformClick()
        Assert.Equal(0, Rows("select * from WorkerAttendMonth").Count)
    End Sub

    <Fact>
    Public Sub CreditLimitUpdate_StoresCreditAndBillLimit()
        Harness.Start()
        Exec("insert into Ledger (IDno, LName, gName, CreditLimit) values (1,'P1','Sundry Debtors',100)")
        Exec("insert into Ledger (IDno, LName, gName) values (2,'S1','Sundry Creditors')")
        Dim f = Open(New CreditLimitUpdate)
        ' Only the Sundry Debtors ledger is listed; the Sundry Creditors ledger is left out.
        Assert.Equal(1, f.bNam.Items.Count)
        f.bNam.SelectedIndex = 0
        Assert.Equal("100", f.climit.Text)
        ' updat stores the box value as CreditLimit, and updatBILL stores the same box as
        ' BillLimit.
        f.climit.Text = "50000" : f.updat.PerformClick()
        Assert.Equal(50000.0, CDbl(Rows("select CreditLimit from Ledger where IDno=1")(0)(0)))
        f.climit.Text = "70000" : f.updatBILL.PerformClick()
        Assert.Equal(70000.0, CDbl(Rows("select BillLimit from Ledger where IDno=1")(0)(0)))
        f.bNam.Text = "" : f.updat.PerformClick()
        Assert.Contains("Empty Party Name.", Messages)
    End Sub

    <Fact>
    Public Sub SaleOrderTruckList_RefusesEmptyKmSavesUpdatesListsAndDeletes()
        Harness.Start()
        Exec("insert into Ledger (IDno, LName, gName, HeadType, Phone, Licence, Route) values (1,'D1','Sundry Creditors','Driver','999','L-1','R1')")
        Exec("insert into Ledger (IDno, LName, gName, HeadType) values (2,'V1','Sundry Creditors','Vehicle')")
        Dim f = Open(New SaleOrderTruckList)
        ' Clicking the vehicle box loads its list; picking the first driver fills his phone and
        ' licence from Ledger.
        Raise(f.tno, "Click")
        f.tno.Text = "V1" : f.dNam.SelectedIndex = 0
        Assert.Equal("999", f.dMob.Text)
        Assert.Equal("L-1", f.dlic.Text)
        ' With km blank, save shows the " Empty Date." message and writes no row.
        f.cdat.Value = D0 : f.km.Text = ""
        f.btnsave.PerformClick()
        Assert.Contains(" Empty Date.", Messages)
        Assert.Equal(0, Rows("select * from SaleDeliveryVList").Count)
        f.km.Text = "12" : f.rat.Text = "5" : f.rou.Text = "R1" : f.drem.Text = "x"
        f.btnsave.PerformClick()
        Dim w = Rows("select * from SaleDeliveryVList")
        ' The first six columns are date, vehicle, driver, phone, licence and route; column 6
        ' holds the kilometres.
        Assert.Equal({Dt(0), "V1", "D1", "999", "L-1", "R1"}, Enumerable.Range(0, 6).Select(Function(i) CStr(w(0)(i))).ToArray)
        Assert.Equal(12.0, CDbl(w(0)(6)))
        f.km.Text = "15" : f.updat.PerformClick()
        Assert.Equal(15.0, CDbl(Rows("select KM from SaleDeliveryVList")(0)(0)))
        ' A non-numeric km leaves the stored 15 unchanged.
        f.km.Text = "abc" : f.updat.PerformClick()
        Assert.Equal(15.0, CDbl(Rows("select KM from SaleDeliveryVList")(0)(0)))
        f.new_inv.PerformClick()
        f.cdat.Value = D0 : f.disp.PerformClick()
        Assert.Equal("1", f.co1.Text)
        ExportFromBin(f.exp_excel)
        Assert.Contains("V1", File.ReadAllText("report.xls"))
        ' Double-clicking the first listed row loads it back into the fields, km included.
        Raise(f.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("V1", f.tno.Text)
        Assert.Equal("15", f.km.Text)
        Period(f, -1, 1) : f.Button8.PerformClick()
        Assert.Equal("1", f.co1.Text)
        f.totType.PerformClick()
        Assert.Equal("1", f.co1.Text)
        f.cdele.PerformClick()
        Assert.Equal(0, Rows("select * from SaleDeliveryVList").Count)
        ' creaSunCr opens a ledger entry prefilled with V1 as a Vehicle under Sundry Creditors.
        f.creaSunCr.PerformClick()
        Dim l = Opened(Of LedgerEntry)()
        Assert.Equal("V1", l.leg.Text)
        Assert.Equal("Vehicle", l.legTy.Text)
        Assert.Equal("Sundry Creditors", l.grp.Text)
    End Sub

    Private Shared Function Report() As MilkPurchaseReport
        Exec("insert into Ledger (IDno, LName, gName, HeadType) values (1,'B1','Sundry Creditors','BMC')")
        ' All four bills are at B1: bills 1 (M, 100 kg) and 2 (E, 50 kg) on day 0, bill 3 (M, 10
        ' kg) on day 1 and bill 4 (M, 20 kg) on day 2.
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, Shift, BMC, QtyKG, KgFat, KgSnf, AmtMilk) values (1,?,'F1','M','B1',100,4,8,3300)", Dt(0))
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, Shift, BMC, QtyKG, KgFat, KgSnf, AmtMilk) values (2,?,'F2','E','B1',50,2,4,1700)", Dt(0))
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, Shift, BMC, QtyKG, KgFat, KgSnf, AmtMilk) values (3,?,'F1','M','B1',10,0.4,0.8,330)", Dt(1))
        Exec("insert into MilkPurchase (BILL_NO, BILL_Dat, Supplier, Shift, BMC, QtyKG, KgFat, KgSnf, AmtMilk) values (4,?,'F1','M','B1',20,0.8,1.6,660)", Dt(2))
        ' The receipt for day 0, shift M, is 152 kg with fat 6.1 and SNF 12.2, and it is set
        ' against the bills.
        Exec("insert into MilkReceive (ReceiveNo, BMC, Qty, KgFat, KgSnf, Amount, PurchaseDate, PurchaseShift) values (1,'B1',152,6.1,12.2,0,?,'M')", Dt(0))
        Dim f = Open(New MilkPurchaseReport)
        f.bmc.Text = "B1"
        Return f
    End Function

    <Fact>
    Public Sub MilkPurchaseReport_OneSlotShiftsRateDifferenceAndRefresh()
        Harness.Start()
        Dim f = Report()
        Period(f, 0, 0)
        ' Day 0 alone has two bills: 150 kg bought against 152 received, a difference of 2.000 kg;
        ' fat differs by 6.1 − (4 + 2) = 0.10.
        f.Button1.PerformClick()
        Assert.Equal("2", f.co.Text)
        Assert.Equal("150", f.totalM.Text)
        Assert.Equal("152", f.tM.Text)
        Assert.Equal("2.000", f.kgq.Text)
        Assert.Equal("0.10", f.kgf.Text)
        Raise(f.shi1, "Click")
        ' Clicking the shift box lists the two shifts present, M and E.
        Assert.Equal(2, f.shi1.Items.Count)
        ' At rate 32 for fat 4 and SNF 8, milk value is 150 × 32 = 4800; paid 3300 + 1700 = 5000
        ' leaves 200 extra, or 200 / 150 = 1.33 per kg.
        Exec("insert into MilkRate values (4,8,32,'B1')")
        f.fatP.Text = "4" : f.snfP.Text = "8"
        f.Button2.PerformClick()
        Assert.Equal("4800", f.Mamt.Text)
        Assert.Equal("200", f.exAmt.Text)
        Assert.Equal("1.33", f.exRat.Text)
        ' Restricting to shift M writes one MilkPurchaseMonth row.
        f.shi1.Text = "M" : f.Button1.PerformClick()
        Assert.Equal(1, Rows("select * from MilkPurchaseMonth").Count)
        f.refre.PerformClick()
        Assert.Equal("", f.bmc.Text)
        Assert.Equal("0", f.kgq.Text)
    End Sub

    <Fact>
    Public Sub MilkPurchaseReport_MultiSlotAndInvoiceDoubleClick()
        Harness.Start()
        Dim f = Report()
        Period(f, 0, 2)
        f.shi1.Text = "M" : f.shi2.Text = "M"
        ' Days 0..2 from shift M to shift M take the three morning bills, 100 + 10 + 20 = 130 kg,
        ' and leave out the evening 50.
        f.Button5.PerformClick()
        Assert.Equal("130", f.totalM.Text)
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer, NetAmt) values (7,?,'P1',10)", Dt(0))
        ' Double-clicking the first listed row opens invoice 7 in the sale invoice form.
        Click(f.Button3)
        Raise(f.dg1, "CellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("7", Opened(Of SaleOthersAttaGST)().cNo.Text)
    End Sub

    Private Shared Function Product() As VelvoZo.StockReg
        ' Seeds product DTM_500 with an opening of 100 on day -30, plus production of 40 and a
        ' sale of 1 crate and 30 pieces on day 0.
        Exec("insert into Commo (Commodity, OpeningQty, SDate, Unit, PerCrate) values ('DTM_500',100,?,'PC',10)", Dt(-30))
        Exec("insert into ProcessMaster (ID, BatchDate) values (1,?)", Dt(0))
        Exec("insert into Production (Id, Commodity, Unit, Pcs) values (1,'DTM_500','PC',40)")
        Exec("insert into SaleMaster (Invoice, Invoice_Date, Buyer) values (1,?,'P1')", Dt(0))
        Exec("insert into SaleItem (Invoice, Commodity, Crate, PC) values (1,'DTM_500',1,30)")
        Dim f = Open(New VelvoZo.StockReg)
        f.cnam.Text = "DTM_500"
        Return f
    End Function

    <Fact>
    Public Sub StockReg_StockPeriodicLedgerAndDayByDay()
        Harness.Start()
        Dim f = Product()
        ' Stock summary writes a single Issue_ItemTemp row for the product.
        Click(f.summery)
        Dim s = Rows("select PurchaseQty, IssueQty, BalanceQty, NewIssueQty from Issue_ItemTemp where Commodity='DTM_500'")
        Assert.Equal(1, s.Count)
        Period(f, -1, 1)
        f.Button3.PerformClick()
        Assert.Equal(1, Rows("select * from Issue_ItemTemp where Commodity='DTM_500'").Count)
        ' The item ledger sets the shared report type and fills PurchaseTemp; DayByDay fills it as
        ' well.
        f.Button2.PerformClick()
        Assert.Equal("itemLedger", Type)
        Assert.NotEqual(0, Rows("select * from PurchaseTemp").Count)
        f.DayByDay.PerformClick()
        Assert.NotEqual(0, Rows("select * from PurchaseTemp").Count)
    End Sub

    <Fact>
    Public Sub StockReg_BalancesAndValuation()
        Harness.Start()
        ' Adds an issue of 30 from S1 on day 0 on top of the movements from Product().
        Exec("insert into Issue_Master (Issue_Id, Issue_Date) values (1,?)", Dt(0))
        Exec("insert into Issue_Item (Issue_Id, Commodity, Qty, Location) values (1,'DTM_500',30,'S1')")
        Dim f = Product()
        ' Balance summary sets report type summ; the day-0 row holds a Rate of 70.
        Click(f.balSumm)
        Assert.Equal("summ", Type)
        Assert.Equal(70.0, CDbl(Rows("select Rate from RateAmtTemp where iName=?", Dt(0))(0)(0)))
        Click(f.balDetail)
        Assert.Equal("Issue", Rows("select Title from RateAmtTemp where iName=?", Dt(0))(0)(0))
        ' The all-balances view uses report type PurchDetail-3, with a quantity of 70.
        Click(f.balALL)
        Assert.Equal("PurchDetail-3", Type)
        Assert.Equal(70.0, CDbl(Rows("select Qty from RateAmtTemp")(0)(0)))
    End Sub
End Class
