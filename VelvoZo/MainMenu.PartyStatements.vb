Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds printable receivable and payable party statements, and opens the program's other
    ''' entry, register and report screens. DebitNote_Click and CreditNote_Click follow the same
    ''' pipeline. Each refills SalePrint with one row per party, then works through the parties in
    ''' name order. For each party whose LedgerId is non-zero it copies ledger table L&lt;n&gt; into
    ''' LedgerPrint, stamps opening-balance fields, re-totals LedgerPrint and writes the totals back
    ''' to that party's SalePrint row. SalePrint and LedgerPrint are shared scratch tables, so each
    ''' run wipes the previous one, and the statement is left in st, stPrint and Type before
    ''' RepotPRINT is shown. The remaining handlers create a form, sometimes relabel it or fill a
    ''' list from a worker or ledger table, and show it.
    ''' </summary>
    Private Sub DebitNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Any exception outside the inner Try blocks abandons the rest of the statement, and the
        ' Finally below closes cn either way.
        Try
            ' cn is opened only when it is closed, so a connection left open elsewhere is reused
            ' rather than opened a second time.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' SalePrint is emptied first so that rows from an earlier run, including 'pay' rows
            ' left by CreditNote_Click, never mix into this statement.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' One row per buyer, summing item NetAmt over every invoice joined to its master on
            ' Invoice and skipping 'Direct Sale'. A buyer with items of 1000 and 500 starts with
            ' NetAmt 1500. For buyers that have a ledger this figure is replaced by ledger totals
            ' below.
            st = "insert into SalePrint(Buyer,NetAmt,BrandName) select Buyer,sum(NetAmt),'rec' from SaleItemATTA ii,SaleMasterATTA mm where  mm.Invoice=ii.Invoice and Buyer<>'Direct Sale'  group by Buyer"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select Buyer,NetAmt from SalePrint order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim dtCha As New DataSet()
            ' Fill returns the number of rows it added, and that count bounds the loop.
            Dim i As Integer = adp.Fill(dtCha, "cha")
            For x As Integer = 0 To i - 1
                Dim ss As String
                ss = dtCha.Tables("cha").Rows(x).Item(0).ToString
                Dim lno As Integer
                ' A zero from LedgerId skips the party, so its SalePrint row keeps the invoice sum
                ' from the insert and gets no LessAmt or Amount.
                lno = LedgerId(ss)
                If (lno = 0) Then
                Else
                    ' LedgerPrint holds one party's ledger at a time, so it is cleared at the
                    ' start of every party's pass.
                    st = "delete from LedgerPrint"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    ' SELECT * copies every column of L<lno>, as in Access, into LedgerPrint's
                    ' columns of the same names. lno is an Integer, so the table name is always L
                    ' followed by digits.
                    st = "insert into LedgerPrint SELECT * from L" & lno
                    cmd = New OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    ' An empty ledger gets a blank placeholder row so that the opening-field
                    ' UPDATEs below have a row to land on and the party still prints.
                    If r = 0 Then
                        st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'','','','',0,0,'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    Else
                    End If
                    Dim dtLL As New DataSet()
                    Dim Odebit As Double = 0.00
                    Dim Ocredit As Double = 0.00
                    st = "select * from Ledger where LName=?"
                    adp = New OleDbDataAdapter(st, cn)
                    ' OleDb binds ? parameters by position, so the name given here is not matched
                    ' against the SQL. A party name containing a quote is still passed intact.
                    adp.SelectCommand.Parameters.AddWithValue("@LName", ss)
                    Dim dtOB As New DataSet()
                    r = adp.Fill(dtOB, "cha")
                    If Not r = 0 Then
                        Dim oD As String
                        oD = dtOB.Tables("cha").Rows(0).Item(7).ToString
                        ' Columns 8 and 9 of the Ledger row are read by position. The string is
                        ' implicitly converted to Double, so a blank or non-numeric value throws
                        ' and ends up in the outer Catch, abandoning the statement.
                        Odebit = dtOB.Tables("cha").Rows(0).Item(8).ToString
                        Ocredit = dtOB.Tables("cha").Rows(0).Item(9).ToString
                    End If
                    dtLL = New DataSet()
                    st = "SELECT * from L" & lno
                    adp = New OleDbDataAdapter(st, cn)
                    r = adp.Fill(dtLL, "INV")
                    ' Closing balance: the debit and credit columns 5 and 6 of every ledger row
                    ' are summed, and then the opening amounts are added. Val turns blanks into 0.
                    Dim totD As Double = 0.00
                    Dim totC As Double = 0.00
                    For a As Integer = 0 To r - 1
                        totD = totD + Val(dtLL.Tables("INV").Rows(a).Item(5).ToString)
                        totC = totC + Val(dtLL.Tables("INV").Rows(a).Item(6).ToString)
                    Next
                    totD = totD + Odebit
                    totC = totC + Ocredit
                    ' Example: opening debit 1000, ledger debits 500, credits 300 gives totD 1500,
                    ' totC 300, totB 1200.
                    Dim totB As Double = totD - totC
                    ' A positive balance goes to OpenDebit with OpenDrCr 'Cr'. Zero or a negative
                    ' balance goes to OpenCredit as its absolute value with 'Dr', so totB -400
                    ' gives OpenCredit 400. The UPDATE has no WHERE, so every LedgerPrint row
                    ' carries the same opening fields.
                    If totB > 0 Then
                        st = "update LedgerPrint set OpenDate='',OpenDrCr='Cr',OpenDebit=" & totB & ",OpenCredit=0"
                    Else
                        st = "update LedgerPrint set OpenDate='',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Math.Abs(totB)
                    End If
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                    ' The master's own opening figures are read again and, when a Ledger row
                    ' exists, overwrite the closing balance just written. The totB figures
                    ' therefore stay only when no Ledger row matches.
                    Odebit = 0.00
                    Ocredit = 0.00
                    Try
                        st = "select * from Ledger where LName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@LName", ss)
                        dtOB = New DataSet()
                        r = adp.Fill(dtOB, "cha")
                        If Not r = 0 Then
                            Dim oD As String
                            oD = dtOB.Tables("cha").Rows(0).Item(7).ToString
                            Odebit = dtOB.Tables("cha").Rows(0).Item(8).ToString
                            Ocredit = dtOB.Tables("cha").Rows(0).Item(9).ToString
                            ' Only credit gives 'Dr' with OpenCredit, and only debit gives 'Cr'
                            ' with OpenDebit. Both zero clears the label and amounts. When both
                            ' are non-zero both amounts are stored, labelled by the larger side.
                            If Odebit = 0 And Not Ocredit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Ocredit
                            ElseIf Ocredit = 0 And Not Odebit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='Cr',OpenDebit=" & Odebit & ",OpenCredit=0"
                            ElseIf Ocredit = 0 And Odebit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='',OpenDebit=0,OpenCredit=0"
                            Else
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='" & IIf(Odebit > Ocredit, "Cr", "Dr") & "',OpenDebit=" & Odebit & ",OpenCredit=" & Ocredit
                            End If
                            cmd = New OleDbCommand(st, cn)
                            ' oD, the master's column 7, fills the single ? for OpenDate.
                            cmd.Parameters.AddWithValue("@OpenDate", oD)
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        ' A failure here only shows a message. Processing continues with the
                        ' totals below for the same party.
                        MsgBox(ex.ToString)
                    End Try

                    dtLL = New DataSet()
                    ' Rows are ordered by vDate converted with cdate. stPrint is reassigned after
                    ' the loop, so the value that finally remains is the SalePrint query.
                    st = "select * from LedgerPrint order by iif(vDate='',null,cdate(vDate))"
                    stPrint = st
                    adp = New OleDbDataAdapter(st, cn)
                    r = adp.Fill(dtLL, "INV")
                    Dim totD2 As Double = 0.00
                    Dim totC2 As Double = 0.00
                    Try
                        ' Statement totals: the debit and credit columns of all rows, plus the
                        ' opening columns 13 and 14 taken from the first row only, because the
                        ' UPDATEs gave every row identical opening fields.
                        For a As Integer = 0 To r - 1
                            totD2 = totD2 + Val(dtLL.Tables("INV").Rows(a).Item(5).ToString)
                            totC2 = totC2 + Val(dtLL.Tables("INV").Rows(a).Item(6).ToString)
                        Next
                        ' With no rows, Rows(0) throws and the empty Catch keeps whatever partial
                        ' sums were reached.
                        totD2 = totD2 + Val(dtLL.Tables("INV").Rows(0).Item(13).ToString)
                        totC2 = totC2 + Val(dtLL.Tables("INV").Rows(0).Item(14).ToString)
                    Catch ex As Exception

                    End Try
                    ' Receivable net is debit minus credit. Rows debiting 500 and crediting 300
                    ' with OpenDebit 1000 give NetAmt 1500, LessAmt 300 and Amount 1200.
                    Dim nett As Double = totD2 - totC2
                    ' The totals are concatenated into the SQL text, and the row is matched by the
                    ' buyer name through the positional parameter.
                    st = "Update SalePrint set NetAmt=" & totD2 & ",LessAmt=" & totC2 & ",Amount=" & nett & " where Buyer=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Buyer", ss)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' The remark has no WHERE, so it lands on every SalePrint row, including buyers that
            ' were skipped.
            st = "update SalePrint set Remark='Statement of Rice, Bran and Others Party.'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type is set to DrCr1st and stPrint to the SalePrint query immediately before
            ' RepotPRINT is constructed. CreditNote_Click sets DrCr2nd instead.
            Type = "DrCr1st"
            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            Dim c As New RepotPRINT
            c.Show()
        Catch ex As Exception
            ' Every unhandled failure in the pipeline shows this message followed by the exception
            ' text.
            MsgBox("Already Present." & ex.ToString)
        Finally
            ' Runs on success and failure alike, leaving cn closed for the next handler.
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the payable counterpart of DebitNote_Click. Suppliers come from WheatMaster, totals
    ''' land in the OtherCharge columns, and net is credit minus debit. The ledger copy, the
    ''' opening-field stamping and the re-totalling steps are identical.
    ''' </summary>
    Private Sub CreditNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' One 'pay' row per supplier, with OtherChargeAmt set to the sum of WheatMaster
            ' Amount. Suppliers with a ledger have this replaced by ledger totals below.
            st = "insert into SalePrint(Buyer,OtherChargeAmt,BrandName) select Supplier,sum(Amount),'pay' from WheatMaster  group by Supplier"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The BrandName filter keeps only 'pay' rows. Right after the delete and insert above,
            ' those are the only rows present.
            st = "select Buyer,OtherChargeAmt from SalePrint where BrandName='pay' order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim dtCha As New DataSet()
            Dim i As Integer = adp.Fill(dtCha, "cha")
            For x As Integer = 0 To i - 1
                Dim ss As String
                ss = dtCha.Tables("cha").Rows(x).Item(0).ToString
                Dim lno As Integer
                lno = LedgerId(ss)
                ' Zero skips the supplier, leaving its WheatMaster sum untouched in
                ' OtherChargeAmt.
                If (lno = 0) Then
                Else
                    st = "delete from LedgerPrint"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                    st = "insert into LedgerPrint SELECT * from L" & lno
                    cmd = New OleDbCommand(st, cn)
                    r = cmd.ExecuteNonQuery
                    ' The placeholder row keeps an empty ledger printable, as on the receivable
                    ' side.
                    If r = 0 Then
                        st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'','','','',0,0,'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    Else
                    End If
                    Dim dtLL As New DataSet()
                    Dim Odebit As Double = 0.00
                    Dim Ocredit As Double = 0.00
                    st = "select * from Ledger where LName=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@LName", ss)
                    Dim dtOB As New DataSet()
                    r = adp.Fill(dtOB, "cha")
                    If Not r = 0 Then
                        Dim oD As String
                        oD = dtOB.Tables("cha").Rows(0).Item(7).ToString
                        Odebit = dtOB.Tables("cha").Rows(0).Item(8).ToString
                        Ocredit = dtOB.Tables("cha").Rows(0).Item(9).ToString
                    End If
                    dtLL = New DataSet()
                    st = "SELECT * from L" & lno
                    adp = New OleDbDataAdapter(st, cn)
                    r = adp.Fill(dtLL, "INV")
                    Dim totD As Double = 0.00
                    Dim totC As Double = 0.00
                    For a As Integer = 0 To r - 1
                        totD = totD + Val(dtLL.Tables("INV").Rows(a).Item(5).ToString)
                        totC = totC + Val(dtLL.Tables("INV").Rows(a).Item(6).ToString)
                    Next
                    totD = totD + Odebit
                    totC = totC + Ocredit
                    Dim totB As Double = totD - totC
                    ' The mapping is the same as in DebitNote_Click: a positive balance goes to
                    ' OpenDebit labelled 'Cr', and anything else goes to OpenCredit labelled 'Dr'.
                    If totB > 0 Then
                        st = "update LedgerPrint set OpenDate='',OpenDrCr='Cr',OpenDebit=" & totB & ",OpenCredit=0"
                    Else
                        st = "update LedgerPrint set OpenDate='',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Math.Abs(totB)
                    End If
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                    Odebit = 0.00
                    Ocredit = 0.00
                    Try
                        st = "select * from Ledger where LName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@LName", ss)
                        dtOB = New DataSet()
                        r = adp.Fill(dtOB, "cha")
                        ' When a Ledger row exists its opening figures replace the closing
                        ' balance, using the same branches as the receivable statement.
                        If Not r = 0 Then
                            Dim oD As String
                            oD = dtOB.Tables("cha").Rows(0).Item(7).ToString
                            Odebit = dtOB.Tables("cha").Rows(0).Item(8).ToString
                            Ocredit = dtOB.Tables("cha").Rows(0).Item(9).ToString
                            If Odebit = 0 And Not Ocredit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Ocredit
                            ElseIf Ocredit = 0 And Not Odebit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='Cr',OpenDebit=" & Odebit & ",OpenCredit=0"
                            ElseIf Ocredit = 0 And Odebit = 0 Then
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='',OpenDebit=0,OpenCredit=0"
                            Else
                                st = "update LedgerPrint set OpenDate=?,OpenDrCr='" & IIf(Odebit > Ocredit, "Cr", "Dr") & "',OpenDebit=" & Odebit & ",OpenCredit=" & Ocredit
                            End If
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@OpenDate", oD)
                            cmd.ExecuteNonQuery()
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try

                    dtLL = New DataSet()
                    st = "select * from LedgerPrint order by iif(vDate='',null,cdate(vDate))"
                    stPrint = st
                    adp = New OleDbDataAdapter(st, cn)
                    r = adp.Fill(dtLL, "INV")
                    Dim totD2 As Double = 0.00
                    Dim totC2 As Double = 0.00
                    Try
                        ' Debits and credits of every LedgerPrint row, plus the first row's
                        ' opening columns. Any exception, such as no rows, keeps the partial sums.
                        For a As Integer = 0 To r - 1
                            totD2 = totD2 + Val(dtLL.Tables("INV").Rows(a).Item(5).ToString)
                            totC2 = totC2 + Val(dtLL.Tables("INV").Rows(a).Item(6).ToString)
                        Next
                        totD2 = totD2 + Val(dtLL.Tables("INV").Rows(0).Item(13).ToString)
                        totC2 = totC2 + Val(dtLL.Tables("INV").Rows(0).Item(14).ToString)
                    Catch ex As Exception

                    End Try
                    ' Payable net is reversed. Credits 2000 against debits 500 give 1500, so an
                    ' amount owed to the supplier shows as positive.
                    Dim nett As Double = totC2 - totD2
                    st = "Update SalePrint set NetAmt=" & totD2 & ",LessAmt=" & totC2 & ",Amount=" & nett & " where Buyer=?"

                    ' Credit goes to OtherChargeAmt, debit to OtherChargeAmt2 and net to
                    ' NetAmount. The row is limited to this supplier's 'pay' row.
                    st = "Update SalePrint set OtherChargeAmt=" & totC2 & ",OtherChargeAmt2=" & totD2 & ",NetAmount=" & nett & " where Buyer=? and BrandName='pay'"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Buyer", ss)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Applied to all SalePrint rows, because the table holds only this statement.
            st = "update SalePrint set Remark='Statement of Paddy Party.'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type DrCr2nd and the SalePrint query are left in place for RepotPRINT, in the same
            ' way as the receivable statement.
            Type = "DrCr2nd"
            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            Dim c As New RepotPRINT
            c.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub DailySheetToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailySheetToolStripMenuItem1.Click
        Dim c As New DailySheet
        c.Show()
    End Sub

    Private Sub Button74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button74.Click
        ' CommonExp_Load is called directly with this button's sender and e before the caption,
        ' title and label are set to Commission and rd11/rd22 are hidden.
        Dim c As New CommonExp
        c.CommonExp_Load(sender, e)
        c.Text = "Commission"
        c.ti.Text = "Commission"
        c.lna.Text = "Commission"
        c.rd11.Visible = False
        c.rd22.Visible = False
        ' MsgBox is modal, so the Commission form appears only after the prompt is dismissed.
        MsgBox("Click on 'Credit-Radio Button'")
        c.Show()
    End Sub

    Private Sub Button75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button75.Click
        ' PayToParty is loaded, its remark is fixed to Freight Paid and locked, and rd33 and refr
        ' are hidden. Button76 differs only in the remark text.
        Dim c As New PayToParty
        c.CommonExp_Load(sender, e)
        c.Text = "Payment To Party"
        c.ti.Text = "Payment To Party"
        c.lna.Text = ""
        c.rd33.Visible = False
        c.rema.Text = "Freight Paid"
        c.rema.Enabled = False
        c.refr.Visible = False
        c.Show()
    End Sub

    Private Sub Button76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button76.Click
        Dim c As New PayToParty
        c.CommonExp_Load(sender, e)
        c.Text = "Payment To Party"
        c.ti.Text = "Payment To Party"
        c.lna.Text = ""
        c.rd33.Visible = False
        ' The locked remark is what separates unloading-charge payments from freight payments on
        ' the same form.
        c.rema.Text = "Unloading Charges"
        c.rema.Enabled = False
        c.refr.Visible = False
        c.Show()
    End Sub

    Private Sub CreditNoteRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditNoteRegisterToolStripMenuItem.Click

        Dim c As New CreditNoteReg
        c.Show()
    End Sub

    Private Sub DebitNoteRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebitNoteRegisterToolStripMenuItem.Click

        Dim c As New DebitNoteReg
        c.Show()
    End Sub

    Private Sub SalesRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesRegisterToolStripMenuItem.Click
        Dim c As New DashBoardSelect
        c.Show()
    End Sub

    Private Sub PurchaseRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseRegisterToolStripMenuItem.Click

        Dim c As New PurchaseRegist
        c.Show()
    End Sub

    Private Sub BillsReceivableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillsReceivableToolStripMenuItem.Click

        Dim c As New DueRece
        c.Show()
    End Sub

    Private Sub BillsPayableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillsPayableToolStripMenuItem.Click

        Dim c As New DuePay
        c.Show()
    End Sub

    Private Sub Button83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button83.Click

        Dim c As New BankDepositAttaParty
        c.Show()
    End Sub

    Private Sub Button82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button82.Click
        Dim c As New PayToPartyWheat
        c.Show()
    End Sub

    Private Sub Button80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button80.Click
        ' One VehicleExpense form serves three expense heads. Only its caption, title and lna
        ' label change between Button80, Button79 and Button81.
        Dim c As New VehicleExpense
        c.Text = "Vehicle Fuel Expenses"
        c.ti.Text = "Vehicle Fuel Expenses"
        c.lna.Text = "Vehicle Fuel Expenses"
        c.Show()
    End Sub

    Private Sub Button79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button79.Click
        Dim c As New VehicleExpense
        c.Text = "Driver Khoraki Expenses"
        c.ti.Text = "Driver Khoraki Expenses"
        c.lna.Text = "Driver Khoraki Expenses"
        c.Show()
    End Sub

    Private Sub Button81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button81.Click
        Dim c As New VehicleExpense
        c.Text = "Vehicle Repairs & Maintanence"
        ' The title label uses && because a single & in Label text marks a mnemonic and is not
        ' displayed. The form caption and lna use a single &.
        c.ti.Text = "Vehicle Repairs && Maintanence"
        c.lna.Text = "Vehicle Repairs & Maintanence"
        c.Show()
    End Sub

    Private Sub Button77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button77.Click
        ' The payTo list is filled from WorkerLabour column 3 by position, in WName order. cn is
        ' not opened here; OleDbDataAdapter.Fill opens a closed connection and closes it again.
        Dim c As New WorkerSalary
        c.Text = "Labour Salary"
        c.ti.Text = "Labour Salary"
        c.lna.Text = "Labour Salary"
        st = "Select * from WorkerLabour order by WName"
        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet()
        r = adp.Fill(dsDepo, "cha")
        ' With no workers r is 0, so the loop adds nothing and payTo opens empty.
        For b As Integer = 0 To r - 1
            c.payTo.Items.Add(dsDepo.Tables("cha").Rows(b).Item(3).ToString)
        Next
        c.Show()
    End Sub

    Private Sub Button78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button78.Click
        ' Same pattern as the labour salary form, but the names come from WorkerDriver.
        Dim c As New WorkerSalary
        c.Text = "Driver Salary"
        c.ti.Text = "Driver Salary"
        c.lna.Text = "Driver Salary"
        st = "Select * from WorkerDriver order by WName"
        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet()
        r = adp.Fill(dsDepo, "cha")
        For b As Integer = 0 To r - 1
            c.payTo.Items.Add(dsDepo.Tables("cha").Rows(b).Item(3).ToString)
        Next
        c.Show()
    End Sub

    Private Sub Button84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button84.Click
        ' Same WorkerSalary form, with names drawn from WorkerSales for salesman expenses.
        Dim c As New WorkerSalary
        c.Text = "Salesman Expenses"
        c.ti.Text = "Salesman Expenses"
        c.lna.Text = "Salesman Expenses"
        st = "Select * from WorkerSales order by WName"
        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet()
        r = adp.Fill(dsDepo, "cha")
        For b As Integer = 0 To r - 1
            c.payTo.Items.Add(dsDepo.Tables("cha").Rows(b).Item(3).ToString)
        Next
        c.Show()
    End Sub

    Private Sub StaffEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffEntryToolStripMenuItem1.Click
        Dim c As New WorkerStaff
        c.Show()
    End Sub

    Private Sub DriverEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriverEntryToolStripMenuItem1.Click
        Dim c As New WorkerDriver
        c.Show()
    End Sub

    Private Sub LabourEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabourEntryToolStripMenuItem1.Click
        Dim c As New WorkerLabour
        c.Show()
    End Sub

    Private Sub SalesmanEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesmanEntryToolStripMenuItem1.Click
        Dim c As New WorkerSalesman
        c.Show()
    End Sub

    Private Sub Button87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button87.Click
        Dim c As New Adjustment
        c.Show()
    End Sub

    Private Sub Button88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button88.Click
        Dim c As New SaleOrderTruck
        c.Show()
    End Sub

    Private Sub Button89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button89.Click
        Dim c As New SaleOthersAttaGSTReturn
        c.Show()
    End Sub

    Private Sub Button73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button73.Click
        Dim c As New SaleOtherReturn
        c.Show()
    End Sub

    Private Sub MonthwiseExpensesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthwiseExpensesToolStripMenuItem.Click
        Dim c As New ExpenseReport
        c.Show()
    End Sub

    Private Sub Button56_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        Dim c As New SaleOthersAttaGST
        c.Show()
    End Sub

    Private Sub Button70_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button70.Click
        Dim c As New SetOpeningMilk
        c.Show()
    End Sub

    Private Sub Button85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button85.Click
        Dim c As New MilkReceive
        c.Show()
    End Sub

    Private Sub Button91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button91.Click
        Dim c As New MilkPurchase
        c.Show()
    End Sub

    Private Sub Button92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button92.Click
        ' The lna list offers ledger names, column 1 by position, of every Ledger row whose
        ' HeadType is 'BMC', in Lname order.
        Dim c As New BmcExpense
        st = "Select * from ledger where HeadType='BMC' order by Lname"
        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet()
        r = adp.Fill(dsDepo, "cha")
        ' dsDepo is shared with the salary handlers and replaced on every click, so each form gets
        ' a fresh list.
        For b As Integer = 0 To r - 1
            c.lna.Items.Add(dsDepo.Tables("cha").Rows(b).Item(1).ToString)
        Next
        c.Show()
    End Sub

    Private Sub Button94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button94.Click
        Dim c As New StockRegMilk
        c.Show()
    End Sub

    Private Sub Button93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button93.Click
        Dim c As New MilkStoreFlus
        c.Show()
    End Sub

End Class
