Namespace Global.StoreApp2425
Partial Public Class LedgerEntry
    Inherits System.Windows.Forms.Form
    Private Sub grpBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpBal.Click

        ' Rebuilds the LedgerPrint table with one row per ledger in the chosen group, then shows
        ' it in the grid. The connection is closed in Finally on every path, including the early
        ' exits.
        Try
            If grp.Text = "" Then
                MsgBox("Select Group  Name.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' LedgerPrint is emptied first so the grid shows only this group. Any earlier group or
            ' head summary is lost.
            st = "delete from LedgerPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Ledger where gName=? order by LName"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", grp.Text)
            Dim ds As New DataSet
            Dim i, c As Integer
            Dim date1, pp As String
            Dim d1 As String
            i = adp.Fill(ds, "cha")
            ' The index is also written as vNo, so vNo is the ledger's 1-based position in the
            ' group list. Skipped ledgers leave gaps in the numbering.
            For index As Integer = 0 To i - 1
                pp = ds.Tables("cha").Rows(index).Item(1).ToString
                date1 = ds.Tables("cha").Rows(index).Item(2).ToString
                d1 = ds.Tables("cha").Rows(index).Item(3).ToString
                c = LedgerId(pp)
                ' A LedgerId result of 0 skips the ledger, and no row is written for it.
                If c = 0 Then
                Else
                    Dim ds2 As New DataSet
                    Dim op2, cls2 As Double
                    ' Inside this block dg1 is this local string, not the grid. The grid code
                    ' after the loop refers to the form's dg1.
                    Dim dg1 As String
                    op2 = 0
                    cls2 = 0
                    dg1 = ""
                    st = "select * from Ledger where LName=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", pp)
                    Dim ds3 As New DataSet

                    r = adp.Fill(ds3, "cha")
                    If r = 0 Then
                        GoTo l2
                    End If
                    ' Column 7 goes into OpenDate, and columns 8 and 9 become the opening debit
                    ' and credit.
                    dg1 = ds3.Tables("cha").Rows(0).Item(7).ToString
                    op2 = ds3.Tables("cha").Rows(0).Item(8).ToString
                    cls2 = ds3.Tables("cha").Rows(0).Item(9).ToString

                    Dim dg, Cg As Double
                    dg = 0
                    Cg = 0
                    ds2 = New DataSet
                    Try

                        ' Each ledger has its own entry table, named "L" followed by its id. If
                        ' that table is empty or cannot be read, the ledger gets no LedgerPrint
                        ' row at all.
                        st = "SELECT * from L" & c
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        r = adp.Fill(ds2, "INV")
                        If r = 0 Then
                            GoTo l2
                        End If
                        For index1 As Integer = 0 To r - 1
                            ' Columns 5 and 6 are summed as debit and credit. Val turns blank or
                            ' non-numeric cells into 0.
                            dg += Val(ds2.Tables("INV").Rows(index1).Item(5).ToString)
                            Cg += Val(ds2.Tables("INV").Rows(index1).Item(6).ToString)
                        Next
                    Catch ex As Exception

                        GoTo l2
                    End Try

                    ' Closing figures are the opening figures plus the summed entries. With
                    ' OpenDebit 100, Debit 40, OpenCredit 0 and Credit 25, CloseDebit is 140 and
                    ' CloseCredit is 25, so Balance is 115.
                    st = "insert into LedgerPrint(Lname,vType,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,vNo) values(?,?,?,?," & op2 & "," & cls2 & "," & dg & "," & Cg & "," & op2 + dg & "," & cls2 + Cg & "," & index + 1 & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", pp)
                    cmd.Parameters.AddWithValue("?", date1)
                    cmd.Parameters.AddWithValue("?", d1)
                    cmd.Parameters.AddWithValue("?", dg1)
                    cmd.ExecuteNonQuery()
                End If
l2:
            Next
            ds1 = New DataSet
            st = "select Lname as Ledger,vType as GroupName,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,(CloseDebit-CloseCredit) as Balance  from LedgerPrint order by Lname"
            ' The grid is pointed at ds1 again after Fill, with DataMember "INV", so it binds to
            ' the filled table.
            dg1.DataSource = ds1
            adp = New OleDb.OleDbDataAdapter(st, cn)

            r = adp.Fill(ds1, "INV")
            ' Shows the number of summary rows.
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
    ''' Sets the voucher type for one voucher number in every table listed in tables.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If MessageBox.Show("Confirm Update The Entry?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            If vty.Text = "" Then
                MsgBox("'Voucher Type' is empty.")
                Exit Sub
            End If

            For i As Integer = 0 To tables.Length - 1 'my table is refered by a string array
                ' Errors are swallowed per table, so a table that lacks these columns does not
                ' stop the remaining updates.
                Try
                    st = "Update " & tables(i) & " set vType=? where VNo=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", vty.Text)
                    ' Val turns a non-numeric voucher number into 0.
                    cmd.Parameters.AddWithValue("?", Val(vno.Text))
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
            Next
            MsgBox("'Voucher Type' Updated Successfully.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub vdat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vdat.ValueChanged
        Try
            Dim st As String
            ' Fill opens and closes the connection itself when it is closed. The date is matched
            ' against the picker's displayed text.
            st = "select vNo from Voucher where vDate=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", vdat.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' The list is cleared only after Fill succeeds, so a failed query leaves the previous
            ' items in place.
            vno.Items.Clear()
            For i As Integer = 0 To r - 1
                vno.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If MessageBox.Show("Confirm Update Ledger?", "Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' There is no WHERE clause, so every ledger row gets the same opening date.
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

    Private Sub lna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lna.Click
        Try
            Dim st As String
            ' The list is reloaded on every click, so newly added heads appear without reopening
            ' the form.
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

    ''' <summary>
    ''' Left empty on purpose.
    ''' </summary>
    Private Sub lna_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lna.SelectedIndexChanged

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If lna.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        ' Lists the raw ledger rows for the chosen head. There is no Try here, so a query error is
        ' not caught in this method.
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
    ''' Same summary as grpBal_Click, but it filters on the head name instead of the group.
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
            Dim date1, pp As String
            Dim d1 As String
            i = adp.Fill(ds, "cha")
            For index As Integer = 0 To i - 1
                pp = ds.Tables("cha").Rows(index).Item(1).ToString
                ' Unlike the group summary, the vType column here takes column 5 rather than
                ' column 2.
                date1 = ds.Tables("cha").Rows(index).Item(5).ToString
                d1 = ds.Tables("cha").Rows(index).Item(3).ToString
                c = LedgerId(pp)
                If c = 0 Then

                Else
                    Dim ds2 As New DataSet
                    Dim op2, cls2 As Double
                    Dim dg1 As String
                    op2 = 0
                    cls2 = 0
                    dg1 = ""
                    st = "select * from Ledger where LName=?"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", pp)
                    Dim ds3 As New DataSet

                    r = adp.Fill(ds3, "cha")
                    If r = 0 Then
                        GoTo l2
                    End If
                    dg1 = ds3.Tables("cha").Rows(0).Item(7).ToString
                    op2 = ds3.Tables("cha").Rows(0).Item(8).ToString
                    cls2 = ds3.Tables("cha").Rows(0).Item(9).ToString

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

                    st = "insert into LedgerPrint(Lname,vType,Type,OpenDate,OpenDebit,OpenCredit,Debit,Credit,CloseDebit,CloseCredit,vNo) values(?,?,?,?," & op2 & "," & cls2 & "," & dg & "," & Cg & "," & op2 + dg & "," & cls2 + Cg & "," & index + 1 & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", pp)
                    cmd.Parameters.AddWithValue("?", date1)
                    cmd.Parameters.AddWithValue("?", d1)
                    cmd.Parameters.AddWithValue("?", dg1)
                    cmd.ExecuteNonQuery()
                End If
l2:
            Next
            ds1 = New DataSet
            ' Same figures as the group summary, with column 2 labelled HeadName.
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

    Private Sub grp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grp.TextChanged
        ' The group name sets the account-type radio button, and buyerSet is shown only for Sundry
        ' Debtors. The two Sundry names must match exactly, while Expenses and Incomes match as
        ' substrings. Because Expenses is tested first, a name containing both is treated as an
        ' expense. Any other group leaves the radio selection unchanged.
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
    Private Sub buyerSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buyerSet.Click
    End Sub
    Private Sub rou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rou.Click
        ' This pick list and the ones below reload on each click and rely on Fill to open the
        ' connection.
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
    Private Sub bmc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmc.Click
        ' Only creditors whose head type is BMC are listed.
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

    Private Sub Button17_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The text becomes part of a table name, so only digits are accepted.
        If Not idno.Text.All(AddressOf Char.IsDigit) Then
            Exit Sub
        End If
        ' cdate sorts entries by date rather than as text, and VNo breaks ties.
        st = "select * from L" & idno.Text & " order by cdate(VDate),VNo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        dg1.DataSource = ds
        r = adp.Fill(ds, "cha")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "cha"
    End Sub

End Class
End Namespace
