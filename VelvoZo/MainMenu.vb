Imports System.Data.OleDb
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts as the hub form of the accounting program. Its start-up routine stops the process
    ''' unless the system date text is numeric, dash-separated and has a four-digit year. It then
    ''' runs initItem and loadTables, checks today against the licence window, shows the login
    ''' dialog and puts the signed-in user in the use label. Every other handler builds a fresh
    ''' entry or report form and shows it, and most expense buttons reuse one CommonExp form with
    ''' new captions. The handlers share the connection cn and the variables st, Adp, ds1, dsDepo,
    ''' cmd and r, so each handler overwrites what the previous one left there.
    ''' </summary>
    Friend WithEvents use As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button

    Private Sub EXITToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem1.Click
        ' Runs the whole start-up sequence again: the date checks, initItem, loadTables, the
        ' licence messages and the login dialog, followed by the user label update.
        Call MainMenu_Load(sender, e)
    End Sub

    Private Sub COMPANYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPANYToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Any failed date or licence check ends the process through Environment.Exit, so nothing after
    ''' it runs. The date format is checked before initItem and loadTables, and the licence window
    ''' before the login dialog, so a user is never asked to sign in once the expiry cutoff has
    ''' passed.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Now.Date sets the time to midnight, but ToString still uses the culture's general
            ' date-and-time pattern, so the text checked below holds the short date followed by
            ' the time.
            Dim ch As String = Now.Date.ToString.ToLower
            ' Rejects any culture whose date text spells out the month: the fragments match the
            ' English month names, so a rendering containing "march" contains "ma" and the program
            ' exits.
            If ((ch.ToLower.Contains("ja")) Or (ch.ToLower.Contains("fe")) Or (ch.ToLower.Contains("ma")) Or (ch.ToLower.Contains("apr")) Or (ch.ToLower.Contains("ju")) Or (ch.ToLower.Contains("au")) Or (ch.ToLower.Contains("se")) Or (ch.ToLower.Contains("oc")) Or (ch.ToLower.Contains("no")) Or (ch.ToLower.Contains("de"))) Then
                MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf (ch.Contains("/")) Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            ElseIf (ch.Substring(8, 1) = " ") Then
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                Environment.Exit(0)
            End If
        Catch ex As Exception
            ' Any exception in the checks counts as a bad format and also ends the process, for
            ' example Substring failing on text shorter than nine characters.
            MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
            Environment.Exit(0)
        End Try
        ' Runs only once the date text has passed all three checks.
        Call initItem()
        Call loadTables()

        Try
            Dim ch As String = Now.Date.ToString.ToLower
            ' Repeats the month-name test after initItem and loadTables with the same fragments. A
            ' match, or any exception, again ends the process.
            If ((ch.Contains("ja")) Or (ch.Contains("fe")) Or (ch.Contains("ma")) Or (ch.Contains("apr")) Or (ch.Contains("ju")) Or (ch.Contains("au")) Or (ch.Contains("se")) Or (ch.Contains("oc")) Or (ch.Contains("no")) Or (ch.Contains("de"))) Then
                MsgBox("Mis-match Data Format. Change the Date Format 'dd-mm-yyyy'")
                Environment.Exit(0)
            End If
        Catch ex As Exception
            MsgBox("Mis-match Data Format. Change the Date Format 'dd-mm-yyyy'")
            Environment.Exit(0)
        End Try
        Try

            ' Reads the fyear column of the settings table into table "cha" of a new ds1 through
            ' the shared connection. Fill returns the number of rows added, which is kept in r.
            ds1 = New DataSet
            st = "select fyear from settings"
            Adp = New OleDbDataAdapter(st, cn)
            r = Adp.Fill(ds1, "cha")
            If r <> 0 Then

            End If
            Dim d As Date = Date.Now
            ' Builds a yyyymmdd number from the four-digit year followed by the zero-padded month
            ' and day; Format(3, "00") gives "03". The string is implicitly converted to Long, so
            ' plain numeric comparison follows calendar order.
            Dim today1 As Long = Format(d.Year, "0000") & Format(Now.Month, "00") & Format(Now.Day, "00")
            ' A date before the start of the licence window ends the program after a plain message
            ' box.
            If today1 < 20200401 Then
                Dim dev = New Developer
                MsgBox("Software is out of financial year. Check Date Immediately.")
                System.Environment.Exit(0)
            End If
            ' Checks the later cutoff first. From the expiry cutoff onward, the Developer form
            ' shows the expiry text and the process ends once it is closed. In the month before
            ' that cutoff, the same form shows a warning and start-up continues.
            If today1 >= 20260401 Then
                Dim dev As New Developer
                ' mes is set before ShowDialog so the text is in place when the dialog appears.
                ' ShowDialog blocks until the user closes it, and only then does Exit run.
                dev.mes.Text = "Software Has Been Expired. Renew Immediately."
                dev.ShowDialog()
                System.Environment.Exit(0)
            ElseIf today1 >= 20260301 Then
                Dim dev As New Developer
                dev.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                dev.ShowDialog()
            End If
            Dim log As New login
            ' The login form is modal and owned by this form, so utype and uuname are read only
            ' after it closes. If utype is Nothing, ToLower throws, the catch below shows the
            ' error and the use label is not updated.
            log.ShowDialog(Me)
            If utype.ToLower = "admin" Then
            End If
            use.Text = "Current User : " & uuname

        Catch ex As Exception
            ' Failures in the settings query, the licence step or the login step show the full
            ' exception text and leave the menu running, unlike the date checks, which end the
            ' process.
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub UserHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserHandleToolStripMenuItem.Click
        ' userHandle opens modally, so the menu cannot be used until it closes.
        Dim obj As New userHandle
        obj.ShowDialog()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        ' Opens the same Developer form used for the licence messages, this time modeless and
        ' without setting its mes text.
        Dim obj As New Developer
        obj.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackupToolStripMenuItem.Click
        ' The backup form is modal, so no other form can be opened from the menu while it is open.
        Dim obj As New backup
        obj.ShowDialog()
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SaleReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DeliveryOrderHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryOrderHandleToolStripMenuItem.Click
        ' Every click creates a separate BSdisplay instance, so several can be open at once.
        Dim obj As New BSdisplay
        obj.Show()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Sets useStatus to 'n' on every row of the PASSWORD table, since the UPDATE has no WHERE
        ' clause. The connection is opened here and closed in Finally, whether the update succeeds
        ' or fails. If cn is already open, Open throws, the error is shown and Finally still
        ' closes it.
        Try
            cn.Open()
            st = "update PASSWORD set useStatus='n'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox("Refreshing Done.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub VoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherToolStripMenuItem.Click
        ' This item and AdviceListEntryOrEdit open the same unconfigured LedgerEntry form.
        Dim obj As New LedgerEntry
        obj.Show()
    End Sub

    Private Sub ArrivalReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrivalReportToolStripMenuItem.Click
        ' Opens PLdisplay modeless, with a new instance for each click.
        Dim obj As New PLdisplay
        obj.Show()
    End Sub

    Private Sub AdviceListEntryOrEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListEntryOrEditToolStripMenuItem.Click
        Dim obj As New LedgerEntry
        obj.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Opens DailySheet with no presets; the Cash menu item opens DailySheetCash.
        Dim ob As New DailySheet
        ob.Show()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim ob As New LoanEntry
        ob.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Pattern shared by the CommonExp buttons. CommonExp_Load is called directly before any
        ' caption is set, so its logic runs first and the Text, ti and lna values assigned
        ' afterwards are the ones left standing. In a label a single & marks an access key, so ti
        ' doubles the ampersand while the form Text keeps one.
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Internet Expenses"
        ob.ti.Text = "Internet Expenses"
        ob.lna.Text = "Internet Expenses"
        ob.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Vehicle Fare & Travelling"
        ob.ti.Text = "Vehicle Fare && Travelling"
        ob.lna.Text = "Vehicle Fare & Travelling"
        ob.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "M/c Labour Work"
        ob.ti.Text = "M/c Labour Work"
        ob.lna.Text = "M/c Labour Work"
        ob.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Coolie Cartage"
        ob.ti.Text = "Coolie Cartage"
        ob.lna.Text = "Coolie Cartage"
        ob.common.Visible = True
        ob.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Audit & Accounting Expenses"
        ob.ti.Text = "Audit && Accounting Expenses"
        ob.lna.Text = "Audit & Accounting Expenses"
        ob.Show()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Staff Walfare Expenses"
        ob.ti.Text = "Staff Walfare Expenses"
        ob.lna.Text = "Staff Walfare Expenses"
        ob.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "News Paper & Magazine"
        ob.ti.Text = "News Paper && Magazine"
        ob.lna.Text = "News Paper & Magazine"
        ob.Show()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Miscellaneous Expenses"
        ob.ti.Text = "Miscellaneous Expenses"
        ob.lna.Text = "Miscellaneous Expenses"
        ob.Show()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        ' A plain CashReceive form, without the Weigh Bridge presets that Button18 applies.
        Dim ob As New CashReceive
        ob.Show()
    End Sub

    Private Sub AdviseListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviseListToolStripMenuItem.Click
        ' The AdviseList item opens CashBook, not a list form.
        Dim obj As New CashBook
        obj.Show()
    End Sub

    Private Sub BankBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankBookToolStripMenuItem.Click
        Dim obj As New BankBook
        obj.Show()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Phone Expenses"
        ob.ti.Text = "Phone Expenses"
        ob.lna.Text = "Phone Expenses"
        ob.Show()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Courier & Post Expenses"
        ob.ti.Text = "Courier && Post Expenses"
        ob.lna.Text = "Courier & Post Expenses"
        ob.Show()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Loan variant: dche reads "Transfer", all five radio buttons rd11, rd22, rd33, rdBank and
        ' rdOD are hidden and the loan control is shown. lna is not assigned here.
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Loan Installment & Loan Interest"
        ob.ti.Text = "Loan Installment && Loan Interest"
        ob.dche.Text = "Transfer"
        ob.rd11.Visible = False
        ob.rd22.Visible = False
        ob.rd33.Visible = False
        ob.rdBank.Visible = False
        ob.rdOD.Visible = False
        ob.loan.Visible = True
        ob.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Cash Discount Receive"
        ob.ti.Text = "Cash Discount Receive"
        ob.lna.Text = "Cash Discount Receive"
        ' Only rd33 is hidden, so rd11 and rd22 stay available on this entry.
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "DG Fuel Expenses"
        ob.ti.Text = "DG Fuel Expenses"
        ob.lna.Text = "DG Fuel Expenses"
        ob.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' WorkerSalary is not passed through a load call before its captions are set.
        Dim ob As New WorkerSalary
        ob.Text = "Staff Salary"
        ob.ti.Text = "Staff Salary"
        ob.lna.Text = "Staff Salary"
        ' Fills payTo from column index 3 of each WorkerStaff row, ordered by WName, so the column
        ' order of that table decides which field the list shows. Fill returns the row count in r,
        ' so an empty table leaves payTo empty and the loop does not run.
        st = "Select * from WorkerStaff order by WName"
        Adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet
        r = Adp.Fill(dsDepo, "cha")
        For i As Integer = 0 To r - 1
            ob.payTo.Items.Add(dsDepo.Tables("cha").Rows(i).Item(3).ToString)
        Next i
        ob.Show()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Mess Expenses"
        ob.ti.Text = "Mess Expenses"
        ob.lna.Text = "Mess Expenses"
        ob.Show()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Opens the vehicle dashboard modeless.
        Dim ob As New DashBoardVehicle
        ob.Show()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim ob As New CashReceive
        ' Presets CashReceive for weigh bridge income: recFrom, the tit heading and grp are filled
        ' before Show, so the form opens with grp already reading Indirect Incomes.
        ob.recFrom.Text = "Weigh Bridge"
        ob.tit.Text = "Cash Receive from Weigh Bridge"
        ob.grp.Text = "Indirect Incomes"
        ob.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Printing & Stationery"
        ob.ti.Text = "Printing && Stationery"
        ob.lna.Text = "Printing & Stationery"
        ob.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Electric Expenses"
        ob.ti.Text = "Electric Expenses"
        ob.lna.Text = "Electric Expenses"
        ob.Show()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Conveyance Expenses"
        ob.ti.Text = "Conveyance Expenses"
        ob.lna.Text = "Conveyance Expenses"
        ob.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "M/c Repairs & Maintanence"
        ob.ti.Text = "M/c Repairs && Maintanence"
        ob.lna.Text = "M/c Repairs & Maintanence"
        ob.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Depreciation W/o"
        ob.ti.Text = "Depreciation W/o"
        ob.lna.Text = "Depreciation W/o"
        ' The Depre control is shown only for this entry among the buttons here.
        ob.Depre.Visible = True
        ob.Show()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Advance & Security Deposits"
        ' The form Text and the ti heading differ here. lna gets a placeholder in angle brackets,
        ' dche reads "Transfer", and rd11 and rd33 are hidden.
        ob.ti.Text = "Payment To DC && Others"
        ob.dche.Text = "Transfer"
        ob.lna.Text = "<Advance & Deposits>"
        ob.rd11.Visible = False
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "I.T.Advance"
        ob.ti.Text = "I.T.Advance"
        ' Same transfer setup as Owner A/c: dche reads "Transfer" and only rd33 is hidden.
        ob.dche.Text = "Transfer"
        ob.lna.Text = "I.T.Advance"
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Owner A/c"
        ob.ti.Text = "Owner A/c"
        ob.dche.Text = "Transfer"
        ob.lna.Text = "Owner A/c"
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "T.D.S."
        ' The heading adds "Entry" to the caption; rd11 and rd33 are both hidden, as for the
        ' advance and deposit payment.
        ob.ti.Text = "T.D.S. Entry"
        ob.dche.Text = "Transfer"
        ob.lna.Text = "T.D.S."
        ob.rd11.Visible = False
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Insurance & Pollution Exp."
        ob.ti.Text = "Insurance && Pollution Exp."
        ' lna is cleared instead of receiving the caption.
        ob.lna.Text = ""
        ob.Show()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Opens BagHandle modeless.
        Dim ob As New BagHandle
        ob.Show()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim ob As New BankDeposit
        ' Unlike Button43 and Button64, this calls BankDeposit_Load first. It then relabels the
        ' form for indirect income, puts a placeholder in recFrom and hides rd11.
        ob.BankDeposit_Load(sender, e)
        ob.Text = "Others Indirect Incomes"
        ob.recFrom.Text = "<Indirect Incomes Ledger>"
        ob.rd11.Visible = False
        ob.Show()
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ' VehicleIncome gets its captions without an explicit load call.
        Dim ob As New VehicleIncome
        ob.Text = "Freight Receive"
        ob.ti.Text = "Freight Receive"
        ob.lna.Text = "Freight Receive"
        ob.Show()
    End Sub

    Private Sub LedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim obj As New LedgerEntry
        obj.Show()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Dim obj As New CommonExp
        obj.CommonExp_Load(sender, e)
        obj.Text = "Payment for Sundry Creditors"
        obj.ti.Text = "Payment for Sundry Creditors"
        obj.lna.Text = "<Sundry Creditors>"
        ' Also sets lnagrp next to a placeholder lna; the plain expense buttons never assign
        ' lnagrp.
        obj.lnagrp.Text = "Sundry Creditors"
        obj.Show()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        Dim obj As New CommonExp
        obj.CommonExp_Load(sender, e)
        obj.Text = "Payment for Advance & Deposits"
        obj.ti.Text = "Payment for Advance && Deposits"
        obj.lna.Text = "<Advance & Deposits>"
        ' Same as the Sundry Creditors payment, but with the Advance & Deposits group and
        ' placeholder.
        obj.lnagrp.Text = "Advance & Deposits"
        obj.Show()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Mill Labour Work"
        ob.ti.Text = "Mill Labour Work"
        ob.lna.Text = "Mill Labour Work"
        ob.Show()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        ' Opens CashWithdrawl with no presets.
        Dim ob As New CashWithdrawl
        ob.Show()
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Dim ob As New BankDeposit
        ' Hides rd11 and checks rd22 before Show, so the form opens with that option selected;
        ' BankDeposit_Load is not called first.
        ob.rd11.Visible = False
        ob.rd22.Checked = True
        ob.Show()
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        ' Opens BankAccHandle modeless.
        Dim ob As New BankAccHandle
        ob.Show()
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        ' Opens SetOpeningProduct modeless.
        Dim ob As New SetOpeningProduct
        ob.Show()
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        ' Opens PurchaseRice modeless.
        Dim ob As New PurchaseRice
        ob.Show()
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Mill Bag Repair"
        ob.ti.Text = "Mill Bag Repair"
        ob.lna.Text = "Mill Bag Repair"
        ob.Show()
    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        Dim ob As New PayToParty
        ' PayToParty has its own CommonExp_Load and the ti, lna, lnagrp and rd33 members, so it is
        ' set up like a CommonExp entry. lna starts empty and the group is fixed to Sundry
        ' Creditors.
        ob.CommonExp_Load(sender, e)
        ob.Text = "Payment To Party"
        ob.ti.Text = "Payment To Party"
        ob.lna.Text = ""
        ob.lnagrp.Text = "Sundry Creditors"
        ob.rd33.Visible = False
        ob.Show()
    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "OT & Extra Labour Expense"
        ob.ti.Text = "OT && Extra Labour Expense"
        ob.lna.Text = "OT & Extra Labour Expense"
        ob.Show()
    End Sub

    ''' <summary>
    ''' Button11.Click is bound to this handler, which opens the Electricity Duty entry.
    ''' </summary>
    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Electricity Duty"
        ob.ti.Text = "Electricity Duty"
        ob.lna.Text = "Electricity Duty"
        ob.Show()
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "EPF Expenses"
        ob.ti.Text = "EPF Expenses"
        ob.lna.Text = "EPF Expenses"
        ob.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Mutia Expenses"
        ob.ti.Text = "Mutia Expenses"
        ob.lna.Text = "Mutia Expenses"
        ob.Show()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button54.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Electrical Installation A/C"
        ob.ti.Text = "Electrical Installation A/C"
        ob.lna.Text = "Electrical Installation A/C"
        ob.Show()
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Office Expenses"
        ob.ti.Text = "Office Expenses"
        ob.lna.Text = "Office Expenses"
        ob.Show()
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click
        ' Opens GatePassToday modeless.
        Dim ob As New GatePassToday
        ob.Show()
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        Try
            ' The file name has no path, so the shell looks for it in the current working
            ' directory and on the system search path. Any failure, not only a missing file, shows
            ' the same message.
            System.Diagnostics.Process.Start("StoreApp2425.exe")
        Catch ex As Exception
            MsgBox("File Not Found.")
        Finally

        End Try
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        ' Opens BankToBankTranfer modeless.
        Dim obj As New BankToBankTranfer
        obj.Show()
    End Sub

    Private Sub DayBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayBookToolStripMenuItem.Click
        ' Opens DayBook modeless.
        Dim obj As New DayBook
        obj.Show()
    End Sub

    Private Sub Button61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button61.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Weight and Equipment"
        ob.ti.Text = "Weight and Equipment"
        ob.lna.Text = "Weight and Equipment"
        ob.Show()
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Cash Discount Payment"
        ob.ti.Text = "Cash Discount Payment"
        ob.lna.Text = "Cash Discount Payment"
        ' Mirrors the Cash Discount Receive setup, with rd33 hidden in the same way.
        ob.rd33.Visible = False
        ob.Show()
    End Sub


    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Tax & Licence"
        ob.ti.Text = "Tax && Licence"
        ob.lna.Text = "Tax & Licence"
        ' The tax control is shown only for the Tax & Licence entry.
        ob.tax.Visible = True
        ob.Show()
    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click
        Dim ob As New CommonExp
        ob.CommonExp_Load(sender, e)
        ob.Text = "Bank Charges & Interest"
        ob.ti.Text = "Bank Charges && Interest"
        ob.lna.Text = "Bank Charges & Interest"
        ob.Show()
    End Sub


    Private Sub Button64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button64.Click
        Dim ob As New BankDeposit
        ' Another BankDeposit setup: rd22 and PanelBankFrom are hidden here, while Button43 hides
        ' rd11 and checks rd22.
        ob.rd22.Visible = False
        ob.PanelBankFrom.Visible = False
        ob.Show()
    End Sub

    Private Sub CashToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashToolStripMenuItem.Click
        ' The Cash menu item opens DailySheetCash rather than DailySheet.
        Dim obj As New DailySheetCash
        obj.Show()
    End Sub
End Class
