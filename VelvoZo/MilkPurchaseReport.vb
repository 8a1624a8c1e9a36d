' Builds milk reports for one BMC chosen in the bmc list, over the dates in dp1 and dp2,
' optionally narrowed by a start shift in shi1 and an end shift in shi2. Sal_Click rebuilds the
' scratch table MilkPurchaseMonth with one row per supplier, holding per-day columns, month
' totals, fat weight and commission, and shows it in dg1 with a totals row. Button1_Click and the
' second half of Button5_Click then rebuild that same table as a single MilkReceive row for the
' BMC, show it in dg2, and write received-minus-purchased kg. The total text boxes connect the
' stages: totalM feeds qt, which the fat, SNF and rate handlers and Button2 use to work out
' amounts. Every handler shares the outer st, adp, cmd, ds1, r and cn variables, so each one
' rebuilds them before use.
Imports Microsoft.Office.Interop
Imports System.Data
Imports System.Data.OleDb
Imports System.Reflection
Imports System.IO
Public Class MilkPurchaseReport
    Public grn As Long
    Public po As Long

    ''' <summary>
    ''' Adds every value as a positional "?" parameter, in the order given. OleDb binds by position
    ''' and not by name, so callers must pass the values in the same order as the question marks in
    ''' their SQL. An Object() array passed here becomes the ParamArray itself, and a single string
    ''' becomes a one-element array.
    ''' </summary>
    Private Sub AddParams(ByVal command As OleDbCommand, ByVal ParamArray values() As Object)
        For Each value As Object In values
            command.Parameters.AddWithValue("?", value)
        Next
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows how many cells are selected. When only some cells are selected, it lists each selected
    ''' value and sums them in a Sum_Display window. For example, cells holding 1.5 and 2.25 give
    ''' "Total:(2) = 3.75". If any selected cell is empty or not numeric, CDbl throws and the whole
    ''' listing is replaced by "Invalid Data.".
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim cellcounter As Integer
        cellcounter = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cellcounter > 0 Then
            MessageBox.Show("No of cells selected=" & cellcounter)
            ' Passing True counts invisible cells as well, so hidden columns must also be selected
            ' for this branch to run.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & cellcounter, "Selected Cells")
            Else
                Dim col As Integer
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim total As Double = Nothing
                    ' SelectedCells keeps the grid's selection order, which need not match the
                    ' visual order, so the item numbers follow the order in which cells were
                    ' selected.
                    For col = 0 To cellcounter - 1
                        sb.Append("Item " & col + 1 & " : " + dg1.SelectedCells(col).Value.ToString())
                        ' Adding to 0 makes this a numeric addition of the parsed cell text.
                        total += (0 + CDbl(dg1.SelectedCells(col).Value.ToString())) 'Summing Cell Values
                        sb.Append(Environment.NewLine) 'New Line
                    Next
                    ' Format rounds the sum to five decimals as a string, which is then stored
                    ' back into the Double. For example, 3.756789123 becomes 3.75679.
                    total = Format(total, "0.00000")
                    sb.Append("Total:(" & cellcounter & ") = " & total)
                    Dim sd As New Sum_Display
                    sd.t1.Text = sb.ToString
                    sd.Text = "Selected Cells Values."
                    sd.Show()
                    sd.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Releases the runtime wrapper of a COM object so the Excel process can end. Any error during
    ''' release is swallowed, and GC.Collect in Finally runs in every case to collect wrappers that
    ''' are still pending.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Exports dg1 to Excel. It starts an Excel instance, writes the column headers in row 1 and
    ''' the grid rows below them, saves report.xls, quits Excel and releases the COM objects, then
    ''' opens the saved file in a new excel.exe process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlexcel As Excel.Application = Nothing
        Dim xlWorkBook As Excel.Workbook = Nothing
        Dim xlWorkSheet As Excel.Worksheet = Nothing
        Try


            ' Missing.Value stands in for an omitted optional COM argument, so Workbooks.Add
            ' creates a default workbook.
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim row, col As Integer

            xlexcel = New Excel.Application

            xlWorkBook = xlexcel.Workbooks.Add(misValue)
            ' Relies on the new workbook having a sheet named sheet1. Any other name throws, and
            ' the Catch below shuts Excel down.
            xlWorkSheet = xlWorkBook.Sheets("sheet1")

            ' Excel cells are 1-based, so grid column 0 goes to Excel column 1.
            For col = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, col + 1) = dg1.Columns(col).HeaderText
            Next
            ' Stops at RowCount - 2, which leaves out only the grid's final new-row line. The
            ' yellow totals row added by the report handlers is therefore still exported.
            For row = 0 To dg1.RowCount - 2
                For col = 0 To dg1.ColumnCount - 1
                    ' Columns whose header contains "dat" (in any case) get a leading apostrophe,
                    ' so Excel keeps the text exactly as written and does not turn it into a date
                    ' serial.
                    If dg1.Columns(col).HeaderText.ToLower.Contains("dat") = True Then
                        xlWorkSheet.Cells(row + 2, col + 1) = "'" & dg1.Item(col, row).Value.ToString
                    Else
                        xlWorkSheet.Cells(row + 2, col + 1) = dg1.Item(col, row).Value.ToString
                    End If
                    ' This runs after the first write and overwrites it, so "code" columns are
                    ' also stored as literal text, which keeps leading zeros. A header containing
                    ' both words gives the same result.
                    If dg1.Columns(col).HeaderText.ToLower.Contains("code") = True Then
                        xlWorkSheet.Cells(row + 2, col + 1) = "'" & dg1.Item(col, row).Value.ToString
                    End If
                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the name against the process's current directory, and the
            ' message and Process.Start below use that same path.
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlWorkBook.Close()
            xlexcel.Quit()

            ' The workbook is already closed and Excel has quit here, so these calls only drop the
            ' remaining COM references.
            releaseObject(xlexcel)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            xlexcel = Nothing

            MsgBox("You can find the file report.xls")
            ' The quotes around the path keep a path with spaces as a single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' On failure, turning off DisplayAlerts stops Quit from asking to save the unsaved
            ' workbook. The inner Try ignores errors if Excel is already gone.
            If xlexcel IsNot Nothing Then
                Try
                    xlexcel.DisplayAlerts = False
                    xlexcel.Quit()
                Catch
                End Try
                If xlWorkSheet IsNot Nothing Then releaseObject(xlWorkSheet)
                If xlWorkBook IsNot Nothing Then releaseObject(xlWorkBook)
                releaseObject(xlexcel)
            End If
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the BMC list with names from the Ledger table, taken only from the 'Sundry Creditors'
    ''' group with HeadType 'BMC' and sorted by name. r is the row count returned by Fill.
    ''' </summary>
    Private Sub DashBoardSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select Lname from Ledger where gname='Sundry Creditors' and HeadType='BMC' order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bmc.Items.Clear()
        For i = 0 To r - 1
            bmc.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Public Sub pur_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Builds today's date as zero-padded dd-MM-yyyy, so day 5 of month 3 gives "05-03-"
        ' followed by the four-digit year.
        Dim dt As String = String.Format("{0}-{1}-{2}", Format(Date.Now.Day, "00"), Format(Date.Now.Month, "00"), Format(Date.Now.Year, "0000"))

    End Sub
    ''' <summary>
    ''' Builds the purchase report. It clears MilkPurchaseMonth, finds the distinct suppliers for
    ''' the BMC and period, and inserts one row per supplier. It then writes that supplier's per-day
    ''' sums into day columns, writes month totals and derived fat figures, and finally loads the
    ''' table into dg1 with a yellow totals row.
    ''' </summary>
    Public Sub Sal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sal.Click

        Try
            Dim r As Integer
            Dim args() As Object

            If bmc.Text = "" Then
                MsgBox("Empty BMC.")
                Exit Sub
            End If
            ' Opens the connection only when it is closed. The Finally block closes it on every
            ' exit path, including the Exit Sub statements inside this Try.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Empties the scratch table first, so each supplier has exactly one row and the
            ' CENTER_NAME updates below touch only that row.
            st = "delete from MilkPurchaseMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Shift rule: both shift boxes empty means the whole range by date, and both filled
            ' means only the two exact (date, shift) pairs. If only one is filled, the run is
            ' refused. In the filled case, days strictly between dp1 and dp2 are not included.
            If shi1.Text = "" And shi2.Text = "" Then
                ' Applying cdate to both sides compares the dates as dates rather than as text.
                st = "select distinct Supplier from MilkPurchase where  BMC=? and  cdate(BILL_Dat) between cdate(?) and cdate(?) order by 1"
                args = {bmc.Text, dp1.Text, dp2.Text}
            ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                st = "select distinct Supplier from MilkPurchase where  BMC=? and  ((BILL_Dat=? and Shift=?) or (BILL_Dat=? and Shift=?)) order by 1"
                args = {bmc.Text, dp1.Text, shi1.Text, dp2.Text, shi2.Text}
            Else
                MsgBox("Both Shift Not Full/Empty.")
                Exit Sub
            End If
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, args)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Grand totals across all suppliers, later shown in the totalM, totalF, totalS and
            ' totalA boxes.
            Dim totc As Double = 0.0
            Dim totf As Double = 0.0
            Dim tots As Double = 0.0
            Dim tota As Double = 0.0
            For i = 0 To r - 1
                Dim sup As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                args = {sup}
                ' PMonth is left blank, and this row is found by CENTER_NAME alone in every update
                ' that follows. The supplier list is distinct, so no two rows share a name.
                st = "INSERT INTO MilkPurchaseMonth(PMonth, CENTER_NAME) VALUES('',?)"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, args)
                cmd.ExecuteNonQuery()

                ' Repeats the period filter chosen above, this time per supplier, and groups the
                ' rows by bill date so that each row returned is one day's sums.
                If shi1.Text = "" And shi2.Text = "" Then
                    st = "select BILL_Dat, sum(QtyKG), sum(KgFat), sum(KgSnf), sum(AmtMilk)  from MilkPurchase where Supplier=? and cdate(BILL_Dat) between cdate(?) and cdate(?) group by BILL_Dat"
                    args = {sup, dp1.Text, dp2.Text}
                ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                    st = "select BILL_Dat, sum(QtyKG), sum(KgFat), sum(KgSnf), sum(AmtMilk)  from MilkPurchase where Supplier=? and ((BILL_Dat=? and Shift=?) or (BILL_Dat=? and Shift=?)) group by BILL_Dat"
                    args = {sup, dp1.Text, shi1.Text, dp2.Text, shi2.Text}
                End If
                adp = New OleDbDataAdapter(st, cn)
                AddParams(adp.SelectCommand, args)
                Dim ds As New DataSet
                Dim r1 As Integer = adp.Fill(ds, "cha")
                Dim tmilk As Double = 0.0
                Dim tfat As Double = 0.0
                Dim tsnf As Double = 0.0
                Dim tamount As Double = 0.0

                For j = 0 To r1 - 1
                    Dim dat As String = ds.Tables("cha").Rows(j).Item(0).ToString
                    ' Val turns empty or null text into 0. Format then rounds milk to 3 decimals
                    ' and fat, SNF and amount to 2 decimals, and the rounded string is stored back
                    ' as a Double. For example, 12.34567 becomes 12.346.
                    Dim milk As Double = Format(Val(ds.Tables("cha").Rows(j).Item(1).ToString), "0.000")
                    Dim fat As Double = Format(Val(ds.Tables("cha").Rows(j).Item(2).ToString), "0.00")
                    Dim snf As Double = Format(Val(ds.Tables("cha").Rows(j).Item(3).ToString), "0.00")
                    Dim amt As Double = Format(Val(ds.Tables("cha").Rows(j).Item(4).ToString), "0.00")
                    ' The month totals add up the rounded daily values, so they match the per-day
                    ' cells written below.
                    tmilk = tmilk + milk
                    tfat = tfat + fat
                    tsnf = tsnf + snf
                    tamount = tamount + amt
                    ' The first two characters of the date text choose the column prefix. A date
                    ' text starting "07" updates 07_MilkKG, 07_FatKG, 07_SnfKG and 07_Amount, so
                    ' the text must begin with a two-digit day that has matching columns.
                    Dim date1 As String = dat.Substring(0, 2)
                    ' Column names cannot be parameters, so they and the numbers go through string
                    ' concatenation via SqlNum. Only CENTER_NAME is bound as a parameter.
                    st = "update MilkPurchaseMonth set  " & date1 & "_MilkKG=" & SqlNum(milk) & ", " & date1 & "_FatKG=" & SqlNum(fat) & ", " & date1 & "_SnfKG=" & SqlNum(snf) & ", " & date1 & "_Amount=" & SqlNum(amt) & "  where CENTER_NAME=?"
                    cmd = New OleDbCommand(st, cn)
                    AddParams(cmd, sup)
                    cmd.ExecuteNonQuery()
                Next
                ' SLNO is i + 1, a 1-based serial in the sorted supplier order.
                st = "update MilkPurchaseMonth set SLNO=" & (i + 1) & ", MONTH_MilkKG=" & SqlNum(tmilk) & ", MONTH_FatKG=" & SqlNum(tfat) & ", MONTH_SnfKG=" & SqlNum(tsnf) & ", MONTH_Amount=" & SqlNum(tamount) & " where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
                totc = totc + tmilk
                totf = totf + tfat
                tots = tots + tsnf
                tota = tota + tamount
                ' AVG_Fat and AVG_Snf are percentages of the milk weight. For example, 4.5 kg fat
                ' in 100 kg milk gives 4.50. A zero MONTH_MilkKG can make this statement fail, and
                ' the outer Catch then ends the run.
                st = "update MilkPurchaseMonth set TOTALFAT=MONTH_FatKG, AVG_Fat=format(MONTH_FatKG*100/MONTH_MilkKG,'0.00'), AVG_Snf=format(MONTH_SnfKG*100/MONTH_MilkKG,'0.00')   where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
                ' WEIGHT = TOTALFAT × 100 / 5.8, so 5.8 kg fat gives 100.000. It reads TOTALFAT as
                ' set by the statement above, which is why these updates run as separate
                ' statements in this order.
                st = "update MilkPurchaseMonth set WEIGHT=format(TOTALFAT*100/5.8,'0.000') where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
                ' COMM_Amount = WEIGHT × 0.75, so a WEIGHT of 100 gives 75.00. It must run after
                ' the WEIGHT update.
                st = "update MilkPurchaseMonth set COMM_Amount=format(WEIGHT*0.75,'0.00')   where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
            Next
            ' Setting totalM fires its TextChanged handler, which copies the value into qt for the
            ' rate and amount handlers.
            totalM.Text = totc
            totalF.Text = totf
            totalS.Text = tots
            totalA.Text = tota
            ' Reloads the whole scratch table into a new dsDepo for display, and co shows how many
            ' supplier rows were loaded.
            st = "select * from MilkPurchaseMonth"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 80
            dg1.Columns(1).Width = 50

            dg1.Columns(2).Width = 150
            ' Freezing column 2, which also carries the TOTAL label, keeps it visible while the
            ' day columns scroll.
            dg1.Columns(2).Frozen = True

            ' Shades every fourth column starting at index 6, for example 6, 10 and 14.
            For q As Integer = 6 To dg1.ColumnCount - 1 Step 4
                dg1.Columns(q).DefaultCellStyle.BackColor = Color.LightGreen
            Next

            Dim rowStripe As DataGridViewRow
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' After the blank data row is added, the grid's last row is still the new-row line, so
            ' Rows.Count - 2 points at the blank row just added.
            Dim lastRow As Integer = dg1.Rows.Count - 2
            rowStripe = dg1.Rows.Item(lastRow)
            Dim tot As Double = 0.0
            Dim gorand As Double = 0.0
            rowStripe.Cells(2).Value = "  TOTAL ="
            rowStripe.DefaultCellStyle.BackColor = Color.Yellow
            rowStripe.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' For each column from index 3 onward, sums every grid row with Val. Null values throw
            ' on ToString and are skipped by the empty Catch. Text columns add 0, and the totals
            ' row's own cell is still empty when its column is summed.
            For q = 3 To dg1.ColumnCount - 1
                tot = 0.0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(q).Value.ToString <> "" Then
                            tot = tot + Val(dg1.Rows(p).Cells(q).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                rowStripe.Cells(q).Value = Format(tot, "0.000")
            Next
        Catch ex As Exception
            ' Any failure shows the message "Already Present." followed by the exception details.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs Sal_Click first, so dg1 and the totalM, totalF and totalS boxes hold the purchase
    ''' figures. It then rebuilds MilkPurchaseMonth as a single MilkReceive row for the BMC, shows
    ''' it in dg2, and fills the received-minus-purchased differences.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Sal_Click(sender, e)
        Try
            Dim r As Integer
            Dim args() As Object

            ' The check is repeated because an early exit inside Sal_Click does not stop this
            ' handler.
            If bmc.Text = "" Then
                MsgBox("Empty BMC.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Clearing the table does not empty dg1, because dg1 stays bound to the DataSet that
            ' Sal_Click filled, while dsDepo is replaced by a new one below.
            st = "delete from MilkPurchaseMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Only one row is created, keyed by the BMC name, and every update below targets it.
            args = {bmc.Text}
            st = "INSERT INTO MilkPurchaseMonth(PMonth, CENTER_NAME) VALUES('',?)"
            cmd = New OleDbCommand(st, cn)
            AddParams(cmd, args)
            cmd.ExecuteNonQuery()
            ' Uses the same shift rule as Sal_Click. If only one shift is filled, it leaves
            ' without a message, and Finally still closes the connection.
            If shi1.Text = "" And shi2.Text = "" Then
                st = "select PurchaseDate, sum(Qty), sum(KgFat), sum(KgSnf), sum(Amount)  from MilkReceive where BMC=? and cdate(PurchaseDate) between cdate(?) and cdate(?) group by PurchaseDate"
                args = {bmc.Text, dp1.Text, dp2.Text}
            ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                st = "select PurchaseDate, sum(Qty), sum(KgFat), sum(KgSnf), sum(Amount)  from MilkReceive where BMC=? and ((PurchaseDate=? and PurchaseShift=?) or (PurchaseDate=? and PurchaseShift=?)) group by PurchaseDate"
                args = {bmc.Text, dp1.Text, shi1.Text, dp2.Text, shi2.Text}
            Else
                Exit Sub
            End If
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, args)
            Dim ds As New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")
            Dim tmilk As Double = 0.0
            Dim tfat As Double = 0.0
            Dim tsnf As Double = 0.0
            Dim tamount As Double = 0.0

            ' Uses the same rounding and day-column scheme as the purchase side, with the prefix
            ' taken from the first two characters of the PurchaseDate text.
            For j = 0 To r1 - 1
                Dim dat As String = ds.Tables("cha").Rows(j).Item(0).ToString
                Dim milk As Double = Format(Val(ds.Tables("cha").Rows(j).Item(1).ToString), "0.000")
                Dim fat As Double = Format(Val(ds.Tables("cha").Rows(j).Item(2).ToString), "0.00")
                Dim snf As Double = Format(Val(ds.Tables("cha").Rows(j).Item(3).ToString), "0.00")
                Dim amt As Double = Format(Val(ds.Tables("cha").Rows(j).Item(4).ToString), "0.00")
                tmilk = tmilk + milk
                tfat = tfat + fat
                tsnf = tsnf + snf
                tamount = tamount + amt
                Dim date1 As String = dat.Substring(0, 2)
                st = "update MilkPurchaseMonth set  " & date1 & "_MilkKG=" & SqlNum(milk) & ", " & date1 & "_FatKG=" & SqlNum(fat) & ", " & date1 & "_SnfKG=" & SqlNum(snf) & ", " & date1 & "_Amount=" & SqlNum(amt) & "  where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, bmc.Text)
                cmd.ExecuteNonQuery()
            Next
            ' SLNO is fixed at 1 because the table holds just this one row.
            st = "update MilkPurchaseMonth set SLNO=" & 1 & ", MONTH_MilkKG=" & SqlNum(tmilk) & ", MONTH_FatKG=" & SqlNum(tfat) & ", MONTH_SnfKG=" & SqlNum(tsnf) & ", MONTH_Amount=" & SqlNum(tamount) & " where CENTER_NAME=?"
            cmd = New OleDbCommand(st, cn)
            AddParams(cmd, bmc.Text)
            cmd.ExecuteNonQuery()
            tM.Text = tmilk
            tF.Text = tfat
            tS.Text = tsnf
            ' Received minus purchased. For example, tmilk 1020.5 and totalM 1000 give 20.500. The
            ' text boxes are converted to numbers implicitly, so non-numeric text there sends
            ' control to the Catch.
            kgq.Text = Format(tmilk - totalM.Text, "0.000")
            kgf.Text = Format(tfat - totalF.Text, "0.00")
            kgs.Text = Format(tsnf - totalS.Text, "0.00")

            ' Loads and formats dg2 the same way dg1 is handled in Sal_Click, but without updating
            ' co.
            st = "select * from MilkPurchaseMonth"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"

            dg2.Columns(0).Width = 80
            dg2.Columns(1).Width = 50

            dg2.Columns(2).Width = 150
            dg2.Columns(2).Frozen = True

            For q As Integer = 6 To dg2.ColumnCount - 1 Step 4
                dg2.Columns(q).DefaultCellStyle.BackColor = Color.LightGreen
            Next

            Dim rowStripe As DataGridViewRow
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim lastRow As Integer = dg2.Rows.Count - 2
            rowStripe = dg2.Rows.Item(lastRow)
            Dim tot As Double = 0.0
            Dim gorand As Double = 0.0
            rowStripe.Cells(2).Value = "  TOTAL ="
            rowStripe.DefaultCellStyle.BackColor = Color.Yellow
            rowStripe.DefaultCellStyle.Font = New Font("Tahoma", 9)

            For q = 3 To dg2.ColumnCount - 1
                tot = 0.0
                For p = 0 To dg2.RowCount - 1
                    Try
                        If dg2.Rows(p).Cells(q).Value.ToString <> "" Then
                            tot = tot + Val(dg2.Rows(p).Cells(q).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                rowStripe.Cells(q).Value = Format(tot, "0.000")
            Next
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the SaleMaster invoices dated within dp1..dp2 in dg1, sorted by invoice date and then
    ''' invoice. NetAmt comes back as text formatted to 2 decimals in the Amount column, and co
    ''' shows the row count.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where  cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),Invoice"
        Try
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, dp1.Text, dp2.Text)
            Dim ds As New DataSet
            dg1.DataSource = ds
            Dim r As Integer = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' Indexes follow the select list, so 2 is Buyer and 3 is BuyerAddress.
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Width = 300
            Dim tot As Double = 0.0
            For i = 0 To r - 1
                ' The Amount text is converted to a number implicitly for the sum.
                tot = tot + ds.Tables("cha").Rows(i).Item(4).ToString
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the invoice in column 0 of the double-clicked row in a new SaleOthersAttaGST form, but
    ''' only if SaleMaster has a matching row. Non-numeric text in column 0 makes CDbl throw, and
    ''' the empty Catch ignores it without any message.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Dim v As String
        Try
            ' Rejects the header (RowIndex -1) and the grid's last row, which is the new-row line.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            v = dg1.Rows(e.RowIndex).Cells(0).Value.ToString()
            If v = "" Then
                Exit Sub
            End If
            st = "select  * from SaleMaster where Invoice=?"
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, CDbl(v))
            Dim dss As New DataSet
            Dim r As Integer = adp.Fill(dss, "cha")
            If r <> 0 Then
                Dim f As New SaleOthersAttaGST
                f.cNo.Text = v
                ' Calls the form's handler directly after setting cNo, so the form loads the
                ' invoice before it is shown.
                f.cNo_SelectedIndexChanged(sender, e)
                f.Show()
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click


    End Sub

    ''' <summary>
    ''' Clears the BMC, both grids, and every total and difference box. Setting totalM to 0 also
    ''' resets qt through totalM's TextChanged handler.
    ''' </summary>
    Private Sub refre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refre.Click
        init()
        totalF.Text = 0
        totalM.Text = 0
        totalS.Text = 0
        tF.Text = 0
        tM.Text = 0
        tS.Text = 0
        kgq.Text = 0
        kgf.Text = 0
        kgs.Text = 0
    End Sub

    ''' <summary>
    ''' Binds both grids to one new empty DataSet, so neither grid shows any rows.
    ''' </summary>
    Sub init()
        bmc.Text = ""
        Dim ds As New DataSet
        dg1.DataSource = ds
        dg2.DataSource = ds
    End Sub

    ''' <summary>
    ''' Fills the start-shift list when it is clicked, so it offers only the shifts that have
    ''' MilkPurchase bills for this BMC on the dp1 date. BILL_Dat is compared with the dp1 text
    ''' directly, so both must be written in the same form.
    ''' </summary>
    Private Sub shi1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles shi1.Click
        If bmc.Text = "" Then
            MsgBox("Empty BMC.")
            Exit Sub
        End If
        st = "select distinct Shift from MilkPurchase where BILL_Dat=? and BMC=?"
        adp = New OleDbDataAdapter(st, cn)
        AddParams(adp.SelectCommand, dp1.Text, bmc.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi1.Items.Clear()
        For i = 0 To r - 1
            shi1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub shi1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same as the start-shift list, but for the end shift on the dp2 date.
    ''' </summary>
    Private Sub shi2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles shi2.Click
        If bmc.Text = "" Then
            MsgBox("Empty BMC.")
            Exit Sub
        End If
        st = "select distinct Shift from MilkPurchase where BILL_Dat=? and BMC=?"
        adp = New OleDbDataAdapter(st, cn)
        AddParams(adp.SelectCommand, dp2.Text, bmc.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi2.Items.Clear()
        For i = 0 To r - 1
            shi2.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub shi2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' qt mirrors the total purchased milk and is the quantity used by the fat, SNF, rate and
    ''' amount calculations.
    ''' </summary>
    Private Sub totalM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalM.TextChanged
        qt.Text = totalM.Text
    End Sub

    Private Sub fatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fatP.Leave
        Try
            ' Fat kg = qt × fat% / 100, to 4 decimals. For example, 1000 × 4.5 / 100 gives
            ' 45.0000. Non-numeric input leaves fatQ unchanged.
            fatQ.Text = Format(CDbl(qt.Text) * CDbl(fatP.Text) / 100, "0.0000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatP.TextChanged

    End Sub

    Private Sub snfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles snfP.Leave
        Try
            ' SNF kg = qt × SNF% / 100. For example, 1000 × 8.5 / 100 gives 85.0000.
            snfQ.Text = Format(CDbl(qt.Text) * CDbl(snfP.Text) / 100, "0.0000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub snfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfP.TextChanged

    End Sub

    Private Sub Mrat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mrat.Click
        RateFind()
    End Sub
    ''' <summary>
    ''' Looks up MilkRate by exact FAT and SNF and by a BMC value containing the chosen BMC name. It
    ''' puts column index 2 of the first row returned into Mrat, or 0 if no row matches. No order is
    ''' given, so with several matches the first row returned wins. Parse errors are ignored and
    ''' leave Mrat unchanged.
    ''' </summary>
    Sub RateFind()
        Try
            st = "select * from MilkRate where FAT=? and SNF=? and BMC like ?"
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, CDbl(fatP.Text), CDbl(snfP.Text), "%" & bmc.Text & "%")
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                Mrat.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
            Else
                Mrat.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Mrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mrat.Leave
        Try
            ' Amount = rate × qt rounded down. For example, rate 32.5 and qt 1001 give 32532.5,
            ' which becomes 32532.
            Mamt.Text = Math.Floor(CDbl(Mrat.Text) * CDbl(qt.Text))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Mrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mrat.TextChanged

    End Sub

    ''' <summary>
    ''' Needs a BMC and non-zero totalA and qt, so a purchase report must have been run first. It
    ''' refreshes the rate and then splits the purchase amount. For example, totalA 35000 and Mamt
    ''' 32532 give exAmt 2468, and exRat = 2468 / 1001 = 2.47.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If bmc.Text = "" Then
            MsgBox("Empty BMC.")
            Exit Sub
        End If
        If Val(totalA.Text) = 0 Or Val(qt.Text) = 0 Then
            MsgBox("No Purchase Present.")
            Exit Sub
        End If
        RateFind()
        ' Guards the CDbl calls below against non-numeric text in Mrat.
        If Not IsNumeric(Mrat.Text) Then
            MsgBox("Rate Not Found.")
            Exit Sub
        End If
        Mamt.Text = Math.Floor(CDbl(Mrat.Text) * CDbl(qt.Text))
        exAmt.Text = CDbl(totalA.Text) - CDbl(Mamt.Text)
        exRat.Text = Format(Val(exAmt.Text) / CDbl(qt.Text), "0.00")
    End Sub

    ''' <summary>
    ''' Runs the purchase stage and then the receive stage, each with a period filter. With shifts
    ''' filled, it takes the dp1 shift, the dp2 shift, and every day strictly between them. For
    ''' example, dp1 day 1 evening and dp2 day 5 morning cover day 1 evening, days 2 to 4 in full,
    ''' and day 5 morning.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim ndate As String
        Dim xdate As String
        ' ndate and xdate are the first and last full days inside the range, formatted as
        ' dd-MM-yyyy for the cdate comparison below.
        Dim dt1 As Date = CDate(dp1.Text).AddDays(1)
        Dim dt2 As Date = CDate(dp2.Text).AddDays(-1)

        ndate = String.Format("{0}-{1}-{2}", Format(CDate(dt1).Day, "00"), Format(CDate(dt1).Month, "00"), Format(CDate(dt1).Year, "0000"))
        xdate = String.Format("{0}-{1}-{2}", Format(CDate(dt2).Day, "00"), Format(CDate(dt2).Month, "00"), Format(CDate(dt2).Year, "0000"))
        ' The dates must be at least two days apart, so there is at least one full day between
        ' them. For example, day 1 to day 3 gives 2, and ndate and xdate are both day 2.
        Dim daysx As Integer = DateDiff(DateInterval.Day, CDate(dp1.Text), CDate(dp2.Text))
        If daysx <= 1 Then
            MsgBox("Periodic Dates are not correct.")
            Exit Sub
        End If
        Try
            Dim r As Integer
            Dim args() As Object

            If bmc.Text = "" Then
                MsgBox("Empty BMC.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from MilkPurchaseMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            If shi1.Text = "" And shi2.Text = "" Then
                st = "select distinct Supplier from MilkPurchase where  BMC=? and  cdate(BILL_Dat) between cdate(?) and cdate(?) order by 1"
                args = {bmc.Text, dp1.Text, dp2.Text}
            ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                ' The third condition adds every shift of the days between ndate and xdate to the
                ' two edge shifts.
                st = "select distinct Supplier from MilkPurchase where  BMC=? and  ((BILL_Dat=? and Shift=?) or (BILL_Dat=? and Shift=?) or (cdate(BILL_Dat) between cdate(?) and cdate(?))) order by 1"
                args = {bmc.Text, dp1.Text, shi1.Text, dp2.Text, shi2.Text, ndate, xdate}
            Else
                MsgBox("Both Shift Not Full/Empty.")
                Exit Sub
            End If
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, args)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim totc As Double = 0.0
            Dim totf As Double = 0.0
            Dim tots As Double = 0.0
            Dim tota As Double = 0.0
            For i = 0 To r - 1
                Dim sup As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                args = {sup}
                st = "INSERT INTO MilkPurchaseMonth(PMonth, CENTER_NAME) VALUES('',?)"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, args)
                cmd.ExecuteNonQuery()

                If shi1.Text = "" And shi2.Text = "" Then
                    st = "select BILL_Dat, sum(QtyKG), sum(KgFat), sum(KgSnf), sum(AmtMilk)  from MilkPurchase where Supplier=? and cdate(BILL_Dat) between cdate(?) and cdate(?) group by BILL_Dat"
                    args = {sup, dp1.Text, dp2.Text}
                ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                    st = "select BILL_Dat, sum(QtyKG), sum(KgFat), sum(KgSnf), sum(AmtMilk)  from MilkPurchase where Supplier=? and ((BILL_Dat=? and Shift=?) or (BILL_Dat=? and Shift=?) or (cdate(BILL_Dat) between cdate(?) and cdate(?))) group by BILL_Dat"
                    args = {sup, dp1.Text, shi1.Text, dp2.Text, shi2.Text, ndate, xdate}
                End If
                adp = New OleDbDataAdapter(st, cn)
                AddParams(adp.SelectCommand, args)
                Dim ds As New DataSet
                Dim r1 As Integer = adp.Fill(ds, "cha")
                Dim tmilk As Double = 0.0
                Dim tfat As Double = 0.0
                Dim tsnf As Double = 0.0
                Dim tamount As Double = 0.0

                For j = 0 To r1 - 1
                    Dim dat As String = ds.Tables("cha").Rows(j).Item(0).ToString
                    Dim milk As Double = Format(Val(ds.Tables("cha").Rows(j).Item(1).ToString), "0.000")
                    Dim fat As Double = Format(Val(ds.Tables("cha").Rows(j).Item(2).ToString), "0.00")
                    Dim snf As Double = Format(Val(ds.Tables("cha").Rows(j).Item(3).ToString), "0.00")
                    Dim amt As Double = Format(Val(ds.Tables("cha").Rows(j).Item(4).ToString), "0.00")
                    tmilk = tmilk + milk
                    tfat = tfat + fat
                    tsnf = tsnf + snf
                    tamount = tamount + amt
                    Dim date1 As String = dat.Substring(0, 2)
                    st = "update MilkPurchaseMonth set  " & date1 & "_MilkKG=" & SqlNum(milk) & ", " & date1 & "_FatKG=" & SqlNum(fat) & ", " & date1 & "_SnfKG=" & SqlNum(snf) & ", " & date1 & "_Amount=" & SqlNum(amt) & "  where CENTER_NAME=?"
                    cmd = New OleDbCommand(st, cn)
                    AddParams(cmd, sup)
                    cmd.ExecuteNonQuery()
                Next
                st = "update MilkPurchaseMonth set SLNO=" & (i + 1) & ", MONTH_MilkKG=" & SqlNum(tmilk) & ", MONTH_FatKG=" & SqlNum(tfat) & ", MONTH_SnfKG=" & SqlNum(tsnf) & ", MONTH_Amount=" & SqlNum(tamount) & " where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
                totc = totc + tmilk
                totf = totf + tfat
                tots = tots + tsnf
                tota = tota + tamount
                ' Unlike Sal_Click, a failure of this update (for example, with zero milk) is
                ' ignored, and the loop goes on to the WEIGHT and COMM_Amount updates.
                Try
                    st = "update MilkPurchaseMonth set TOTALFAT=MONTH_FatKG, AVG_Fat=format(MONTH_FatKG*100/MONTH_MilkKG,'0.00'), AVG_Snf=format(MONTH_SnfKG*100/MONTH_MilkKG,'0.00')   where CENTER_NAME=?"
                    cmd = New OleDbCommand(st, cn)
                    AddParams(cmd, sup)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                st = "update MilkPurchaseMonth set WEIGHT=format(TOTALFAT*100/5.8,'0.000') where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
                st = "update MilkPurchaseMonth set COMM_Amount=format(WEIGHT*0.75,'0.00')   where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, sup)
                cmd.ExecuteNonQuery()
            Next
            totalM.Text = totc
            totalF.Text = totf
            totalS.Text = tots
            totalA.Text = tota
            st = "select * from MilkPurchaseMonth"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 80
            dg1.Columns(1).Width = 50

            dg1.Columns(2).Width = 150
            dg1.Columns(2).Frozen = True

            For q As Integer = 6 To dg1.ColumnCount - 1 Step 4
                dg1.Columns(q).DefaultCellStyle.BackColor = Color.LightGreen
            Next

            Dim rowStripe As DataGridViewRow
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim lastRow As Integer = dg1.Rows.Count - 2
            rowStripe = dg1.Rows.Item(lastRow)
            Dim tot As Double = 0.0
            Dim gorand As Double = 0.0
            rowStripe.Cells(2).Value = "  TOTAL ="
            rowStripe.DefaultCellStyle.BackColor = Color.Yellow
            rowStripe.DefaultCellStyle.Font = New Font("Tahoma", 9)

            For q = 3 To dg1.ColumnCount - 1
                tot = 0.0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(q).Value.ToString <> "" Then
                            tot = tot + Val(dg1.Rows(p).Cells(q).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                rowStripe.Cells(q).Value = Format(tot, "0.000")
            Next
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        ' The second stage runs only when the first stage did not leave through Exit Sub, since
        ' Exit Sub inside the first Try returns from the whole handler after its Finally.
        Try
            Dim r As Integer
            Dim args() As Object

            If bmc.Text = "" Then
                MsgBox("Empty BMC.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Replaces the purchase rows with the single receive row. dg1 keeps showing the
            ' purchase data from its own DataSet.
            st = "delete from MilkPurchaseMonth"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            args = {bmc.Text}
            st = "INSERT INTO MilkPurchaseMonth(PMonth, CENTER_NAME) VALUES('',?)"
            cmd = New OleDbCommand(st, cn)
            AddParams(cmd, args)
            cmd.ExecuteNonQuery()
            If shi1.Text = "" And shi2.Text = "" Then
                st = "select PurchaseDate, sum(Qty), sum(KgFat), sum(KgSnf), sum(Amount)  from MilkReceive where BMC=? and cdate(PurchaseDate) between cdate(?) and cdate(?) group by PurchaseDate"
                args = {bmc.Text, dp1.Text, dp2.Text}
            ElseIf shi1.Text <> "" And shi2.Text <> "" Then
                ' Uses the same edge-shift and middle-days filter as the first stage, applied to
                ' PurchaseDate and PurchaseShift.
                st = "select PurchaseDate, sum(Qty), sum(KgFat), sum(KgSnf), sum(Amount)  from MilkReceive where BMC=? and ((PurchaseDate=? and PurchaseShift=?) or (PurchaseDate=? and PurchaseShift=?) or (cdate(PurchaseDate) between cdate(?) and cdate(?))) group by PurchaseDate"
                args = {bmc.Text, dp1.Text, shi1.Text, dp2.Text, shi2.Text, ndate, xdate}
            End If
            adp = New OleDbDataAdapter(st, cn)
            AddParams(adp.SelectCommand, args)
            Dim ds As New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")
            Dim tmilk As Double = 0.0
            Dim tfat As Double = 0.0
            Dim tsnf As Double = 0.0
            Dim tamount As Double = 0.0

            For j = 0 To r1 - 1
                Dim dat As String = ds.Tables("cha").Rows(j).Item(0).ToString
                Dim milk As Double = Format(Val(ds.Tables("cha").Rows(j).Item(1).ToString), "0.000")
                Dim fat As Double = Format(Val(ds.Tables("cha").Rows(j).Item(2).ToString), "0.00")
                Dim snf As Double = Format(Val(ds.Tables("cha").Rows(j).Item(3).ToString), "0.00")
                Dim amt As Double = Format(Val(ds.Tables("cha").Rows(j).Item(4).ToString), "0.00")
                tmilk = tmilk + milk
                tfat = tfat + fat
                tsnf = tsnf + snf
                tamount = tamount + amt
                Dim date1 As String = dat.Substring(0, 2)
                st = "update MilkPurchaseMonth set  " & date1 & "_MilkKG=" & SqlNum(milk) & ", " & date1 & "_FatKG=" & SqlNum(fat) & ", " & date1 & "_SnfKG=" & SqlNum(snf) & ", " & date1 & "_Amount=" & SqlNum(amt) & "  where CENTER_NAME=?"
                cmd = New OleDbCommand(st, cn)
                AddParams(cmd, bmc.Text)
                cmd.ExecuteNonQuery()
            Next
            st = "update MilkPurchaseMonth set SLNO=" & 1 & ", MONTH_MilkKG=" & SqlNum(tmilk) & ", MONTH_FatKG=" & SqlNum(tfat) & ", MONTH_SnfKG=" & SqlNum(tsnf) & ", MONTH_Amount=" & SqlNum(tamount) & " where CENTER_NAME=?"
            cmd = New OleDbCommand(st, cn)
            AddParams(cmd, bmc.Text)
            cmd.ExecuteNonQuery()
            tM.Text = tmilk
            tF.Text = tfat
            tS.Text = tsnf
            ' Received minus purchased, using the totals the first stage just wrote to totalM,
            ' totalF and totalS.
            kgq.Text = Format(tmilk - totalM.Text, "0.000")
            kgf.Text = Format(tfat - totalF.Text, "0.00")
            kgs.Text = Format(tsnf - totalS.Text, "0.00")

            st = "select * from MilkPurchaseMonth"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"

            dg2.Columns(0).Width = 80
            dg2.Columns(1).Width = 50

            dg2.Columns(2).Width = 150
            dg2.Columns(2).Frozen = True

            For q As Integer = 6 To dg2.ColumnCount - 1 Step 4
                dg2.Columns(q).DefaultCellStyle.BackColor = Color.LightGreen
            Next

            Dim rowStripe As DataGridViewRow
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim lastRow As Integer = dg2.Rows.Count - 2
            rowStripe = dg2.Rows.Item(lastRow)
            Dim tot As Double = 0.0
            Dim gorand As Double = 0.0
            rowStripe.Cells(2).Value = "  TOTAL ="
            rowStripe.DefaultCellStyle.BackColor = Color.Yellow
            rowStripe.DefaultCellStyle.Font = New Font("Tahoma", 9)

            For q = 3 To dg2.ColumnCount - 1
                tot = 0.0
                For p = 0 To dg2.RowCount - 1
                    Try
                        If dg2.Rows(p).Cells(q).Value.ToString <> "" Then
                            tot = tot + Val(dg2.Rows(p).Cells(q).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                rowStripe.Cells(q).Value = Format(tot, "0.000")
            Next
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

End Class
