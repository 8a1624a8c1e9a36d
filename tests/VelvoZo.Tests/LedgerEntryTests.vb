Imports System.Data.Odbc
Imports System.IO
Imports System.Reflection

''' <summary>
''' Each test calls Harness.Start first, so it runs on a fresh database with no ledgers, and the
''' assembly turns off parallel runs because every test shares that module's state.
''' </summary>
Public Class LedgerEntryTests
    ''' <summary>
    ''' Adds a ledger row and its own voucher table L plus the ID, as the program keeps one such
    ''' table per ledger; opening credit is always 0.
    ''' </summary>
    Private Sub AddLedger(ByVal id As Integer, ByVal name As String, ByVal grp As String, Optional ByVal head As String = "", Optional ByVal opDr As Double = 0)
        Exec("insert into Ledger(IDno,LName,gName,name,OpenDate,OpenDebit,OpenCredit) values(?,?,?,?,'01-04-2025',?,0)", id, name, grp, head, opDr)
        ' vNo is the primary key, so a voucher number can appear at most once in each ledger's
        ' table.
        Exec("create table L" & id & "(vNo number primary key,vDate Text,DrCr Text,Lname Text,vType Text,Debit Number,Credit Number,Remark Text)")
        ' Reloads the program's cached tables so a form opened afterwards sees the new ledger, and
        ' the tables list gains L plus the ID.
        loadTables()
    End Sub

    Private Sub AddVoucher(ByVal id As Integer, ByVal vn As Integer, ByVal vDate As String, ByVal dr As Double, ByVal cr As Double)
        ' Only the number, date, debit and credit vary; side, other ledger, type and remark are
        ' fixed.
        Exec("insert into L" & id & " values(?,?,'Dr','Other','Journal',?,?,'')", vn, vDate, dr, cr)
    End Sub

    Private Function Column(ByVal rows As DataRowCollection, ByVal i As Integer) As String()
        Return rows.Cast(Of DataRow).Select(Function(x) x(i).ToString).ToArray
    End Function

    ''' <summary>
    ''' Column index 1 is arbitrary; the test only relies on the row index picking which ledger the
    ''' form loads.
    ''' </summary>
    Private Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer)
        ' Calls the grid's protected OnCellClick directly, so the form's cell-click handler runs
        ' without a real mouse event.
        g.GetType.GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(1, row)})
    End Sub

    <Fact> Sub SaveLedgerCreatesRowAndTableAndRefusesSameName()
        Harness.Start()
        Dim f = Open(New LedgerEntry)
        f.leg.Text = "Ram Traders" : f.grp.Text = "Sundry Debtors" : f.ladd.Text = "Kolkata" : f.opDr.Text = "250" : f.Mob.Text = "98300" : f.rou.Text = "North"
        f.creat.PerformClick()
        Dim rw = Rows("select * from Ledger")
        ' Columns are read by position; index 3 is the account type the form derives from the
        ' group, expected as Assets for Sundry Debtors.
        Assert.Equal({"1", "Ram Traders", "Sundry Debtors", "Assets", "Kolkata", "250", "98300", "North"}, {0, 1, 2, 3, 6, 8, 12, 21}.Select(Function(i) rw(0)(i).ToString))
        ' The new ledger's voucher table exists but starts empty.
        Assert.Equal(0, Rows("select * from L1").Count)
        Assert.Contains("L1", tables)
        ' A second save with the same name must show a message and leave a single Ledger row.
        f.creat.PerformClick()
        Assert.Equal("Ledger Already Present.", Messages.Last)
        Assert.Equal(1, Rows("select * from Ledger").Count)
        f.leg.Text = ""
        f.creat.PerformClick()
        Assert.Equal("Empty Data.", Messages.Last)
    End Sub

    ''' <summary>
    ''' Fields are set before Open, as another form presets them, so this checks that Load keeps
    ''' those values instead of clearing them.
    ''' </summary>
    <Fact> Sub PresetFromTruckListSurvivesLoad()
        Harness.Start()
        AddLedger(1, "Old Van", "Sundry Creditors")
        Dim f As New LedgerEntry
        f.rLi.Checked = True : f.leg.Text = "WB11A1234" : f.legTy.Text = "Vehicle" : f.grp.Text = "Sundry Creditors"
        f.updat.Visible = False : f.remov.Visible = False
        Open(f)
        Assert.Equal({"WB11A1234", "Vehicle", "Sundry Creditors"}, {f.leg.Text, f.legTy.Text, f.grp.Text})
        Assert.True(f.rLi.Checked)
        Assert.False(f.updat.Visible Or f.remov.Visible)
        ' Load still fills the name list from existing ledgers while keeping the preset text.
        Assert.Equal({"Old Van"}, f.leg.Items.Cast(Of String))
        f.creat.PerformClick()
        ' The new ID is 2 because ledger 1 exists; the account type is taken from Sundry Creditors
        ' and the head type from legTy.
        Assert.Equal({"2", "Liabilities", "Vehicle"}, Rows("select IDno,Type,HeadType from Ledger where LName='WB11A1234'")(0).ItemArray.Select(Function(x) x.ToString))
    End Sub

    <Fact> Sub ShowAllThenGridClickFillsFieldsAndUpdateRewritesTheRow()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        Dim f = Open(New LedgerEntry)
        ' The show-all button fills the grid and writes the row count into co.
        f.sho.PerformClick()
        Assert.Equal("1", f.co.Text)
        ClickCell(f.dg1, 0)
        Assert.Equal({"1", "Ram Traders", "Sundry Debtors", "01-04-2025"}, {f.idno.Text, f.leg.Text, f.grp.Text, f.opDat.Text})
        ' The update and remove buttons only become visible once a ledger is picked from the grid.
        Assert.True(f.updat.Visible And f.remov.Visible)
        f.ladd.Text = "Howrah" : f.leg.Text = "Ram Traders Co"
        f.updat.PerformClick()
        Assert.Equal({"1", "Ram Traders Co", "Howrah"}, Rows("select IDno,LName,Address from Ledger")(0).ItemArray.Select(Function(x) x.ToString))
        ' The update rewrites the Ledger row but leaves the ledger's voucher table and its row
        ' untouched.
        Assert.Equal(1, Rows("select * from L1").Count)
        ' An ID with no matching ledger is refused with a message.
        f.idno.Text = "9"
        f.updat.PerformClick()
        Assert.Equal("Select Ledger Correctly.", Messages.Last)
    End Sub

    <Fact> Sub DeleteLedgerRemovesRowTableAndItsVouchers()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        AddVoucher(2, 7, "10-05-2025", 0, 5)
        AddVoucher(2, 8, "10-05-2025", 0, 9)
        Dim f = Open(New LedgerEntry)
        f.leg.Text = "Ram Traders"
        ' The remove button is hidden until a ledger is picked, so the test shows it directly.
        f.remov.Visible = True
        f.remov.PerformClick()
        Assert.Equal({"Cash"}, Column(Rows("select LName from Ledger"), 0))
        ' Voucher 7 of the removed ledger is also deleted from ledger 2's table, while voucher 8,
        ' which the removed ledger lacked, stays.
        Assert.Equal({"8"}, Column(Rows("select vNo from L2"), 0))
        ' Querying a dropped table throws, which proves L1 is gone.
        Assert.ThrowsAny(Of Exception)(Sub() Rows("select * from L1"))
        Assert.Equal({"L2"}, tables)
    End Sub

    <Fact> Sub RemoveVoucherByVNoClearsItFromEveryTable()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        AddVoucher(2, 7, "10-05-2025", 0, 5)
        AddVoucher(2, 8, "11-05-2025", 0, 9)
        Dim f = Open(New LedgerEntry)
        ' Button4 deletes by voucher number across every ledger table.
        f.vno.Text = "7"
        f.Button4.PerformClick()
        Assert.Equal(0, Rows("select * from L1").Count)
        Assert.Equal({"8"}, Column(Rows("select vNo from L2"), 0))
    End Sub

    <Fact> Sub RemoveVoucherByDateClearsThatDayFromEveryTable()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        AddVoucher(2, 7, "10-05-2025", 0, 5)
        AddVoucher(2, 8, "11-05-2025", 0, 9)
        Dim f = Open(New LedgerEntry)
        ' Vouchers 7 fall on this day and voucher 8 on the next, so only voucher 8 should survive.
        f.vdat.Value = New Date(2025, 5, 10)
        f.Button2.Visible = True
        f.Button2.PerformClick()
        Assert.Equal(0, Rows("select * from L1").Count)
        Assert.Equal({"8"}, Column(Rows("select vNo from L2"), 0))
    End Sub

    <Fact> Sub DisplayLedgerHavingSameVoucherNoListsThem()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        AddLedger(3, "Bank", "Bank Accounts")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        AddVoucher(2, 7, "10-05-2025", 0, 5)
        Dim f = Open(New LedgerEntry)
        f.vno.Text = "7"
        f.Button5.PerformClick()
        ' Ledger 3 holds no voucher 7 and is left out; the expected order puts ledger 2 before
        ' ledger 1, so it is not ID order.
        Assert.Equal({"Cash", "Ram Traders"}, f.lb1.Items.Cast(Of String))
    End Sub

    <Fact> Sub RemoveUnusedVoucherKeepsThoseStillInALedger()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        ' The Voucher register holds two entries, but only number 7 also appears in a ledger
        ' table.
        Exec("insert into Voucher values(7,'10-05-2025')")
        Exec("insert into Voucher values(8,'10-05-2025')")
        Dim f = Open(New LedgerEntry)
        f.Button6.Visible = True
        f.Button6.PerformClick()
        ' Button6 drops register entries that no ledger table still uses, so 8 goes and 7 stays.
        Assert.Equal({"7"}, Column(Rows("select vNo from Voucher"), 0))
    End Sub

    <Fact> Sub NewOpeningDateZeroesEveryOpeningBalance()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors", , 100)
        Dim f = Open(New LedgerEntry)
        f.dp1.Value = New Date(2026, 4, 1)
        f.Button7.Visible = True
        f.Button7.PerformClick()
        ' Button7 moves the opening date and resets both opening amounts, here 100 becoming 0.
        Assert.Equal({"01-04-2026", "0", "0"}, Rows("select OpenDate,OpenDebit,OpenCredit from Ledger")(0).ItemArray.Select(Function(x) x.ToString))
    End Sub

    <Fact> Sub UpdateOpeningDateSetsEveryLedger()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors", , 100)
        Dim f = Open(New LedgerEntry)
        f.dp1.Value = New Date(2026, 4, 1)
        f.Button9.PerformClick()
        ' Unlike Button7, Button9 changes only the date and keeps the opening debit of 100.
        Assert.Equal({"01-04-2026", "100"}, Rows("select OpenDate,OpenDebit from Ledger")(0).ItemArray.Select(Function(x) x.ToString))
    End Sub

    <Fact> Sub UpdateVoucherTypeSetsItInEveryTable()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        AddVoucher(1, 7, "10-05-2025", 5, 0)
        AddVoucher(2, 7, "10-05-2025", 0, 5)
        Dim f = Open(New LedgerEntry)
        f.vno.Text = "7" : f.vty.Text = "Receipt"
        f.Button8.PerformClick()
        ' The union reads both ledger tables, so each copy of voucher 7 must carry the new type.
        Assert.Equal({"Receipt", "Receipt"}, Column(Rows("select vType from L1 union all select vType from L2"), 0))
    End Sub

    <Fact> Sub GroupBalanceSumsOpeningAndVouchers()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors", , 100)
        AddVoucher(1, 1, "10-05-2025", 40, 0)
        AddVoucher(1, 2, "11-05-2025", 0, 25)
        ' A ledger whose opening credit is blank still gets its row.
        AddLedger(2, "Shyam Stores", "Sundry Debtors")
        ' A null opening credit must count as zero instead of dropping the ledger from the result.
        Exec("update Ledger set OpenCredit=null where IDno=2")
        AddVoucher(2, 3, "12-05-2025", 10, 0)
        Dim f = Open(New LedgerEntry)
        f.grp.Text = "Sundry Debtors"
        f.grpBal.Visible = True
        f.grpBal.PerformClick()
        ' Close debit is opening 100 plus debit 40 = 140, close credit is 25, and the balance 140
        ' - 25 = 115.
        Assert.Equal({"Ram Traders", "140", "25", "115"}, {"Ledger", "CloseDebit", "CloseCredit", "Balance"}.Select(Function(c) f.dg1.Rows(0).Cells(c).Value.ToString))
        ' With no opening amounts, debit 10 and credit 0 give a balance of 10.
        Assert.Equal({"Shyam Stores", "10", "0", "10"}, {"Ledger", "CloseDebit", "CloseCredit", "Balance"}.Select(Function(c) f.dg1.Rows(1).Cells(c).Value.ToString))
    End Sub

    <Fact> Sub HeadBasedLedgerAndBalance()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors", "North Head", 100)
        AddLedger(2, "Shyam Stores", "Sundry Debtors", "South Head")
        AddVoucher(1, 1, "10-05-2025", 40, 0)
        Dim f = Open(New LedgerEntry)
        f.lna.Text = "North Head"
        ' Button10 lists ledgers whose head matches lna; only ledger 1 does, so the count is 1.
        f.Button10.PerformClick()
        Assert.Equal("1", f.co.Text)
        f.Button11.PerformClick()
        ' Button11 gives the head's balances: opening 100 plus debit 40 = 140.
        Assert.Equal({"Ram Traders", "North Head", "140"}, {"Ledger", "HeadName", "Balance"}.Select(Function(c) f.dg1.Rows(0).Cells(c).Value.ToString))
    End Sub

    <Fact> Sub GroupBasedLedgerListsTheGroup()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        Dim f = Open(New LedgerEntry)
        f.grp.Text = "Sundry Debtors"
        ' Only ledger 1 is in the chosen group, so one row appears.
        f.grpBased.PerformClick()
        Assert.Equal("1", f.co.Text)
        Assert.Equal("Ram Traders", f.dg1.Rows(0).Cells("LName").Value)
    End Sub

    <Fact> Sub TableButtonsCreateEmptyAndDropTheIdnoTable()
        Harness.Start()
        Dim f = Open(New LedgerEntry)
        f.crea.Visible = True : f.makEmpty.Visible = True : f.remove.Visible = True
        f.idno.Text = "5"
        ' crea creates L plus the idno text; the voucher added next succeeds only if that table
        ' exists with the expected columns.
        f.crea.PerformClick()
        AddVoucher(5, 1, "10-05-2025", 1, 0)
        ' Button17 shows the idno's voucher table, so the count reflects the one voucher added.
        f.Button17.PerformClick()
        Assert.Equal("1", f.co.Text)
        ' makEmpty deletes the rows but keeps the table; remove then drops it.
        f.makEmpty.PerformClick()
        Assert.Equal(0, Rows("select * from L5").Count)
        f.remove.PerformClick()
        Assert.ThrowsAny(Of Exception)(Sub() Rows("select * from L5"))
    End Sub

    <Fact> Sub PickListsFillAndPickingALedgerShowsIt()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddLedger(2, "Cash", "Cash-in-hand")
        Exec("update Ledger set Address='Kolkata', Type='Assets' where IDno=1")
        Dim f = Open(New LedgerEntry)
        ' The group list holds each group once, in sorted order.
        Assert.Equal({"Cash-in-hand", "Sundry Debtors"}, f.grp.Items.Cast(Of String))
        f.showall.Visible = True
        f.showall.PerformClick()
        f.grpL.SelectedIndex = 1
        ' OnClick is taken from Control and invoked directly, since these combo boxes fill their
        ' lists on click.
        Dim onClick = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        onClick.Invoke(f.grpL, {EventArgs.Empty})
        Assert.Equal({"Ram Traders"}, f.legL.Items.Cast(Of String))
        ' Picking a name in legL loads that ledger's fields and ticks the radio button for its
        ' account type.
        f.legL.SelectedIndex = 0
        Assert.Equal({"1", "Kolkata", "Sundry Debtors"}, {f.idno.Text, f.ladd.Text, f.grp.Text})
        Assert.True(f.rAs.Checked)
        onClick.Invoke(f.ladd, {EventArgs.Empty})
        onClick.Invoke(f.idno, {EventArgs.Empty})
        ' The address list includes ledger 2's blank address as well as the one that was set.
        Assert.Equal({"", "Kolkata"}, f.ladd.Items.Cast(Of String))
        Assert.Equal({"1", "2"}, f.idno.Items.Cast(Of String))
        ' Button1 clears the entry fields.
        f.Button1.PerformClick()
        Assert.Equal({"", ""}, {f.leg.Text, f.ladd.Text})
    End Sub

    <Fact> Sub DealerCreateImportsDealersThroughTheDsn()
        Harness.Start()
        ' The DSN quavivia: a user odbc.ini (ODBCINI) naming the SQLite3 ODBC driver and a
        ' temporary SQLite file holding the Dealer table (DCode, Mobile, Dname).
        Dim tmp = Path.GetTempPath(), db = Path.Combine(tmp, "quavivia-" & Guid.NewGuid.ToString("N") & ".db")
        ' Writes a user ODBC ini file defining the DSN the form opens, pointing a SQLite ODBC
        ' driver at the temporary file.
        File.WriteAllText(Path.Combine(tmp, "velvozo-odbc.ini"), "[quavivia]" & vbLf & "Driver=/usr/lib/x86_64-linux-gnu/odbc/libsqlite3odbc.so" & vbLf & "Database=" & db & vbLf)
        ' The ODBCINI variable makes the driver manager read that file, so the connection below
        ' and the form's import find the same DSN.
        Environment.SetEnvironmentVariable("ODBCINI", Path.Combine(tmp, "velvozo-odbc.ini"))
        Using c As New OdbcConnection("Dsn=quavivia")
            c.Open()
            Call New OdbcCommand("create table Dealer(DCode text, Mobile text, Dname text)", c).ExecuteNonQuery()
            Call New OdbcCommand("insert into Dealer values('KOLDLR123','98300','Ram Traders')", c).ExecuteNonQuery()
        End Using
        Dim f = Open(New LedgerEntry)
        f.DealerCreate.Visible = True
        f.DealerCreate.PerformClick()
        Assert.Equal("Done", Messages.Last)
        ' The dealer becomes ledger 1 in group M.R.Dealer, its name followed by the 123 from its
        ' code in brackets and its mobile number stored as the phone.
        Assert.Equal({"1", "Ram Traders(123)", "M.R.Dealer", "98300"}, Rows("select IDno,LName,gName,Phone from Ledger")(0).ItemArray.Select(Function(x) x.ToString))
        ' Each imported dealer also gets an empty voucher table.
        Assert.Equal(0, Rows("select * from L1").Count)
    End Sub

    <Fact> Sub ExportToExcelAndSumOfSelectedCells()
        Harness.Start()
        AddLedger(1, "Ram Traders", "Sundry Debtors")
        AddVoucher(1, 1, "10-05-2025", 40, 0)
        AddVoucher(1, 2, "11-05-2025", 60, 0)
        Dim f = Open(New LedgerEntry)
        f.idno.Text = "1"
        f.Button17.PerformClick()
        ' The export writes report.xls into the current folder, which Harness.Start set to the
        ' temporary path.
        RegisterTests.ExportFromBin(f.exp_excel)
        Dim lines = File.ReadAllLines("report.xls")
        ' The file is tab-separated, a header row first and then one line per grid row.
        Assert.Equal({"vNo", "vDate"}, lines(0).Split(vbTab).Take(2))
        Assert.Equal({"1", "10-05-2025"}, lines(1).Split(vbTab).Take(2))
        f.dg1.ClearSelection()
        f.dg1.Rows(0).Cells("Debit").Selected = True
        f.dg1.Rows(1).Cells("Debit").Selected = True
        f.dgSum.PerformClick()
        Dim sd = Application.OpenForms.OfType(Of Sum_Display).Single
        ' The two selected debit cells give 40 + 60 = 100, shown with the cell count and five
        ' decimals.
        Assert.EndsWith("Total:(2) = 100.00000", sd.t1.Text)
        sd.Close()
    End Sub
End Class
