Imports StoreApp2425

''' <summary>Slips found by use: a sale invoice reopened before Finalize, the receive
''' forms that close in Load, and LedgerEntry's Refresh, driven through their controls.</summary>
Public Class SlipTests
    Private Shared ReadOnly D0 As New Date(2026, 2, 10)

    <Fact>
    Public Sub SaleInvoice_ReopenedBeforeFinalizeShowsAndPostsItsAmount()
        Harness.Start()
        SaleOthersAttaGSTTests.Buyer(1, "RAM STORE", "19")
        Dim f = Open(New SaleOthersAttaGST)
        f.cnew.PerformClick()
        f.cdat.Value = D0
        f.bNam.SelectedIndex = f.bNam.Items.IndexOf("RAM STORE")
        f.saveMaster.PerformClick()
        f.comm.SelectedIndex = f.comm.Items.IndexOf("DTM_500")
        f.crt.Text = "2" : Raise(f.crt, "Leave")
        f.Epc.Text = "6" : Raise(f.Epc, "Leave")
        Raise(f.bas, "Click")
        f.bsave_1.PerformClick()
        ' A second form instance reopens the saved invoice before any Finalize.
        Dim g = Open(New SaleOthersAttaGST)
        g.upMemo.PerformClick()
        ' The total of 787.50 rounds to 788, with the rounding shown as -0.50.
        Assert.Equal({"787.50", "-0.50", "788"}, {g.Tamt.Text, g.rOff.Text, g.fAmt.Text})
        g.finalS.PerformClick()
        Assert.Equal(788.0, CDbl(Rows("select NetAmt from SaleMaster")(0)(0)))
        ' The sale journal debit matches the rounded NetAmt.
        Assert.Equal(788.0, CDbl(Rows("select Debit from L1 where vType='Sale Journal'")(0)(0)))
    End Sub

    <Fact>
    Public Sub KhoaReceive_NoBatchShowsOnlyTheMessageAndTheMenuStaysUsable()
        Harness.Start()
        Dim m As New StoreApp2425.MainMenu
        Click(m.Button10)
        ' The menu shows only this message when no KHOA batch exists.
        Assert.Equal({"No Batch Found for 'KHOA'"}, Messages)
        ' The receive form has disposed itself by then.
        Assert.True(Opened(Of KhoasRec)().IsDisposed)
        Exec("insert into ProcessMaster (ID, BatchDate, Type, Shift, BatchQty) values (1,'01-02-2026','KHOA','A',100)")
        Click(m.Button10)
        ' Once a KHOA batch exists, a second click lists batch 1 with no further message.
        Assert.Equal({"1"}, Opened(Of KhoasRec)().cNo.Items.Cast(Of String))
        Assert.Single(Messages)
    End Sub

    <Fact>
    Public Sub LedgerRefresh_LeavesStateAndCodeAtTheirDefaults()
        Harness.Start()
        Dim f = Open(New LedgerEntry)
        f.state.Text = "Bihar" : f.code.Text = "10"
        f.Button1.PerformClick()
        ' Refresh puts state and code back to West Bengal and 19.
        Assert.Equal({"West Bengal", "19"}, {f.state.Text, f.code.Text})
        f.leg.Text = "Ram Traders" : f.grp.Text = "Sundry Debtors"
        f.creat.PerformClick()
        ' A ledger created after Refresh stores those default values.
        Assert.Equal({"West Bengal", "19"}, Rows("select State, StateCode from Ledger")(0).ItemArray.Select(Function(x) x.ToString))
    End Sub
End Class
