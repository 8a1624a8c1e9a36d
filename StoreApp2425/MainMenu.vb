#Region "Imports"
Imports System.Data
Imports System.Data.OleDb
Imports System.Net
Imports Microsoft.Office.Interop
Imports System.Net.Dns

#End Region
Namespace Global.StoreApp2425


''' <summary>
''' Startup menu of the application. The Load handler first screens the system date format and then
''' a calendar cutoff. After that, each wired button or menu item creates a fresh instance of
''' another form and shows it, so repeated clicks open separate windows.
''' </summary>
Public Class MainMenu
#Region "Declaration"
    Dim endDat As String
    ''' <summary>
    ''' Tracks whether the report buttons are expanded: 0 means Bt5 is hidden and BtView shows a
    ''' down arrow, 1 means Bt5 is visible with an up arrow; BtView_Click flips it on each click.
    ''' </summary>
    Private flagView As Integer = 0
#End Region

    Private Sub EXITToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EXITToolStripMenuItem1.Click
        ' Environment.Exit ends the whole process at once with exit code 0 rather than just
        ' closing this form; the same call ends the program below for every rejected date format
        ' and for the expired case.
        System.Environment.Exit(0)
    End Sub

    Private Sub COMPANYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPANYToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Runs in a fixed order: the regional date format is checked first, and every failing case
    ''' ends the process before initItem and loadTables are reached; only after both have run is the
    ''' current date compared against the two expiry thresholds.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Date.ToString with no format uses the current culture's short date followed by the
            ' long time, so with the expected dd-MM-yyyy setting the text has the shape dd-MM-yyyy
            ' hh:mm:ss with digits in place of the letters; the checks below test that shape.
            Dim fd As String = Now.Date.ToString.ToLower
            ' Any of these letter pairs means the short date spells out a month name, full or
            ' abbreviated, so a format such as dd-MMM-yyyy is rejected; the text was lowered
            ' already, so the match ignores case.
            If fd.ToLower.Contains("ja") Or fd.ToLower.Contains("fe") Or fd.ToLower.Contains("ma") Or fd.ToLower.Contains("apr") Or fd.ToLower.Contains("ju") Or fd.ToLower.Contains("au") Or fd.ToLower.Contains("se") Or fd.ToLower.Contains("oc") Or fd.ToLower.Contains("no") Or fd.ToLower.Contains("de") Then
                MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
                System.Environment.Exit(0)

            ElseIf fd.Contains("/") Then
                ' A slash means the short date uses a separator other than the hyphen, as in
                ' dd/MM/yyyy, which is refused even when day, month and year come in the expected
                ' order.
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                System.Environment.Exit(0)
            ElseIf fd.Substring(8, 1) = " " Then
                ' Index 8 is the third digit of the year in a ten-character dd-MM-yyyy date; a
                ' space there means the date part is shorter, as in dd-MM-yy, where the year ends
                ' at index 7 and the space before the time sits at index 8.
                MsgBox("Wrong Date Format. Change the Date Format 'dd-MM-yyyy'")
                System.Environment.Exit(0)
            End If
        Catch ex As Exception
            ' Any exception in the checks above, including Substring throwing on a string shorter
            ' than nine characters, is treated as a format mismatch and ends the process.
            MsgBox("Mis-match Date Format. Change the Date Format 'dd-MM-yyyy'")
            System.Environment.Exit(0)
        End Try


        ' initItem and loadTables run only once the date format has passed, since every rejected
        ' case has already exited.
        initItem()
        loadTables()
        Try
            Dim dd As Date = Date.Now
            ' The year is padded to four digits and month and day to two, then joined and
            ' converted to a Long, giving a yyyyMMdd number whose numeric order matches calendar
            ' order, so plain >= comparisons against fixed yyyyMMdd values work.
            Dim dt As Long = Format(dd.Year, "0000") & Format(Date.Now.Month, "00") & Format(Date.Now.Day, "00")

            ' The later threshold is tested first. On or after it, the Developer form shows the
            ' expiry text modally and the process exits when the form closes. Between the two
            ' thresholds the same form shows only a warning and loading carries on. Before the
            ' earlier threshold nothing is shown.
            If dt >= 20260401 Then
                Dim d As New Developer
                ' mes is filled before ShowDialog so the message is in place when the dialog
                ' appears; the Support menu item below shows the same form without setting it.
                d.mes.Text = "Software Has Been Expired. Renew Immediately."
                d.ShowDialog()
                System.Environment.Exit(0)
            ElseIf dt >= 20260301 Then
                Dim d As New Developer
                d.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                d.ShowDialog()
            End If

        Catch ex As Exception
            ' Any exception in the expiry check is only reported with its full text; the form
            ' still finishes loading.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub UserHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserHandleToolStripMenuItem.Click
        ' ShowDialog makes this form modal, so the menu stays blocked until it closes.
        Dim u As New userHandle()
        u.ShowDialog()
    End Sub

    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        Dim u As New Developer()
        ' Show opens Developer modelessly, unlike the expiry path in MainMenu_Load, and leaves its
        ' mes text untouched.
        u.Show()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataBackupToolStripMenuItem.Click
        ' backup is shown modally, so the menu waits until it is closed.
        Dim u As New backup()
        u.ShowDialog()
    End Sub


    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SaleReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DeliveryOrderHandleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeliveryOrderHandleToolStripMenuItem.Click

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
    End Sub

    Private Sub VoucherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoucherToolStripMenuItem.Click
        ' Each click creates a new LedgerEntry and shows it without blocking, so several ledger
        ' windows can be open at once; the Advice List and Ledger items below open the same form
        ' the same way.
        Dim d As New LedgerEntry
        d.Show()
    End Sub



    Private Sub ArrivalReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrivalReportToolStripMenuItem.Click
    End Sub

    Private Sub AdviceListEntryOrEditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviceListEntryOrEditToolStripMenuItem.Click
        Dim d As New LedgerEntry
        d.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        ' CommonExp_Load is called directly before the captions are set, so the texts assigned
        ' here come after whatever that method sets on the new instance. In a control that uses
        ' mnemonics, such as a Label, a doubled ampersand shows as one character while a single
        ' one marks an access key; a form caption shows the text as written.
        d.CommonExp_Load(sender, e)
        d.Text = "Vehicle Fare & Travelling"
        d.ti.Text = "Vehicle Fare && Travelling"
        d.lna.Text = "Vehicle Fare & Travelling"
        d.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Coolie Cartage"
        d.ti.Text = "Coolie Cartage"
        d.lna.Text = "Coolie Cartage"
        ' Same setup as the other expense headings, plus the common control is made visible for
        ' this one.
        d.common.Visible = True
        d.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Audit & Accounting Expenses"
        d.ti.Text = "Audit && Accounting Expenses"
        d.lna.Text = "Audit & Accounting Expenses"
        d.Show()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Donation"
        d.ti.Text = "Donation"
        d.lna.Text = "Donation"
        d.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "News Paper & Magazine"
        d.ti.Text = "News Paper && Magazine"
        d.lna.Text = "News Paper & Magazine"
        d.Show()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New Inword_Report
        d.Show()
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub AdviseListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdviseListToolStripMenuItem.Click

    End Sub

    Private Sub BankBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankBookToolStripMenuItem.Click

    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Dim d As New PurchaseRice
        d.Show()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Courier && Post Expenses"
        d.ti.Text = "Courier & Post Expenses"
        d.lna.Text = "Courier & Post Expenses"
        d.Show()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Loan Installment & Loan Interest"
        d.ti.Text = "Loan Installment && Loan Interest"
        ' For loan entries, dche is preset to Transfer and the rd11, rd22, rd33, rdBank and rdOD
        ' options are hidden before the form is shown, with loan made visible; lna is not set
        ' here, unlike most other headings.
        d.dche.Text = "Transfer"
        d.rd11.Visible = False
        d.rd22.Visible = False
        d.rd33.Visible = False
        d.rdBank.Visible = False
        d.rdOD.Visible = False
        d.loan.Visible = True
        d.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Tax & Licence"
        d.ti.Text = "Tax && Licence"
        d.lna.Text = "Tax & Licence"
        ' tax is made visible for this heading; the same pattern of one extra visible control per
        ' heading recurs with salary, Depre, loan and common.
        d.tax.Visible = True
        d.Show()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Fual Expenses"
        d.ti.Text = "Fual Expenses"
        d.lna.Text = "Fual Expenses"
        d.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Salary, Wages, Bonus & Advance"
        d.ti.Text = "Salary, Wages, Bonus && Advance"
        d.lna.Text = "Salary, Wages, Bonus & Advance"
        ' rdSal is checked before Show so that option is already selected when the form appears,
        ' and salary is made visible alongside it.
        d.rdSal.Checked = True
        d.salary.Visible = True
        d.Show()
    End Sub


    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Mess Expenses"
        d.ti.Text = "Mess Expenses"
        d.lna.Text = "Mess Expenses"
        d.Show()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim d As New Material_PO
        d.Show()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Printing & Stationery"
        d.ti.Text = "Printing && Stationery"
        d.lna.Text = "Printing & Stationery"
        d.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New Form1
        d.Show()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Staff Walfare"
        d.ti.Text = "Staff Walfare"
        d.lna.Text = "Staff Welfare"
        d.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Mill Repairs & Maintanence"
        d.ti.Text = "Mill Repairs && Maintanence"
        d.lna.Text = "Mill Repairs & Maintanence"
        d.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Depreciation W/o"
        d.ti.Text = "Depreciation W/o"
        d.lna.Text = "Depreciation W/o"
        ' Depre is made visible only for this heading, before the form is shown.
        d.Depre.Visible = True
        d.Show()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Advance & Security Deposits"
        d.ti.Text = "Payment To DC && Others"
        ' The window title and ti differ here: the title reads Advance & Security Deposits while
        ' ti reads Payment To DC & Others. dche is preset to Transfer and only rd11 and rd33 are
        ' hidden, so the other options stay as CommonExp_Load left them.
        d.dche.Text = "Transfer"
        d.lna.Text = "<Advance & Deposits>"
        d.rd11.Visible = False
        d.rd33.Visible = False
        d.Show()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "I.T.Advance"
        d.ti.Text = "I.T.Advance"
        d.dche.Text = "Transfer"
        d.lna.Text = "I.T.Advance"
        d.rd11.Visible = False
        d.rd33.Visible = False
        d.Show()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Drawings"
        d.ti.Text = "Drawings"
        d.dche.Text = "Transfer"
        d.lna.Text = "Drawings"
        ' Drawings combines two changes: common is shown and only rd33 is hidden, while rd11 keeps
        ' whatever state CommonExp_Load gave it.
        d.common.Visible = True
        d.rd33.Visible = False
        d.Show()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "T.D.S."
        d.ti.Text = "T.D.S. Entry"
        d.dche.Text = "Transfer"
        d.lna.Text = "T.D.S."
        d.rd11.Visible = False
        d.rd33.Visible = False
        d.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Insurance && Pollution Exp."
        d.ti.Text = "Insurance && Pollution Exp."
        ' lna is cleared for this heading rather than set to a name.
        d.lna.Text = ""
        d.Show()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim AA As New Production()
        AA.Show()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub LedgerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim led As New LedgerEntry()
        led.Show()
    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Payment for Sundry Creditors"
        d.ti.Text = "Payment for Sundry Creditors"
        d.lna.Text = "<Sundry Creditors>"
        ' Besides the name in lna, lnagrp is set to the group name; this handler and
        ' Button38_Click are the only ones that set lnagrp.
        d.lnagrp.Text = "Sundry Creditors"
        d.Show()
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Payment for Advance & Deposits"
        d.ti.Text = "Payment for Advance & Deposits"
        d.lna.Text = "<Advance & Deposits>"
        d.lnagrp.Text = "Advance & Deposits"
        d.Show()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Mill Labour Work"
        d.ti.Text = "Mill Labour Work"
        d.lna.Text = "Mill Labour Work"
        d.Show()
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Dim d As New SetOpening
        d.Show()
    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        Dim d As New Shortage
        d.Show()
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "EPF Expenses"
        d.ti.Text = "EPF Expenses"
        d.lna.Text = "EPF Expenses"
        d.Show()
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Mutia Expenses"
        d.ti.Text = "Mutia Expenses"
        d.lna.Text = "Mutia Expenses"
        d.Show()
    End Sub

    Private Sub Button54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Levy Expenses"
        d.ti.Text = "Levy Expenses"
        d.lna.Text = "Levy Expenses"
        d.Show()
    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New CommonExp
        d.CommonExp_Load(sender, e)
        d.Text = "Office Expenses"
        d.ti.Text = "Office Expenses"
        d.lna.Text = "Office Expenses"
        d.Show()
    End Sub

    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim d As New LogScript
        ' LogScript opens modelessly; its constructor only sets the window title.
        d.Show()

    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        Dim s As New SiteToSiteTransfer
        s.Show()
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The executable is named by a relative path, so it is resolved from the current
            ' working directory or the system search path. Any failure to start it, not only a
            ' missing file, shows the same message.
            Process.Start("MillStock1920.exe")

        Catch ex As Exception
            MsgBox("File Not Found.")
        Finally

        End Try
    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DayBookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DayBookToolStripMenuItem.Click

    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f1 As New fMat_purchase
        f1.Text = "Material Posting"
        ' WindowState is set before Show so the window opens maximized. The lines below put
        ' fMat_purchase into posting use: they disable pur_gb1 and post_gb, hide the save, update,
        ' delete and new buttons, and enable post_bt.
        f1.WindowState = FormWindowState.Maximized
        f1.challan_tit.Text = "Material Posting"
        f1.pur_gb1.Enabled = False
        f1.challan_save.Visible = False
        f1.challan_upda.Visible = False
        f1.challan_del.Visible = False
        f1.challan_new.Visible = False
        f1.post_gb.Enabled = False
        f1.post_bt.Enabled = True

        f1.Show()

    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SaveSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSettingToolStripMenuItem.Click
        Try
            ' cn is a shared connection, opened here only when closed; the Finally closes it in
            ' every case, even if it was already open on entry.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The condition 1>0 holds for every row, so this statement empties PASSWORD1; it runs
            ' for every user type, before the admin check.
            st = "delete from PASSWORD1 where 1>0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' If utype is Nothing, ToLower throws and control lands in the outer Catch after the
            ' delete has already run, so the success message is skipped.
            If utype.ToLower() = "admin" Then


                Try

                Catch ex0111 As Exception
                End Try

            End If
            ' The success message is reached for admin and non-admin users alike, since the admin
            ' branch holds only an empty Try.
            MsgBox("Successfully Save Setting.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub CheckAppToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAppToolStripMenuItem.Click


        Dim d As New ApproveCheck
        d.Show()
    End Sub

    Private Sub Bt5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt5.Click
        Dim s As New StockReg
        s.Show()
    End Sub

    Private Sub BtView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtView.Click
        ' flagView carries the state between clicks: starting from 0, the first click shows Bt5
        ' with the up arrow and the next hides it again with the down arrow; the run of spaces
        ' pushes the arrow away from the word.
        If flagView = 0 Then
            flagView = 1
            BtView.Text = "Report                         ˄"
            Bt5.Visible = True
        Else
            flagView = 0
            BtView.Text = "Report                         ˅"
            Bt5.Visible = False
        End If
    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        Dim d As New IssueRetu()
        d.Show()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As New PurchaseRiceReturn()
        d.Show()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim d As New ProductionMilkLeak()
        d.Show()

    End Sub

    Private Sub Bt7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt7.Click
        Dim d As New IssueReportRetu()
        d.Show()
    End Sub

    Private Sub Bt6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt6.Click
        Dim d As New PurchaseReturnReport()
        d.Show()
    End Sub

    Private Sub Bt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt4.Click

    End Sub

    Private Sub Bt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt3.Click

    End Sub


    ''' <summary>
    ''' Same body as LedgerToolStripMenuItem_Click above, but this one carries the Handles clause
    ''' for the Ledger menu item.
    ''' </summary>
    Private Sub LedgerToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerToolStripMenuItem.Click
        Dim led As New LedgerEntry()
        led.Show()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The Button3 through Button13 handlers with the _1 suffix carry the Handles clauses for
        ' their buttons, and each one only creates and shows one form; the handlers above with the
        ' same button numbers and no suffix have no Handles clause.
        Dim led As New ProcessMilk()
        led.Show()
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim led As New DashBoardSelect()
        led.Show()
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim led As New PaneerCut()
        led.Show()
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim led As New PaneerRec()
        led.Show()

    End Sub


    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim led As New ProductionCream()
        led.Show()
    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim led As New GheRec()
        led.Show()
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim led As New GheCut()
        led.Show()
    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim led As New KhoasRec()
        led.Show()
    End Sub

    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim led As New KhoasCut()
        led.Show()
    End Sub

    Private Sub Button12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim led As New ChhanaRec()
        led.Show()
    End Sub

    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim led As New ChhanaCut()
        led.Show()
    End Sub

    Private Sub Button15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Try
            ' MyPass is cleared before the dialog so that an empty value afterwards means the
            ' dialog left no password; that case ends the handler before any file or network
            ' access.
            MyPass = ""
            Dim u As New AdvisedListDele()
            u.ShowDialog()
            If MyPass = "" Then
                MsgBox("Password is empty.")
                Exit Sub
            End If

            ' The file named address is read from the current working directory, and its whole
            ' content becomes the host part of an HTTPS URL, so any trailing newline or space in
            ' the file ends up in the URL.
            If IO.File.Exists("address") = True Then
                Dim reader As New System.IO.StreamReader("address")
                Dim kdf As String = reader.ReadToEnd
                reader.Close()

                Dim link As String = "https://" & kdf & "/DairySuper.txt"
                Using url As New System.Net.WebClient
                    ' WebClient.OpenRead downloads the remote text file; the client and the stream
                    ' sit in Using blocks, so both are disposed even if reading throws.
                    Using File As System.IO.Stream = url.OpenRead(link)
                        reader = New System.IO.StreamReader(File)
                        kdf = reader.ReadToEnd
                        reader.Close()
                    End Using
                End Using
                ' The entered password is compared exactly against the full downloaded text, so a
                ' trailing newline in the remote file has to be matched too for the unlock to
                ' succeed.
                If MyPass <> kdf Then
                    MsgBox("Unlock Failure.")
                    Exit Sub
                End If
            Else
                MsgBox("Address File Not Found.")
                Exit Sub
            End If

            MsgBox("Unlock Success.")


        Catch ex As Exception
            ' Every exception in the block, whether from the dialog, the local file or the
            ' download, is reported as a connection failure and returns before the form below is
            ' created.
            MsgBox("Internet Connection Failure. " & ex.ToString)
            Exit Sub
        End Try

        ' Production_ExcSho is reached only after a non-empty password has matched the downloaded
        ' text.
        Dim led As New Production_ExcSho()
        led.Show()
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub


End Class
End Namespace
