' Records milk received from BMC suppliers in MilkReceive, splits each receipt across storage
' sites in MilkReceiveItem, and builds a ledger for one BMC in PurchaseTemp for the report form.
' Lookups fill combo boxes through fillList, and receipt lists go to dg1 through showItem.
' Choosing a number in cNo loads that receipt through cNo_SelectedIndexChanged, which then lists
' its site items through dispItem. Leave and Click handlers keep derived boxes in step: litres and
' kilograms at 1.032, kg fat and snf from percentages, and amount as rate times kg. Handlers share
' cn, adp, cmd, ds1, r and st; the writing handlers open cn when it is closed and close it in
' Finally, while lookups leave opening to the data adapter.
Partial Public Class MilkReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds PurchaseTemp as a ledger for the BMC in bmc: an opening row from Ledger, purchase
    ''' totals on the receipt side and MilkReceive totals on the issue side. A pass in code then
    ''' carries figures forward row by row, and the report form is shown.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If bmc.Text = "" Then
            MsgBox("Empty BMC.")
            Exit Sub
        End If
        Dim dss As New DataSet
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' PurchaseTemp is a scratch table, emptied here and again before the recomputed rows
            ' go back, so nothing from an earlier run mixes in.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            Dim i5 As Integer = cmd.ExecuteNonQuery()

            st = "select * from Ledger where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bmc.Text)

            Dim dss2 As New DataSet
            Dim i As Integer = adp.Fill(dss2, "cha")
            Dim hg As String = ""
            Dim j As Double = 0
            ' Ledger is read by position: the quantity comes from column 19 and the date from
            ' column 7. With no Ledger row for the BMC, j stays 0 and startDat keeps whatever
            ' value it held before, so the opening row still goes in with zero quantity.
            If i <> 0 Then
                j = Val(dss2.Tables("cha").Rows(0).Item(19).ToString)
                startDat = dss2.Tables("cha").Rows(0).Item(7).ToString
            End If
            ' The opening row has an empty Unit (hg) and a blank reference, dated at startDat.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
             " values(?,'" & "Opening Balance" & "','',?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", hg)
            cmd.Parameters.AddWithValue("?", j)
            i5 = cmd.ExecuteNonQuery()
            '===================================================================================
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_RefNo, Unit, Rece_Qty) " & _
            " select BILL_Dat, Shift, format(sum(KgFat),'0'), " & _
            " format(sum(KgSnf),'0'), sum(QtyKG) " & _
            " from MilkPurchase where BMC=? group by BILL_Dat, Shift " & _
            " order by cdate(BILL_Dat),5"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            i5 = cmd.ExecuteNonQuery()
            '===================================================================================
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_RefNo, Issue_Desc, Issue_Qty) " & _
         " select ReceiveDate, Shift, format(sum(KgFat),'0'), " & _
         " format(sum(KgSnf),'0'), sum(Qty) " & _
         " from MilkReceive where BMC=? group by ReceiveDate, Shift " & _
         " order by cdate(ReceiveDate),5"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            i5 = cmd.ExecuteNonQuery()



            ' Rows are read back by date, with SLNO ordering rows of the same date. Columns 0 to
            ' 13 are copied by position into ledg2 records, and columns 5 and 10 are reformatted
            ' to whole numbers.
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            Dim dss3 As New DataSet
            Dim i45 As Integer = adp.Fill(dss3, "cha")
            Dim ag1(i45) As ledg2
            For i = 0 To i45 - 1
                ag1(i) = New ledg2
                ag1(i).fd0 = dss3.Tables("cha").Rows(i).Item(0).ToString
                ag1(i).fd1 = dss3.Tables("cha").Rows(i).Item(1).ToString
                ag1(i).fd2 = dss3.Tables("cha").Rows(i).Item(2).ToString
                ag1(i).fd3 = dss3.Tables("cha").Rows(i).Item(3).ToString
                ag1(i).fd4 = dss3.Tables("cha").Rows(i).Item(4).ToString
                ag1(i).fd5 = Format(Val(dss3.Tables("cha").Rows(i).Item(5).ToString), "0")
                ag1(i).fd6 = dss3.Tables("cha").Rows(i).Item(6).ToString
                ag1(i).fd7 = dss3.Tables("cha").Rows(i).Item(7).ToString
                ag1(i).fd8 = dss3.Tables("cha").Rows(i).Item(8).ToString
                ag1(i).fd9 = dss3.Tables("cha").Rows(i).Item(9).ToString
                ag1(i).fd10 = Format(Val(dss3.Tables("cha").Rows(i).Item(10).ToString), "0")
                ag1(i).fd11 = dss3.Tables("cha").Rows(i).Item(11).ToString
                ag1(i).fd12 = dss3.Tables("cha").Rows(i).Item(12).ToString
                ag1(i).fd13 = dss3.Tables("cha").Rows(i).Item(13).ToString
            Next

            ' Each row's column 6 becomes the previous row's column 6 plus its own column 5, and
            ' column 11 the same from column 10; the first row adds to its own value. Column 12 is
            ' column 6 minus column 11. The pass relies on the rows being in the order read above.
            For i = 0 To i45 - 1
                If i = 0 Then
                    ag1(i).fd6 = ag1(i).fd6 + ag1(i).fd5
                Else
                    ag1(i).fd6 = ag1(i - 1).fd6 + ag1(i).fd5
                End If
                If i = 0 Then
                    ag1(i).fd11 = ag1(i).fd11 + ag1(i).fd10
                Else
                    ag1(i).fd11 = ag1(i - 1).fd11 + ag1(i).fd10
                End If
                ag1(i).fd12 = ag1(i).fd6 - ag1(i).fd11
            Next

            ' The table is emptied and refilled from the records because the carried figures are
            ' worked out here rather than in SQL. Each insert binds 14 values by position and
            ' leaves the fifteenth column empty.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            i5 = cmd.ExecuteNonQuery()

            For i = 0 To i45 - 1
                st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                For Each v As Object In New Object() {ag1(i).fd0, ag1(i).fd1, ag1(i).fd2, ag1(i).fd3, ag1(i).fd4, _
                    ag1(i).fd5, ag1(i).fd6, ag1(i).fd7, ag1(i).fd8, ag1(i).fd9, ag1(i).fd10, ag1(i).fd11, _
                    ag1(i).fd12, ag1(i).fd13}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                i5 = cmd.ExecuteNonQuery()
            Next
            ' Every row is stamped with the BMC name in Note1 for the report.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            r = cmd.ExecuteNonQuery()
            ' The report form takes its query and report kind from the shared stPrint and Type.
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            stPrint = st : Type = "itemLedgerBMC"
            Dim frs As New RepotPRINT : frs.Show()
        Catch ex As Exception
            ' Any failure shows the exception text; Finally closes cn whether or not the report
            ' opened.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the shifts with purchases on the date in d2, refilled on each click. The adapter opens
    ''' and closes cn itself when it is closed.
    ''' </summary>
    Private Sub shi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi2.Click
        st = "select distinct Shift from MilkPurchase where BILL_Dat=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", d2.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi2.Items.Clear()
        For i As Integer = 0 To r - 1
            shi2.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub shi2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi2.SelectedIndexChanged

    End Sub

    Private Sub qt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Leave
        ' Dividing by 1.032 turns kilograms into litres, so 103.2 becomes 100. The amount uses the
        ' kilogram figure. Non-numeric or empty text counts as 0.
        qtLT.Text = Val(qt.Text) / 1.032
        Mamt.Text = Format(Val(rat.Text) * Val(qt.Text), "0.00")
    End Sub

    Private Sub qt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.TextChanged

    End Sub

    ''' <summary>
    ''' Same conversions as qt_Leave for the site item line: litres from kg at 1.032, and amount as
    ''' rat1 times kg.
    ''' </summary>
    Private Sub qt1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt1.Leave
        qtLT1.Text = Val(qt1.Text) / 1.032
        Mamt1.Text = Format(Val(rat1.Text) * Val(qt1.Text), "0.00")
    End Sub

    Private Sub qt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt1.TextChanged

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' As MilkReturnStore: the BMC and storage-site lists, then Refresh (receive numbers and the
    ''' next one).
    ''' </summary>
    Private Sub MilkReceive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BMC names are Ledger accounts under Sundry Creditors with HeadType BMC.
        fillList(bmc, "select Lname from Ledger where gname='Sundry Creditors' and HeadType='BMC' order by 1")
        fillList(stack, "select distinct SiteName from CommoMilk order by 1")
        refre_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Refills a list from the first column of a query, each time.
    ''' </summary>
    Private Sub fillList(ByVal cb As ComboBox, ByVal sql As String, ByVal ParamArray prm() As Object)
        ' Each extra argument is bound to the next ? in order. Fill opens cn if it is closed and
        ' closes it again, so callers need not open it. The shared ds1 and r are overwritten each
        ' time.
        adp = New OleDb.OleDbDataAdapter(sql, cn)
        For Each v As Object In prm : adp.SelectCommand.Parameters.AddWithValue("?", v) : Next
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cb.Items.Clear()
        For i As Integer = 0 To r - 1
            cb.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub refre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refre.Click
        ' init clears the boxes, the receive numbers are relisted, and then cnew_Click puts the
        ' next number in cNo.
        init()
        fillList(cNo, "select ReceiveNo from MilkReceive order by 1")
        cnew_Click(sender, e)
    End Sub

    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        ' The highest receive number plus one; an empty table gives a blank maximum, so 1.
        adp = New OleDb.OleDbDataAdapter("select max(ReceiveNo) from MilkReceive", cn)
        ds1 = New DataSet
        adp.Fill(ds1, "cha")
        ' Example: a maximum of 41 gives 42.
        cNo.Text = Val(ds1.Tables("cha").Rows(0).Item(0).ToString) + 1
    End Sub

    ''' <summary>
    ''' Zeroes the quantity boxes of the receipt and of the item and clears the grid.
    ''' </summary>
    Sub init()
        ' Assigning 0 puts the text "0" in each box, so the Val reads elsewhere give zero. Dates,
        ' shifts and names keep their text.
        For Each c As TextBox In New TextBox() {qtLT, qt, fatP, snfP, fatQ, snfQ, rat, Mamt, restLtr, qtLT1, qt1, fatP1, snfP1, fatQ1, snfQ1, rat1, Mamt1}
            c.Text = 0
        Next
        ' An empty DataSet has no tables, so the grid shows nothing until showItem or dispItem
        ' binds it again.
        dg1.DataSource = New DataSet
    End Sub

    ''' <summary>
    ''' The 19 values of a receipt in MilkReceive's column order, as cNo_SelectedIndexChanged reads
    ''' them back. The other date is kept only when "Use Date 2" is ticked.
    ''' </summary>
    Private Sub addReceiveValues(ByVal command As OleDb.OleDbCommand)
        ' The order must match the table's columns because the insert names none. Numeric boxes go
        ' through Val, so blank text is stored as 0.
        For Each v As Object In New Object() {Val(cNo.Text), cdat.Text, shi.Text, bmc.Text, cnam.Text, Val(qtLT.Text), Val(qt.Text), Val(fatP.Text), _
            Val(snfP.Text), Val(fatQ.Text), Val(snfQ.Text), Val(rat.Text), Val(Mamt.Text), purDat.Text, purshi.Text, If(ch2.Checked, d2.Text, ""), _
            shi2.Text, crem.Text, far.Text}
            command.Parameters.AddWithValue("?", v)
        Next
    End Sub

    ''' <summary>
    ''' Save New inserts the receipt; Update deletes it first and inserts it again under the same
    ''' number, keeping its items.
    ''' </summary>
    Private Sub csave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csave.Click, cupdat.Click
        Try
            ' A receipt needs a BMC and a non-zero kg quantity.
            If bmc.Text = "" Or Val(qt.Text) = 0 Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The Update button shares this handler, and sender tells the two apart. The old row
            ' is deleted first so the insert under the same number does not collide with it.
            If sender Is cupdat Then
                cmd = New OleDb.OleDbCommand("delete from MilkReceive where ReceiveNo=?", cn)
                cmd.Parameters.AddWithValue("?", Val(cNo.Text))
                cmd.ExecuteNonQuery()
            End If
            cmd = New OleDb.OleDbCommand("insert into MilkReceive values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            addReceiveValues(cmd)
            cmd.ExecuteNonQuery()
            If sender Is cupdat Then MsgBox(" Successfully  Updated.")
            ' After saving, the grid is relisted with all receipts.
            Button2_Click(sender, e)
        Catch ex As Exception
            ' Any exception, not only a duplicate number, shows this message with the exception
            ' text.
            MsgBox("Already Present Receive-No." & Environment.NewLine & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdele.Click
        Try
            ' Deletion is keyed only on the number in cNo; in the confirm box Yes is the default
            ' button.
            If cNo.Text = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If MessageBox.Show("Confirm Delete?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The receipt's site items go with it.
            For Each tb As String In New String() {"MilkReceive", "MilkReceiveItem"}
                ' Table names come from the fixed list, and the number is bound as a parameter.
                cmd = New OleDb.OleDbCommand("delete from " & tb & " where ReceiveNo=?", cn)
                cmd.Parameters.AddWithValue("?", Val(cNo.Text))
                cmd.ExecuteNonQuery()
            Next
            MsgBox(" Successfully Deleted.")
            Button2_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the receipt by position (init first, so the boxes stay cleared for an unknown number)
    ''' and lists its items.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        init()
        Try
            adp = New OleDb.OleDbDataAdapter("select * from MilkReceive where ReceiveNo=?", cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Val(cNo.Text))
            Dim ds As New DataSet
            If adp.Fill(ds, "cha") = 0 Then
                MsgBox(" Invalid Receive.")
                Exit Sub
            End If
            Dim x As DataRow = ds.Tables("cha").Rows(0)
            ' Controls are listed in the table's column order, so b(i) takes column i.
            Dim b() As Control = {cNo, cdat, shi, bmc, cnam, qtLT, qt, fatP, snfP, fatQ, snfQ, rat, Mamt, purDat, purshi, d2, shi2, crem, far}
            ' A non-empty column 15 means a second date was saved, which ticks ch2. Otherwise d2
            ' keeps its current text, because init does not clear it.
            ch2.Checked = x(15).ToString <> ""
            ' Index 0 is skipped because cNo already holds the number being loaded.
            For i As Integer = 1 To 18
                If i <> 15 Or ch2.Checked Then b(i).Text = x(i).ToString
            Next
            dispItem()
        Catch exp As Exception
            MsgBox(" Selection Error" & exp.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the receipt's site items in dg1 with their totals; restLtr is what is left of the
    ''' receipt's litres to split.
    ''' </summary>
    Sub dispItem()
        ' Columns 2 to 5 of MilkReceiveItem hold litres, kg, kg fat and kg snf, in the order
        ' bsave_1_Click inserts them. tt sums each of them over all rows.
        adp = New OleDb.OleDbDataAdapter("select * from MilkReceiveItem where ReceiveNo=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", Val(cNo.Text))
        Dim ds As New DataSet, tt(5) As Double
        ' co shows the number of items.
        co.Text = adp.Fill(ds, "cha")
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        For Each x As DataRow In ds.Tables("cha").Rows
            For j As Integer = 2 To 5 : tt(j) += Val(x(j).ToString) : Next
        Next
        kgL.Text = Format(tt(2), "0.000")
        kgq.Text = Format(tt(3), "0.000")
        kgf.Text = Format(tt(4), "0.000")
        kgs.Text = Format(tt(5), "0.000")
        ' Example: a 100-litre receipt with items of 60 and 30 litres leaves 10.000.
        restLtr.Text = Format(Val(qtLT.Text) - tt(2), "0.000")
    End Sub

    ''' <summary>
    ''' As ProcessMilk's item panel: the part of the receipt stored at the chosen site.
    ''' </summary>
    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        Try
            ' An item needs a receipt number, a site and a non-zero kg quantity.
            If cNo.Text = "" Or stack.Text.Trim = "" Or Val(qt1.Text) = 0 Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            cmd = New OleDb.OleDbCommand("insert into MilkReceiveItem values(?,?,?,?,?,?)", cn)
            ' Six values in column order: receive number, site, litres, kg, kg fat and kg snf.
            For Each v As Object In New Object() {Val(cNo.Text), stack.Text, Val(qtLT1.Text), Val(qt1.Text), Val(fatQ1.Text), Val(snfQ1.Text)}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
            ' The grid and totals are refreshed, so restLtr shows what is left to split.
            dispItem()
        Catch ex As Exception
            ' Every failure is reported as duplicate data, with the exception text.
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        ' Only Yes goes on; No, Cancel and closing the box all exit, and No is the default.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Every item of this receipt at the site named in stack is removed.
            cmd = New OleDb.OleDbCommand("delete from MilkReceiveItem where ReceiveNo=? and SiteName=?", cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", stack.Text)
            cmd.ExecuteNonQuery()
            dispItem()
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        ' IndexOf gives -1 for a number not listed, so "< 1" covers it and the first one.
        Dim indx As Integer = cNo.Items.IndexOf(cNo.Text)
        If indx < 1 Then Exit Sub
        cNo.Text = cNo.Items(indx - 1)
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        ' A number not listed gives -1, which moves to the first one.
        Dim indx As Integer = cNo.Items.IndexOf(cNo.Text)
        ' Count 0 is checked first so an empty list is never indexed; at the last number nothing
        ' moves.
        If cNo.Items.Count = 0 Or indx = cNo.Items.Count - 1 Then Exit Sub
        cNo.Text = cNo.Items(indx + 1)
    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        ' The last grid row is the blank new-row line. A listed number selects the receipt, which
        ' cNo_SelectedIndexChanged loads.
        If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
            MsgBox("Selection is wrong. Double click on cell")
            Exit Sub
        End If
        ' Both kinds of rows bound to dg1, receipts and site items, carry the receive number in
        ' their first column.
        cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    ''' <summary>
    ''' Clicking qt also recomputes it from the litres, which replaces any kg typed there.
    ''' </summary>
    Private Sub qtLT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtLT.Leave, qt.Click
        ' Litres to kilograms at 1.032, so 100 LTR gives 103.2 kg.
        qt.Text = 1.032 * Val(qtLT.Text)
    End Sub

    Private Sub qtLT1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtLT1.Leave
        ' Same conversion for the item line: 50 litres gives 51.6 kg.
        qt1.Text = 1.032 * Val(qtLT1.Text)
    End Sub

    ''' <summary>
    ''' Each listed event recomputes all four figures, so the receipt and item lines both refresh
    ''' whichever box fired. Clicking fatQ or snfQ replaces a value typed there.
    ''' </summary>
    Private Sub fatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.Leave, fatQ.Click, snfP.Leave, snfQ.Click, fatP1.Leave, snfP1.Leave
        ' Kg fat and snf are kg milk times the percent over 100, for the receipt and the item:
        ' 103.2 kg at 4 % gives 4.13.
        fatQ.Text = Format(Val(qt.Text) * Val(fatP.Text) / 100, "0.00")
        snfQ.Text = Format(Val(qt.Text) * Val(snfP.Text) / 100, "0.00")
        ' The item figures use qt1, the item's own kg.
        fatQ1.Text = Format(Val(qt1.Text) * Val(fatP1.Text) / 100, "0.00")
        snfQ1.Text = Format(Val(qt1.Text) * Val(snfP1.Text) / 100, "0.00")
    End Sub

    ''' <summary>
    ''' Clicking or leaving either amount box recomputes both, replacing a typed amount. Example:
    ''' 103.2 kg at rate 40 gives 4128.00.
    ''' </summary>
    Private Sub Mamt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mamt.Click, Mamt.Leave, Mamt1.Click, Mamt1.Leave
        ' Amount is rate per kg times kg, as qt_Leave works it out.
        Mamt.Text = Format(Val(rat.Text) * Val(qt.Text), "0.00")
        Mamt1.Text = Format(Val(rat1.Text) * Val(qt1.Text), "0.00")
    End Sub

    ''' <summary>
    ''' These events are wired to a handler that does nothing.
    ''' </summary>
    Private Sub noEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mamt.TextChanged, Mamt1.TextChanged, fatP.TextChanged, fatP1.TextChanged, _
        snfP.TextChanged, snfP1.TextChanged, qtLT.TextChanged, qtLT1.TextChanged, rat.TextChanged, purshi.SelectedIndexChanged, shi.SelectedIndexChanged, _
        far.SelectedIndexChanged, bmc.SelectedIndexChanged, dg1.CellContentClick
    End Sub

    Private Sub purshi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles purshi.Click
        ' Shifts with purchases on purDat's date, bound as a parameter and refilled on each click.
        fillList(purshi, "select distinct Shift from MilkPurchase where BILL_Dat=?", purDat.Text)
    End Sub

    Private Sub shi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.Click
        ' Every shift found in purchases, on any date.
        fillList(shi, "select distinct Shift from MilkPurchase order by 1")
    End Sub

    Private Sub far_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles far.Click
        ' Farmer names are Ledger accounts under Sundry Creditors with HeadType Farmer.
        fillList(far, "select Lname from Ledger where gname='Sundry Creditors' and HeadType='Farmer' order by 1")
    End Sub

    ''' <summary>
    ''' Lists receipts in dg1 with their count, as MilkReturnStore's showItem.
    ''' </summary>
    Sub showItem(ByVal ddd As String, ByVal ParamArray prm() As Object)
        Try
            adp = New OleDb.OleDbDataAdapter(ddd, cn)
            ' Arguments bind to the ? marks in order. The result is kept in the shared dsDepo, and
            ' co shows the row count.
            For Each v As Object In prm : adp.SelectCommand.Parameters.AddWithValue("?", v) : Next
            dsDepo = New DataSet
            co.Text = adp.Fill(dsDepo, "cha")
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Every receipt, by number; save and delete call this to refresh the grid.
        showItem("select * from MilkReceive order by ReceiveNo")
    End Sub

    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click
        ' Access's cdate turns the texts of dp1, dp2 and ReceiveDate into dates, and between
        ' includes both end dates.
        showItem("select * from MilkReceive where cdate(ReceiveDate) between cdate(?) and cdate(?) order by ReceiveNo", dp1.Text, dp2.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button3.Click
        ' BMC based (Button1) or Farmer based (Button3) receipts of the period.
        Dim c As ComboBox = If(sender Is Button1, bmc, far)
        If c.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        ' Only the column name is built into the SQL, chosen from two fixed strings; the name and
        ' the dates are bound as parameters.
        showItem("select * from MilkReceive where " & If(sender Is Button1, "BMC", "Farmer") & "=? and cdate(ReceiveDate) between cdate(?) and cdate(?) order by ReceiveNo", c.Text, dp1.Text, dp2.Text)
    End Sub

    ''' <summary>
    ''' As MilkReturnStore: the selected cells and their sum in Sum_Display.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        ' Each selected cell's text is added as a number, since VB converts the string for the
        ' addition: cells of 1.5 and 2 give Total:(2) = 3.50000. A non-numeric or empty cell
        ' throws and shows Invalid Data.
        Dim cnt As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cnt = 0 Then Exit Sub
        Try
            Dim sb As New System.Text.StringBuilder(), sum As Double = 0
            For i As Integer = 0 To cnt - 1
                sb.AppendLine("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                sum += 0 + dg1.SelectedCells(i).Value.ToString()
            Next
            sb.Append("Total:(" & cnt & ") = " & Format(sum, "0.00000"))
            Dim sd As New Sum_Display
            sd.t1.Text = sb.ToString()
            sd.Text = "Selected Cells Values."
            sd.Show()
        Catch
            MsgBox("Invalid Data.")
        End Try
    End Sub

    ''' <summary>
    ''' As the other forms: the grid's headers and rows into report.xls, date and code cells kept
    ''' as text by a leading apostrophe.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim oExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            oExcel = New Microsoft.Office.Interop.Excel.Application
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook = oExcel.Workbooks.Add(System.Reflection.Missing.Value)
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = oBook.Sheets("sheet1")
            For j As Integer = 0 To dg1.ColumnCount - 1
                Dim h As String = dg1.Columns(j).HeaderText
                oSheet.Cells(1, j + 1) = h
                ' Row 1 holds the headers, and grid row i goes to sheet row i + 2. RowCount - 2
                ' leaves out the blank new-row line.
                For i As Integer = 0 To dg1.RowCount - 2
                    ' The header test ignores case, so Date, BILL_Dat and ReceiveDate all match.
                    oSheet.Cells(i + 2, j + 1) = If(h.ToLower.Contains("dat") Or h.ToLower.Contains("code"), "'", "") & dg1.Item(j, i).Value.ToString
                Next
            Next
            ' report.xls is resolved against the current working directory, and the saved file is
            ' then opened in Excel.
            oSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            oBook.Close()
            oExcel.Quit() : oExcel = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' On failure Excel quits with alerts off so no save prompt holds it, and GC.Collect
            ' runs after the reference is dropped.
            If oExcel IsNot Nothing Then oExcel.DisplayAlerts = False : oExcel.Quit() : oExcel = Nothing : GC.Collect()
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
