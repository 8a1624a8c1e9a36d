' Maintains the Ledger table and the voucher tables named L followed by a ledger's IDno, and shows
' their rows in the grid dg1 with the row count in co. Pick lists are refilled from Ledger or
' Voucher when clicked, mostly through fillList and getTable, while writes go through exe or
' inline commands on the shared connection cn. The write handlers open cn when it is closed and
' close it in Finally. The form-wide st, adp, cmd, r and ds1 are shared by all handlers, which set
' them afresh rather than relying on earlier values. flds maps controls to Ledger's column
' positions, and showLedger, saveLedger and Button1 depend on that order.
Namespace Global.StoreApp2425
Partial Public Class LedgerEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Builds a balance listing for the group in grp. LedgerPrint is emptied, then each ledger of
    ''' the group gets one row with its opening debit and credit, the sums of Debit and Credit from
    ''' its L table, and closing values of opening plus movement. For example, opening debit 100 and
    ''' credit 0, with L rows debiting 50 and crediting 30, gives CloseDebit 150, CloseCredit 30 and
    ''' a Balance of 120 in the final query.
    ''' </summary>
    Private Sub grpBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpBal.Click

        Try
            ' The check sits inside Try, so Exit Sub still passes through Finally, which closes
            ' cn.
            If grp.Text = "" Then
                MsgBox("Select Group  Name.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' LedgerPrint is shared scratch output for this report and Button11's. It is cleared
            ' first so that rows from an earlier group or head do not remain.
            st = "delete from LedgerPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The rows are ordered by LName, and the vNo written later is the 1-based row
            ' position. Ledgers are therefore numbered alphabetically within the group, and
            ' skipped ledgers still use up a number.
            st = "select * from Ledger where gName=? order by LName"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", grp.Text)
            Dim ds As New DataSet
            Dim i, c As Integer
            Dim groupName, ledgerName As String
            Dim ledgerType As String
            i = adp.Fill(ds, "cha")
            For index As Integer = 0 To i - 1
                ' Columns are read by position, following flds: 1 is LName, 2 the group and 3 the
                ' nature text.
                ledgerName = ds.Tables("cha").Rows(index).Item(1).ToString
                groupName = ds.Tables("cha").Rows(index).Item(2).ToString
                ledgerType = ds.Tables("cha").Rows(index).Item(3).ToString
                ' A zero from LedgerId means no ledger was found, and no LedgerPrint row is
                ' written.
                c = LedgerId(ledgerName)
                If c = 0 Then
                Else
                    Dim ds2 As New DataSet
                    Dim opD, opC As Double
                    ' openDate is the ledger's OpenDate text. The grid code after the loop refers
                    ' to the form's dg1.
                    Dim openDate As String
                    opD = 0
                    opC = 0
                    openDate = ""
                    ' The same ledger is read again by name to get its opening values; if no row
                    ' comes back, GoTo l2 moves on to the next ledger.
                    st = "select * from Ledger where LName=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", ledgerName)
                    Dim ds3 As New DataSet

                    r = adp.Fill(ds3, "cha")
                    If r = 0 Then
                        GoTo l2
                    End If
                    ' Columns 7, 8 and 9 are the opening date, debit and credit, in the flds
                    ' order. Val reads the leading number of the text and gives 0 for blank text.
                    openDate = ds3.Tables("cha").Rows(0).Item(7).ToString
                    opD = Val(ds3.Tables("cha").Rows(0).Item(8).ToString)
                    opC = Val(ds3.Tables("cha").Rows(0).Item(9).ToString)

                    Dim dg, Cg As Double
                    dg = 0
                    Cg = 0
                    ds2 = New DataSet
                    Try

                        ' The table name is built from the ledger's id. A ledger whose L table has
                        ' no rows or cannot be read is skipped by GoTo l2, so it gets no
                        ' LedgerPrint row even when it has opening amounts.
                        st = "SELECT * from L" & c
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        r = adp.Fill(ds2, "INV")
                        If r = 0 Then
                            GoTo l2
                        End If
                        For index1 As Integer = 0 To r - 1
                            ' Positions 5 and 6 are Debit and Credit in the layout that newTable
                            ' creates.
                            dg += Val(ds2.Tables("INV").Rows(index1).Item(5).ToString)
                            Cg += Val(ds2.Tables("INV").Rows(index1).Item(6).ToString)
                        Next
                    Catch ex As Exception

                        GoTo l2
                    End Try

                    ' The numeric totals are joined into the SQL text, while the four text values
                    ' go in as ? parameters. OleDb binds these by position, so the AddWithValue
                    ' calls below must stay in column order.
                    st = "insert into LedgerPrint(Lname,vType,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,vNo) values(?,?,?,?," & opD & "," & opC & "," & dg & "," & Cg & "," & opD + dg & "," & opC + Cg & "," & index + 1 & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ledgerName)
                    cmd.Parameters.AddWithValue("?", groupName)
                    cmd.Parameters.AddWithValue("?", ledgerType)
                    cmd.Parameters.AddWithValue("?", openDate)
                    cmd.ExecuteNonQuery()
                End If
' Every skip jumps to l2. It sits just before Next, so the loop carries on with the next ledger.
l2:
            Next
            ds1 = New DataSet
            ' Balance is CloseDebit minus CloseCredit, so a positive value is a net debit.
            st = "select Lname as Ledger,vType as GroupName,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,(CloseDebit-CloseCredit) as Balance  from LedgerPrint order by Lname"
            ' The grid is pointed at the new, empty DataSet before the fill. DataMember then
            ' selects the filled table, and co shows how many rows it has.
            dg1.DataSource = ds1
            adp = New OleDb.OleDbDataAdapter(st, cn)

            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Changes the voucher type of voucher vno in each table named in tables. A table whose update
    ''' throws is passed over silently. Success is reported if at least one update ran without an
    ''' error, even if that update matched no rows.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If MessageBox.Show("Confirm Update The Entry?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' This check runs inside Try, so its Exit Sub still reaches Finally and closes cn.
            If vty.Text = "" Then
                MsgBox("'Voucher Type' is empty.")
                Exit Sub
            End If

            Dim ok As Boolean = False
            For i As Integer = 0 To tables.Length - 1 'my table is refered by a string array
                Try
                    st = "Update " & tables(i) & " set vType=? where VNo=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", vty.Text)
                    cmd.Parameters.AddWithValue("?", Val(vno.Text))
                    cmd.ExecuteNonQuery()
                    ok = True

                Catch ex As Exception

                End Try
            Next
            If ok Then
                MsgBox("'Voucher Type' Updated Successfully.")
            Else
                MsgBox("'Voucher Type' Not Updated.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the voucher numbers for the chosen date by comparing vDate with the picker's
    ''' displayed text.
    ''' </summary>
    Private Sub vdat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vdat.ValueChanged
        Try
            ' The local st shadows the form-wide st, which stays untouched here.
            Dim st As String
            st = "select vNo from Voucher where vDate=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", vdat.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            vno.Items.Clear()
            For i As Integer = 0 To r - 1
                vno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets OpenDate on every Ledger row to dp1's text, because the statement has no WHERE clause.
    ''' Unlike Button7, it leaves the opening amounts as they are.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If MessageBox.Show("Confirm Update Ledger?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "update  Ledger  set OpenDate=?"
            MsgBox(st)
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Ledger Updated.")
        Catch ex As Exception
            MsgBox("Wrong Data Input." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Lists the distinct values of Ledger's name column, the head names, for lna.
    ''' </summary>
    Private Sub lna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lna.Click
        Try
            Dim st As String
            st = "select distinct name from Ledger order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            lna.Items.Clear()
            For i As Integer = 0 To r - 1
                lna.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Sub

    Private Sub lna_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lna.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Shows every Ledger row whose head is lna's text. Without a Try block, a failing query raises
    ''' an exception to the caller.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If lna.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        st = "select * from Ledger where name=? order by LName"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lna.Text)
        Dim ds As New DataSet

        dg1.DataSource = ds
        r = adp.Fill(ds, "cha")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "cha"
    End Sub

    ''' <summary>
    ''' Produces the same balance listing as grpBal_Click, but selects ledgers by head name. The
    ''' head name is read from position 5 and stored in LedgerPrint's vType column, which the final
    ''' query labels HeadName.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click
        Try
            If lna.Text = "" Then
                MsgBox("Select Head  Name.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from LedgerPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Ledger where name=? order by LName"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", lna.Text)
            Dim ds As New DataSet
            Dim i, c As Integer
            Dim headName, ledgerName As String
            Dim ledgerType As String
            i = adp.Fill(ds, "cha")
            For index As Integer = 0 To i - 1
                ledgerName = ds.Tables("cha").Rows(index).Item(1).ToString
                ' Column 5 is the head name, the field lna in flds.
                headName = ds.Tables("cha").Rows(index).Item(5).ToString
                ledgerType = ds.Tables("cha").Rows(index).Item(3).ToString
                c = LedgerId(ledgerName)
                If c = 0 Then

                Else
                    Dim ds2 As New DataSet
                    Dim opD, opC As Double
                    Dim openDate As String
                    opD = 0
                    opC = 0
                    openDate = ""
                    st = "select * from Ledger where LName=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", ledgerName)
                    Dim ds3 As New DataSet

                    r = adp.Fill(ds3, "cha")
                    If r = 0 Then
                        GoTo l2
                    End If
                    openDate = ds3.Tables("cha").Rows(0).Item(7).ToString
                    opD = Val(ds3.Tables("cha").Rows(0).Item(8).ToString)
                    opC = Val(ds3.Tables("cha").Rows(0).Item(9).ToString)

                    Dim dg, Cg As Double
                    dg = 0
                    Cg = 0
                    ds2 = New DataSet
                    Try

                        st = "SELECT * from L" & c
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        r = adp.Fill(ds2, "INV")
                        If r = 0 Then
                            GoTo l2
                        End If
                        For index1 As Integer = 0 To r - 1
                            dg += Val(ds2.Tables("INV").Rows(index1).Item(5).ToString)
                            Cg += Val(ds2.Tables("INV").Rows(index1).Item(6).ToString)
                        Next
                    Catch ex As Exception

                        GoTo l2
                    End Try

                    ' The parameters are bound by position, so headName fills vType.
                    st = "insert into LedgerPrint(Lname,vType,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,vNo) values(?,?,?,?," & opD & "," & opC & "," & dg & "," & Cg & "," & opD + dg & "," & opC + Cg & "," & index + 1 & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ledgerName)
                    cmd.Parameters.AddWithValue("?", headName)
                    cmd.Parameters.AddWithValue("?", ledgerType)
                    cmd.Parameters.AddWithValue("?", openDate)
                    cmd.ExecuteNonQuery()
                End If
l2:
            Next
            ds1 = New DataSet
            st = "select Lname as Ledger,vType as HeadName,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,(CloseDebit-CloseCredit) as Balance  from LedgerPrint order by Lname"
            dg1.DataSource = ds1
            adp = New OleDb.OleDbDataAdapter(st, cn)

            r = adp.Fill(ds1, "INV")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "INV"
        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Matches the group to a ledger nature: exact text for the two sundry groups, and substring
    ''' checks for expense and income groups. buyerSet is shown only for Sundry Debtors, and any
    ''' other group leaves the radio choice unchanged.
    ''' </summary>
    Private Sub grp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp.TextChanged
        If grp.Text = "Sundry Creditors" Then
            buyerSet.Visible = False
            rLi.Checked = True
        ElseIf grp.Text = "Sundry Debtors" Then
            buyerSet.Visible = True
            rAs.Checked = True
        ElseIf grp.Text.Contains("Expenses") Then
            buyerSet.Visible = False
            rEx.Checked = True
        ElseIf grp.Text.Contains("Incomes") Then
            buyerSet.Visible = False
            rIn.Checked = True
        Else
            buyerSet.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens a SaleOtherSetting window with the current ledger name and address filled in.
    ''' </summary>
    Private Sub buyerSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buyerSet.Click
        Dim b As New SaleOtherSetting
        b.bNam.Text = leg.Text
        b.bAdd.Text = ladd.Text
        b.Show()
    End Sub
    ''' <summary>
    ''' Fills the route list from the distinct Route values, reusing the form's ds1.
    ''' </summary>
    Private Sub rou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rou.Click
        st = "select distinct Route from Ledger order by Route"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        rou.Items.Clear()
        For i As Integer = 0 To r - 1
            rou.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub rou_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rou.SelectedIndexChanged

    End Sub
    Private Sub legTy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles legTy.Click
        st = "select distinct HeadType from Ledger order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        legTy.Items.Clear()
        For i As Integer = 0 To r - 1
            legTy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub legTy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles legTy.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Lists only Sundry Creditors ledgers whose HeadType is BMC, as choices for the bmc field.
    ''' </summary>
    Private Sub bmc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmc.Click
        st = "select Lname from Ledger where gname='Sundry Creditors' and HeadType='BMC' order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bmc.Items.Clear()
        For i As Integer = 0 To r - 1
            bmc.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub bmc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmc.SelectedIndexChanged

    End Sub
    Private Sub code_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles code.Click
        st = "select distinct StateCode from Ledger order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        code.Items.Clear()
        For i As Integer = 0 To r - 1
            code.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles code.SelectedIndexChanged

    End Sub
    Private Sub state_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles state.Click
        st = "select distinct State from Ledger order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        state.Items.Clear()
        For i As Integer = 0 To r - 1
            state.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub state_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles state.SelectedIndexChanged

    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click

    End Sub

    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click

    End Sub

    ''' <summary>
    ''' Shows the L table for the id in idno, ordered by voucher date converted with cdate and then
    ''' by voucher number. The digit check allows only digits to be joined into the table name.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click
        If Not idno.Text.All(AddressOf Char.IsDigit) Then
            Exit Sub
        End If
        st = "select * from L" & idno.Text & " order by cdate(VDate),VNo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        dg1.DataSource = ds
        r = adp.Fill(ds, "cha")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "cha"
    End Sub

    ''' <summary>
    ''' Fills the ledger-name and group pick lists. Button1 calls this again after it clears the
    ''' fields.
    ''' </summary>
    Private Sub LedgerEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        leg_Click(sender, e)
        grp_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rows of st with its ? values, on cn (Fill opens and closes it when closed).
    ''' </summary>
    Private Function getTable(ByVal st As String, ByVal ParamArray v() As Object) As DataTable
        ' OleDb binds ? markers by position, so v must list its values in the order the markers
        ' appear. The result table is always named cha.
        adp = New OleDb.OleDbDataAdapter(st, cn)
        For Each x In v
            adp.SelectCommand.Parameters.AddWithValue("?", x)
        Next
        Dim ds As New DataSet
        adp.Fill(ds, "cha")
        Return ds.Tables("cha")
    End Function

    ''' <summary>
    ''' Runs a non-query with v bound to the ? markers in order and returns the affected row count.
    ''' ExecuteNonQuery needs an open connection, so callers open cn first.
    ''' </summary>
    Private Function exe(ByVal st As String, ByVal ParamArray v() As Object) As Integer
        cmd = New OleDb.OleDbCommand(st, cn)
        For Each x In v
            cmd.Parameters.AddWithValue("?", x)
        Next
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Refills a pick list from the first column of st; a combo box keeps the text it holds, so
    ''' the presets a caller sets before Show stay.
    ''' </summary>
    Private Sub fillList(ByVal c As Object, ByVal st As String, ByVal ParamArray v() As Object)
        ' c is typed Object and used late bound, so any control with Text and Items works here,
        ' combo box or list.
        Dim tx As String = c.Text
        c.Items.Clear()
        For Each rw As DataRow In getTable(st, v).Rows
            c.Items.Add(rw(0).ToString)
        Next
        If TypeOf c Is ComboBox Then c.Text = tx
    End Sub

    Private Sub leg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles leg.Click
        fillList(leg, "select LName from Ledger order by LName")
    End Sub
    Private Sub grp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp.Click
        fillList(grp, "select distinct gName from Ledger order by 1")
    End Sub
    Private Sub idno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles idno.Click
        fillList(idno, "select IDno from Ledger order by IDno")
    End Sub
    Private Sub ladd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ladd.Click
        fillList(ladd, "select distinct Address from Ledger order by 1")
    End Sub
    Private Sub vno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles vno.Click
        ' Fills the same list as vdat_ValueChanged, but sorted and with the typed voucher number
        ' kept.
        fillList(vno, "select vNo from Voucher where vDate=? order by vNo", vdat.Text)
    End Sub
    Private Sub grpL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpL.Click
        ' Fills legL with the chosen group's ledgers; picking one of them shows it through
        ' leg_SelectedIndexChanged.
        fillList(legL, "select LName from Ledger where gName=? order by LName", grpL.Text)
    End Sub
    ''' <summary>
    ''' Fills both filter lists with every group and ledger, then makes them and their labels
    ''' visible.
    ''' </summary>
    Private Sub showall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles showall.Click
        fillList(grpL, "select distinct gName from Ledger order by 1")
        fillList(legL, "select LName from Ledger order by LName")
        grpL.Visible = True : legL.Visible = True : Label1.Visible = True : Label7.Visible = True
    End Sub

    ''' <summary>
    ''' A shared empty handler for events that need no action.
    ''' </summary>
    Private Sub none(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter, grp.SelectedIndexChanged, ladd.SelectedIndexChanged, vno.SelectedIndexChanged, rAs.CheckedChanged, rAs.Click, rCas.CheckedChanged, rEx.CheckedChanged, rEx.Click, rIn.CheckedChanged, rIn.Click, rLi.CheckedChanged, rLi.Click
    End Sub

    ''' <summary>
    ''' The fields in Ledger's column order; Nothing where no field holds the column (3 is the
    ''' nature radio button, 10 UnderSalesman).
    ''' </summary>
    Private Function flds() As Control()
        ' Index i of this array is column i of Ledger. It has 28 entries, 0 to 27, which are the
        ' bounds used by showLedger and saveLedger.
        Return New Control() {idno, leg, grp, Nothing, legTy, lna, ladd, opDat, opDr, opCr, Nothing, bmc, Mob, Pan, email, gstNo, state, code, crt, can, climit, rou, fss, cin, rema, dlic, Aadhaar, blimit}
    End Function

    ''' <summary>
    ''' Loads the first Ledger row named ln into the fields by column position. Afterwards, the
    ''' nature radio button whose caption equals column 3 is checked.
    ''' </summary>
    Private Sub showLedger(ByVal ln As String)
        Dim tb As DataTable = getTable("select * from Ledger where LName=?", ln)
        If tb.Rows.Count = 0 Then Exit Sub
        Dim f() As Control = flds()
        For i As Integer = 0 To 27
            Try
                ' A field that rejects its value is left as it was, so the remaining fields still
                ' load.
                If f(i) IsNot Nothing Then f(i).Text = tb.Rows(0)(i).ToString
            Catch ex As Exception
            End Try
        Next
        ' If no caption matches, the radio buttons keep their previous state.
        For Each b As RadioButton In {rAs, rLi, rIn, rEx}
            If b.Text = tb.Rows(0)(3).ToString Then b.Checked = True
        Next
    End Sub

    Private Sub leg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles leg.SelectedIndexChanged, legL.SelectedIndexChanged
        ' Serves both leg and legL; sender is read late bound to get the chosen name.
        showLedger(sender.Text)
    End Sub

    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dg1.CellClick, dg1.CellContentClick
        ' Only grids of Ledger rows have an IDno column, so clicks on voucher or LedgerPrint grids
        ' are ignored. Header clicks are ignored too, because their RowIndex is -1.
        If e.RowIndex < 0 OrElse Not dg1.Columns.Contains("IDno") Then Exit Sub
        showLedger(dg1.Rows(e.RowIndex).Cells("LName").Value.ToString)
        updat.Visible = True : remov.Visible = True
    End Sub

    ''' <summary>
    ''' Inserts the fields as Ledger row id, in the column order the readers use.
    ''' </summary>
    Private Sub saveLedger(ByVal id As Integer)
        Dim f() As Control = flds()
        ' v holds one value per Ledger column. Columns 8, 9, 18, 19, 20 and 27 go through Val, so
        ' for example blank credit-limit text is stored as 0.
        Dim v(27) As Object
        For i As Integer = 0 To 27
            v(i) = If(f(i) Is Nothing, "", f(i).Text)
            If Array.IndexOf({8, 9, 18, 19, 20, 27}, i) >= 0 Then v(i) = Val(v(i))
        Next
        ' Column 0 takes the id passed in rather than idno's text, so creat can assign a fresh
        ' number.
        v(0) = id
        For Each b As RadioButton In {rAs, rLi, rIn, rEx}
            ' Column 3 keeps the empty text from flds when no nature button is checked.
            If b.Checked Then v(3) = b.Text
        Next
        ' Space(27), with each space replaced by a comma and a marker, adds 27 markers after the
        ' first, 28 in all. Passing v as an array fills the ParamArray directly.
        exe("insert into Ledger values(?" & Replace(Space(27), " ", ",?") & ")", v)
    End Sub

    Private Sub newTable(ByVal id As String)
        ' Debit and Credit sit at positions 5 and 6, where the balance and total code reads them.
        ' Creating a table that already exists throws, and the error reaches the caller's Catch.
        exe("Create table L" & id & "(vNo number primary key,vDate Text,DrCr Text,Lname Text,vType Text,Debit Number,Credit Number,Remark Text)")
    End Sub

    ''' <summary>
    ''' Adds a new ledger. It rejects a blank name or group and any name LedgerId already finds,
    ''' then writes the Ledger row, creates its L table and calls loadTables.
    ''' </summary>
    Private Sub creat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles creat.Click
        If leg.Text = "" Or grp.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If LedgerId(leg.Text) <> 0 Then
                MsgBox("Ledger Already Present.")
                Exit Sub
            End If
            ' The new id is the largest IDno plus one; for example, existing ids 1, 2 and 7 give
            ' 8.
            Dim id As Integer = Val(getTable("select max(IDno) from Ledger").Rows(0)(0).ToString) + 1
            saveLedger(id)
            newTable(id)
            loadTables()
            idno.Text = id
            MsgBox("Ledger Saved.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the ledger numbered idno by deleting its row and inserting the current fields. If
    ''' the delete removes no row, the insert is not attempted.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The row is written again under its own IDno, so its L table stays.
            If leg.Text = "" OrElse exe("delete from Ledger where IDno=?", Val(idno.Text)) = 0 Then
                MsgBox("Select Ledger Correctly.")
                Exit Sub
            End If
            saveLedger(Val(idno.Text))
            MsgBox("Ledger Updated.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub remov_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles remov.Click
        ' The id comes from looking up leg's text, not from idno.
        Dim id As Integer = LedgerId(leg.Text)
        If id = 0 Then
            MsgBox("Select Ledger Correctly.")
            Exit Sub
        End If
        If MessageBox.Show("Confirm Delete Ledger?", "Delete", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Removes its vouchers from every L table, then drops its own.
            Call New SetOpeningProduct().deleteLedger(id)
            exe("delete from Ledger where IDno=?", id)
            loadTables()
            MsgBox("Ledger Deleted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Create Table, Make empty Table and Remove Table act on L(idno).
    ''' </summary>
    Private Sub crea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles crea.Click, makEmpty.Click, remove.Click
        ' All is true for an empty string, so empty text is rejected separately before the digits
        ' are joined into the table name.
        If idno.Text = "" Or Not idno.Text.All(AddressOf Char.IsDigit) Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If sender Is crea Then
                newTable(idno.Text)
            Else
                ' makEmpty deletes every row of the table and keeps it; remove drops the table
                ' itself.
                exe(If(sender Is makEmpty, "delete from L", "Drop Table L") & idno.Text)
            End If
            MsgBox("Done")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes the voucher vno (Button4) or every voucher dated vdat (Button2) from every L table.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click, Button2.Click
        If MessageBox.Show("Confirm Remove The Voucher?", "Remove", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Button4 removes only the voucher numbered in vno, through
            ' SetOpeningProduct.deleteVoucher.
            If sender Is Button4 Then
                Call New SetOpeningProduct().deleteVoucher(Val(vno.Text))
            Else
                ' ok turns true once any table's delete runs without an error, the same rule
                ' Button8 uses. With no Catch on the outer Try, other errors leave after Finally
                ' closes cn.
                Dim ok As Boolean = False
                For Each tb As String In tables
                    Try
                        exe("delete from " & tb & " where vDate=?", vdat.Text)
                        ok = True
                    Catch ex As Exception
                    End Try
                Next
                If Not ok Then MsgBox("Voucher Not Removed.") : Exit Sub
            End If
            MsgBox("Voucher Removed.")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists in lb1 the ledgers whose L table holds voucher vno, querying each ledger's table in
    ''' turn. A ledger whose table cannot be read is skipped.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        lb1.Items.Clear()
        For Each rw As DataRow In getTable("select IDno,LName from Ledger order by LName").Rows
            Try
                If getTable("select vNo from L" & rw(0) & " where vNo=?", Val(vno.Text)).Rows.Count > 0 Then lb1.Items.Add(rw(1).ToString)
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Voucher numbers that no L table holds any more.
        st = "delete from Voucher where vNo not in (select -1"
        ' Seeding the list with select -1 keeps the subquery valid even when tables is empty. For
        ' two names A and B, the text ends in "(select -1 union select vNo from A union select vNo
        ' from B)".
        For Each tb As String In tables
            st &= " union select vNo from " & tb
        Next
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The message shows the number of rows deleted, as returned by exe.
            MsgBox(exe(st & ")") & " Unused Voucher Removed.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        If MessageBox.Show("Confirm Update Ledger?", "Update", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Resets every ledger's opening date to dp1 and sets both opening amounts to zero.
            exe("update Ledger set OpenDate=?,OpenDebit=0,OpenCredit=0", dp1.Text)
            MsgBox(" Successfully Ledger Updated.")
        Catch ex As Exception
            MsgBox("Wrong Data Input." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the table directly to dg1 and puts its row count in co. The result is held in the
    ''' function's own name and returned.
    ''' </summary>
    Private Function showGrid(ByVal st As String, ByVal ParamArray v() As Object) As DataTable
        showGrid = getTable(st, v)
        dg1.DataSource = showGrid
        co.Text = showGrid.Rows.Count
    End Function

    Private Sub grpBased_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpBased.Click
        If grp.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        showGrid("select * from Ledger where gName=? order by LName", grp.Text)
    End Sub

    ''' <summary>
    ''' Shows the voucher rows of st in dg1 with the Debit and Credit totals.
    ''' </summary>
    Private Sub dispVoucher(ByVal st As String)
        Dim d, c As Double
        For Each rw As DataRow In showGrid(st).Rows
            ' Positions 5 and 6 are Debit and Credit in the L table layout; Val gives 0 for blank
            ' cells.
            d += Val(rw(5).ToString)
            c += Val(rw(6).ToString)
        Next
        totD.Text = d
        totc.Text = c
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        For Each c As Control In flds()
            ' The Nothing entries in flds fail both TypeOf tests, so they are skipped.
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Text = ""
        Next
        ' The state and code fields are preset to fixed defaults after the clear.
        state.Text = "West Bengal" : code.Text = "19"
        dg1.DataSource = Nothing
        LedgerEntry_Load(sender, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists each selected cell and adds up their values. 0 plus the cell text converts the text to
    ''' Double, so two cells holding 2 and 3.5 give "Total:(2) = 5.50000". A cell that does not
    ''' convert ends in the Invalid Data message, and no window is shown.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim tx As String = "", s As Double, n As Integer
        Try
            For Each c As DataGridViewCell In dg1.SelectedCells
                n += 1
                tx &= "Item " & n & " : " & c.Value.ToString & Environment.NewLine
                s += 0 + c.Value.ToString
            Next
            Dim sd As New Sum_Display
            sd.t1.Text = tx & "Total:(" & n & ") = " & Format(s, "0.00000")
            sd.Text = "Selected Cells Values."
            sd.Show()
        Catch
            MsgBox("Invalid Data.")
        End Try
    End Sub

    ''' <summary>
    ''' Copies dg1 into a new Excel workbook through Office interop, saves it as report.xls under
    ''' the current directory, and then opens that file in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            xlApp = New Microsoft.Office.Interop.Excel.Application
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet = xlApp.Workbooks.Add(System.Reflection.Missing.Value).Sheets("sheet1")
            For j As Integer = 0 To dg1.ColumnCount - 1
                Dim h As String = dg1.Columns(j).HeaderText
                ws.Cells(1, j + 1) = h
                ' Date and code columns go in as text.
                For i As Integer = 0 To dg1.RowCount - 2
                    ws.Cells(i + 2, j + 1) = If(h.ToLower.Contains("dat") Or h.ToLower.Contains("code"), "'", "") & dg1(j, i).Value.ToString
                Next
            Next
            ws.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlApp.Quit()
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' Alerts are turned off before Quit so that Excel does not ask to save the unsaved
            ' workbook.
            If xlApp IsNot Nothing Then xlApp.DisplayAlerts = False : xlApp.Quit()
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
