Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System
Imports System.Text
Namespace Global.StoreApp2425
Public Class KhoasRec
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Releases the COM reference held by obj, ignores any failure, and then forces a garbage
    ''' collection so the Excel process can exit. Because obj is passed ByVal, setting it to Nothing
    ''' clears only this local copy; callers clear their own variables, as exp_excel_Click does with
    ''' xlApp.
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
    ''' Exports whatever dg1 currently shows to report.xls. Headers go to worksheet row 1 and each
    ''' grid row i goes to worksheet row i+2, because Excel cells are 1-based; for example, grid
    ''' cell (row 0, column 2) lands in worksheet cell (2, 3). The workbook is saved, Excel is quit
    ''' and released, and the file is then reopened in a new Excel process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.ApplicationClass = Nothing
        Try
            Dim misValue As Object = System.Reflection.Missing.Value
            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = xlApp.Workbooks.Add(misValue)
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = xlWorkBook.Sheets("sheet1")
            Dim i, j As Integer
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next


            ' Stops at RowCount - 2 so the grid's trailing new-row line, whose cells hold no
            ' value, is not exported; with 5 visible data rows RowCount is 6 and i runs 0 to 4.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the cell as text, so date-like
                    ' columns keep the grid's text and are not reinterpreted as Excel dates.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    ' Code columns get the same apostrophe, overwriting the value just written, so
                    ' a code such as 007 stays text and does not become the number 7.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If

                Next
            Next


            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare file name against the process's current directory, so
            ' the report is saved wherever that directory points at the time of the click.
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))

            ' The workbook is closed and Excel quit before the COM objects are released so the
            ' Excel process can end; xlApp is then set to Nothing so the Catch block does not quit
            ' it a second time.
            xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlApp)
            xlApp = Nothing
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in double quotes so a folder name with spaces reaches Excel as a
            ' single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
            If xlApp IsNot Nothing Then
                ' With alerts off, Quit does not stop on a save prompt for the half-built
                ' workbook.
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                releaseObject(xlApp)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opening the form runs the same reset as the New button, so stock figures and the batch list
    ''' are loaded before the user picks anything.
    ''' </summary>
    Private Sub PanRecInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        new_inv_Click(sender, e)

    End Sub


    ''' <summary>
    ''' Computes the current KHOA stock as three figures: jar pieces (Spc), jar weight (Swt) and
    ''' loose weight (Lwt). Each starts from the Brand row for commodity KHOA, adds what was
    ''' received in KHOARec and subtracts what was issued for cutting in KHOACutMaster. Loose weight
    ''' also gains RecLooseWt from cutting and loses the LOOSE KHOA quantity used in ProcessItem.
    ''' Text-to-number conversions are implicit, so a non-numeric stored value lands in the Catch
    ''' and leaves the labels unchanged.
    ''' </summary>
    Sub KHOABlockStock()

        Try
            Dim j As Integer = 0
            Dim gQty As Double = 0, gFat As Double = 0, gSnf As Double = 0
            Dim c As Integer = 0, cQty As Double = 0, cFat As Double = 0, cSnf As Double = 0, jQty As Double = 0, jFat As Double = 0, jSnf As Double = 0
            Dim jrs As Integer = 0
            Dim r As Integer
            st = "select * from Brand where Commodity='KHOA'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Only the first Brand row is read, and with no row the opening figures stay 0.
            ' Columns 1, 2 and 3 are taken by position as opening pieces, jar weight and loose
            ' weight.
            If r <> 0 Then
                j = ds1.Tables("cha").Rows(0).Item(1).ToString
                gQty = ds1.Tables("cha").Rows(0).Item(2).ToString
                gFat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            st = "select sum(JarPcs), sum(JarWt) from KHOARec"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' An aggregate over a whole table always returns one row, even when the table is
            ' empty. The sums are then DBNull, whose text is empty, so this test keeps the zero
            ' defaults rather than failing on conversion. Only the weight sum is tested, and the
            ' pieces sum is assumed to be empty along with it.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                c = ds1.Tables("cha").Rows(0).Item(0).ToString
                cQty = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            st = "select sum(IssJarPcs), sum(IssJarWt), sum(RecLooseWt), sum(WasteWt) from KHOACutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Same empty-table guard as above; column 2 of this row is the loose weight recovered
            ' during cutting.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                jrs = ds1.Tables("cha").Rows(0).Item(0).ToString
                jQty = ds1.Tables("cha").Rows(0).Item(1).ToString
                cSnf = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE KHOA'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                jSnf = ds1.Tables("cha").Rows(0).Item(0).ToString

            End If

            ' Worked example: opening 10 pcs, 50 kg and 5 kg loose; received 4 pcs and 20 kg;
            ' issued for cutting 3 pcs and 15 kg with 2 kg loose recovered; 1 kg loose used in
            ' processing. This gives Spc 11, Swt 55 and Lwt 6.
            j = j + c - jrs
            gQty = gQty + cQty - jQty
            gSnf = gFat + cSnf - jSnf
            Spc.Text = j
            Swt.Text = gQty
            Lwt.Text = gSnf

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Proposes the next ProcessMaster ID as the current maximum plus one, or 1 when the table is
    ''' empty because max then returns DBNull. For example, a maximum of 41 puts 42 into cNo.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet

        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim bilId As Integer = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = bilId
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a new selection. It refreshes the stock figures, empties the visible
    ''' grids by binding empty DataSets, zeroes the entry fields and counters, and reloads cNo with
    ''' the IDs of every KHOA batch in ascending order.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            KHOABlockStock()
            Dim ds As New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0
            Brem.Text = ""

            woQty.Text = 0

            st = "select  ID from ProcessMaster where Type='KHOA' order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            ' r is the number of batch rows, so the list gets one entry per KHOA batch; the
            ' Items.Clear above keeps repeated clicks from stacking duplicates.
            For i As Integer = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' With no KHOA batch there is nothing to receive against, so the form is closed; the
            ' field resets below still run before the handler returns.
            If r = 0 Then
                MsgBox("No Batch Found for 'KHOA'")
                Me.WindowState = FormWindowState.Normal ' Mono's Show reads a maximized form's handle after Load, which Close disposes
                Me.Close()
            End If
            co.Text = 0
            co2.Text = 0
            co3.Text = 0


            Bty.Text = ""
            Bqt.Text = 0
            BfatP.Text = 0
            BsnfP.Text = 0
            BfatK.Text = 0
            BsnfK.Text = 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads everything about the chosen batch: the ProcessMaster header into the batch fields, the
    ''' ingredient summary into dg2, other items into dg3, and the KHOA receive record into the
    ''' entry fields and dg1. It runs whenever cNo's selection changes, including when the arrow
    ''' buttons or a grid double-click set cNo.Text to a listed ID.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            Try
                st = "select  * from ProcessMaster where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ' CDbl rejects a non-numeric ID here, which lands in the Catch below as a
                ' selection error before any query runs.
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
                Dim ds As New DataSet

                r = adp.Fill(ds, "cha")
                If r = 0 Then
                    MsgBox(" Invalid ID.")
                    Exit Sub
                End If
                ' Fields are read by column position, so they depend on ProcessMaster keeping its
                ' column order; position 7, for example, is the batch quantity that the fat and
                ' SNF kg fields are computed from.
                cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
                Bty.Text = ds.Tables("cha").Rows(0).Item(3).ToString
                Bshi.Text = ds.Tables("cha").Rows(0).Item(4).ToString
                BqtLtr.Text = ds.Tables("cha").Rows(0).Item(6).ToString
                Bqt.Text = ds.Tables("cha").Rows(0).Item(7).ToString
                BfatP.Text = ds.Tables("cha").Rows(0).Item(8).ToString
                BsnfP.Text = ds.Tables("cha").Rows(0).Item(9).ToString
                BfatK.Text = ds.Tables("cha").Rows(0).Item(10).ToString
                BsnfK.Text = ds.Tables("cha").Rows(0).Item(11).ToString
                ' This remark is provisional: the receive record's remark below replaces it, or it
                ' is cleared when the batch has no receive yet.
                Brem.Text = ds.Tables("cha").Rows(0).Item(14).ToString

                ' dispItem builds its own grouped query from cNo, so the text assigned to st here
                ' is not what it runs; dispItemOther does run the text it is given.
                st = "select * from ProcessItem where ID=" & BatchIdText()
                Call dispItem(st)
                st = "select * from ProcessItemOther where Id=" & BatchIdText()
                Call dispItemOther(st)


                st = "select  * from KHOARec where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
                ds = New DataSet

                r = adp.Fill(ds, "cha")
                ' For a batch without a receive, this zeroes the entry fields and empties dg1 so a
                ' save starts from a blank record; the header and item grids above stay filled.
                If r = 0 Then
                    Npc.Text = 0
                    Nwt.Text = 0
                    Brem.Text = ""
                    dg1.DataSource = New DataSet
                    MsgBox("No Receive Done.")
                    Exit Sub
                End If
                ' KHOARec columns 1, 2 and 3 are pieces, weight and remark, the same order
                ' saveMaster_Click inserts them in.
                Npc.Text = ds.Tables("cha").Rows(0).Item(1).ToString
                Nwt.Text = ds.Tables("cha").Rows(0).Item(2).ToString
                Brem.Text = ds.Tables("cha").Rows(0).Item(3).ToString

                st = "select * from KHOARec where Id=" & BatchIdText()
                Call dispMaster(st)

            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)

            End Try
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Returns the batch ID from cNo as invariant-culture text, so it reads like 12 or 12.5 with a
    ''' dot whatever the user's locale, ready to splice into SQL. Non-numeric text throws from CDbl
    ''' rather than reaching the query.
    ''' </summary>
    Private Function BatchIdText() As String
        Return CDbl(cNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Shows the batch's ingredients in dg2, one row per commodity with quantity, fat kg and SNF kg
    ''' summed over the batch, and puts the row count in co2. The ss argument is not read; the batch
    ''' comes from cNo through BatchIdText.
    ''' </summary>
    Sub dispItem(ByVal ss As String)
        st = "select ID,Commodity,sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=" & BatchIdText() & " group by ID,Commodity order by 1"

        ds = New DataSet

        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(2).Width = 50
        dg2.Columns(2).Width = 50
        ' Column 2 is the summed Quantity; for two commodities of 12.5 and 7.25, mixT shows 19.75.
        Dim tot As Double = 0
        For i = 0 To r - 1
            tot = tot + ds.Tables("mat_req").Rows(i).Item(2).ToString
        Next
        mixT.Text = Format(tot, "0.00")
    End Sub
    ''' <summary>
    ''' Runs the given query into dg3, shows the row count in co3 and shows the total of column 4 in
    ''' tot3 with two decimals.
    ''' </summary>
    Sub dispItemOther(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co3.Text = r
        dg3.DataSource = ds
        dg3.DataMember = "mat_req"
        Dim tot As Double = 0, rate As Double = 0
        For i = 0 To r - 1
            ' Each cell's text is converted implicitly to Double, so a DBNull cell (empty text) or
            ' a non-numeric value throws out of this method to the caller's Catch.
            tot = tot + ds.Tables("mat_req").Rows(i).Item(4).ToString
            rate = rate + ds.Tables("mat_req").Rows(i).Item(6).ToString
        Next
        tot3.Text = Format(tot, "0.00")

    End Sub
    ''' <summary>
    ''' Runs the given query into dg1, puts the row count in co and puts the sum of column 4 into
    ''' woQty with two decimals.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim tot As Double = 0
        For i = 0 To r - 1
            tot = tot + ds.Tables("mat_req").Rows(i).Item(4).ToString

        Next
        woQty.Text = Format(tot, "0.00")

    End Sub
    ''' <summary>
    ''' Runs the given query into dg1 and shows its row count in co. Binding an empty DataSet first
    ''' clears the old rows from the grid even if the query then fails.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"

    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a data row copies its first cell into cNo; in the KHOARec lists shown by
    ''' dispMaster that cell is the batch ID, so the batch is selected when the value is one of
    ''' cNo's items. Header clicks (row -1) and the trailing new-row line are refused.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or (e.RowIndex = (dg1.RowCount - 1)) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fat kg is batch quantity times fat percent over 100, so quantity 200 at 6 percent gives
    ''' 12.00. Non-numeric input is swallowed and the previous kg value stays in place.
    ''' </summary>
    Private Sub BfatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try
            BfatK.Text = Format(Bqt.Text * BfatP.Text / 100, "0.00")


        Catch ex As Exception
        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub

    ''' <summary>
    ''' SNF kg uses the same rule: quantity 200 at 8.5 percent gives 17.00.
    ''' </summary>
    Private Sub BsnfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format(Bqt.Text * BsnfP.Text / 100, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub


    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click

    End Sub

    ''' <summary>
    ''' Lists KHOARec rows whose batch date in ProcessMaster lies between the two pickers, both ends
    ''' included. BatchDate and the picker texts are converted with cdate, so the comparison is by
    ''' date and not by text.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        st = "select * from KHOARec where Id in(select Id from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by Id"
        Call dispMaster(st)
    End Sub


    ''' <summary>
    ''' Steps cNo to the previous ID in its list; for items 5, 8 and 9 with 8 shown, it moves to 5.
    ''' It does nothing on the first item, on empty text, or when the text is not in the list,
    ''' because IndexOf then returns -1.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim a As Integer
        Select Case cNo.Text
            Case ""
            Case Else
                If cNo.Items.Count = 0 Then Exit Sub
                a = cNo.Items.IndexOf(cNo.Text)
                If a < 1 Then Exit Sub
                a = a - 1
                Me.cNo.Text = cNo.Items.Item(a)
        End Select
    End Sub

    ''' <summary>
    ''' Steps cNo to the next ID in its list. Empty text, or text not found (IndexOf -1 becomes 0),
    ''' jumps to the first item, and the last item stays put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim a As Integer = 0
        If cNo.Items.Count = 0 Then Exit Sub
        Select Case cNo.Text
            Case "" : a = 0
            Case Else
                a = cNo.Items.IndexOf(cNo.Text)
                If a = cNo.Items.Count - 1 Then Exit Sub
                a = a + 1
        End Select
        Me.cNo.Text = cNo.Items.Item(a)

    End Sub

    ''' <summary>
    ''' Builds a per-batch cutting register for the date range in a scratch table, SaleRegTemp. It
    ''' holds one row per KHOACutMaster batch and one NUMBER column per product code cut in the
    ''' range, filled with that batch's cut quantity, followed by a TotalQty column and a
    ''' grand-total row. The first Try builds and fills the table and always closes cn; the second
    ''' reopens cn to add the total column and display the result.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Dropping first lets the table be rebuilt with this run's product columns; the error
            ' raised when the table does not exist yet is ignored so the build can go on.
            Try

                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' These distinct product codes become the column names, so the column set follows only
            ' the products actually cut in the range.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet

            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")


            Dim st2 As String
            st2 = ""
            st2 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For j As Integer = 0 To r - 1
                Dim productCode As String
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                ' Brackets let codes with spaces or symbols serve as column names, and default 0
                ' lets the updates below add to a column without meeting nulls.
                st2 = st2 & ", [" & productCode & "] NUMBER default 0"
            Next
            st2 = st2 & ")"

            cmd = New OleDbCommand(st2, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            ' One row per batch, keyed by ID, so each cut item below can be added to its own
            ' batch's row.
            st = st & "select  'KHOA', Shift, IssJarWt, CuttingDate, ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            Dim k As Integer = adp.Fill(ds, "cha")

            For jj As Integer = 0 To k - 1
                Dim batchId As String = ds.Tables("cha").Rows(jj).Item(0).ToString
                ' Joining KHOACutItem to Commo maps each cut commodity to its product code, which
                ' names the column to add to.
                st = "select  ProductCode, Qty from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId

                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet

                Dim itemCount As Integer = adp.Fill(dsDepo, "cha")
                For i As Integer = 0 To itemCount - 1

                    Dim pcd, qty2 As String
                    Dim qty3 As Double
                    pcd = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                    qty2 = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                    qty3 = qty2
                    ' Adding to the existing value means two items with the same product code in
                    ' one batch accumulate; for example, 2.5 and 1.5 give 4.
                    st = "Update SaleRegTemp set [" & pcd & "]=[" & pcd & "]+" & qty2 & " where ID=" & batchId

                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added after the product columns so it is the last column, the position
            ' the row-total loop writes to.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            co.Text = r

            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(1).Width = 70
            dg1.Columns(2).Width = 70
            dg1.Columns(3).Width = 100
            dg1.Columns(4).Width = 70
            Dim total, total2 As Double
            total2 = 0
            total = 0

            ' Columns 0 to 4 are Type, Shift, BatchQty, BatchDate and ID; the columns from 5 to
            ' the one before last are products. RowCount - 2 skips the new-row line.
            For i = 0 To dg1.RowCount - 2
                total = 0
                total2 = 0
                For p = 5 To dg1.ColumnCount - 2

                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then total = total + Val(dg1.Rows(i).Cells(p).Value.ToString)
                    Catch ex As Exception

                    End Try


                Next
                ' After the loop, p is one past the last product column, which is the TotalQty
                ' column. With products P1 and P2 the grid has 8 columns, p runs 5 to 6 and the
                ' total goes into column 7; with no products, p starts and ends at 5 (TotalQty),
                ' which gets 0.
                dg1.Rows(i).Cells(p).Value = Format(total, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next
            Dim rowc, colc As Integer
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The blank DataRow appended above is the last data row, just above the new-row line,
            ' so Count - 2 picks it as the totals row.
            rowc = dg1.Rows.Count - 2
            Dim newRow As DataGridViewRow = dg1.Rows(rowc)
            total2 = 0
            total = 0

            newRow.Cells(0).Value = "  TOTAL ="
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Drawing.Font("Tahoma", 9)


            ' Column totals run from the first product column through TotalQty. The totals row is
            ' summed while its cell is still empty, and the new-row line throws on its Nothing
            ' value into the empty Catch, so neither adds to the sum.
            For colc = 5 To dg1.ColumnCount - 1

                total2 = 0

                For p = 0 To dg1.RowCount - 1

                    Try
                        ' Val reads the leading number of the text with a dot as the decimal
                        ' point, so the 0.00000 strings written above still sum correctly; for
                        ' example, 3.50000 and 1.25000 give 4.75.
                        If Not dg1.Rows(p).Cells(colc).Value.ToString = "" Then total2 = total2 + Val(dg1.Rows(p).Cells(colc).Value.ToString)
                    Catch ex As Exception
                    End Try

                Next

                newRow.Cells(colc).Value = Format(total2, "0.00")

            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Builds the same register as detail_Click but summarised by shift. SaleRegTemp gets one row
    ''' per shift with the batch weight summed, and each batch's cut product quantities are added to
    ''' the row for its shift. Product columns start at index 3 here because there is no date or ID
    ''' column.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try

                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet

            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")


            Dim st2 As String
            st2 = ""
            st2 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For j As Integer = 0 To r - 1
                Dim productCode As String
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                st2 = st2 & ", [" & productCode & "] NUMBER default 0"
            Next
            st2 = st2 & ")"

            cmd = New OleDbCommand(st2, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'KHOA', Shift, sum(IssJarWt) from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            Dim k As Integer = adp.Fill(ds, "cha")

            For jj As Integer = 0 To k - 1
                Dim batchId As String = ds.Tables("cha").Rows(jj).Item(0).ToString
                Dim batchType As String = "KHOA"

                st = "select  ProductCode, Qty from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId

                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet

                Dim itemCount As Integer = adp.Fill(dsDepo, "cha")
                For i As Integer = 0 To itemCount - 1

                    Dim pcd, qty2 As String
                    Dim qty3 As Double
                    pcd = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                    qty2 = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                    qty3 = qty2
                    ' Concatenating Shift with '' turns the stored shift into text, so a row whose
                    ' shift is null can still match the string parameter, which is empty text in
                    ' that case.
                    st = "Update SaleRegTemp set [" & pcd & "]=[" & pcd & "]+" & qty2 & " where Type='" & batchType & "' and Shift & ''=?"

                    cmd = New OleDbCommand(st, cn)
                    ' Column 2 of the KHOACutMaster row is taken as the batch's shift. For
                    ' example, two batches on the same shift cutting 4 and 6 of one product leave
                    ' 10 in that product's column of the shift row.
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(jj).Item(2).ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by Type"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            co.Text = r

            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80

            Dim total As Double = 0, total2 As Double = 0

            For i = 0 To dg1.RowCount - 2
                total = 0
                total2 = 0
                ' Product columns run from 3 to the one before last; after the loop, p points at
                ' TotalQty, as in detail_Click.
                For p = 3 To dg1.ColumnCount - 2

                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then total = total + Val(dg1.Rows(i).Cells(p).Value.ToString)
                    Catch ex As Exception

                    End Try


                Next
                dg1.Rows(i).Cells(p).Value = Format(total, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next
            Dim rowc, colc As Integer
            ds1.Tables("cha").Rows.Add()
            rowc = dg1.Rows.Count - 2
            Dim newRow As DataGridViewRow = dg1.Rows(rowc)
            total2 = 0
            total = 0

            newRow.Cells(0).Value = "  TOTAL ="
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Drawing.Font("Tahoma", 9)


            ' Column totals cover every product column plus TotalQty and leave out Type, Shift and
            ' BatchQty.
            For colc = 3 To dg1.ColumnCount - 1

                total2 = 0

                For p = 0 To dg1.RowCount - 1

                    Try
                        If Not dg1.Rows(p).Cells(colc).Value.ToString = "" Then total2 = total2 + Val(dg1.Rows(p).Cells(colc).Value.ToString)
                    Catch ex As Exception
                    End Try

                Next

                newRow.Cells(colc).Value = Format(total2, "0.00")

            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Adds up the cells selected in dg1 and shows each value, plus the total, in a Sum_Display
    ''' window. When every cell is selected it reports only the count, and a selected cell that is
    ''' empty or non-numeric makes CDbl throw, which shows Invalid Data.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim cnt As Integer
        cnt = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cnt > 0 Then
            MessageBox.Show("No of cells selected=" & cnt)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & cnt.ToString(), "Selected Cells")
            Else
                Try

                    Dim sb As New StringBuilder

                    Dim total As Double = 0
                    For k = 0 To cnt - 1
                        sb.Append("Item " & (k + 1) & " : " + dg1.SelectedCells(k).Value.ToString())
                        total = total + 0 + CDbl(dg1.SelectedCells(k).Value.ToString())
                        sb.Append(Environment.NewLine)
                    Next

                    ' Format returns text that is converted back to Double, rounding the total to
                    ' five decimals; for example, 1.5 and 2.25 show Total:(2) = 3.75.
                    total = Format(total, "0.00000")

                    sb.Append("Total:(" & cnt & ") = " + CStr(total))
                    Dim frm1 As New Sum_Display
                    frm1.t1.Text = sb.ToString
                    frm1.Text = "Selected Cells Values."
                    frm1.Show()
                    frm1.Show()

                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a shift summary with both weight and pieces. Each product code gets a weight column
    ''' and a code_PCS pieces column side by side, filled from KHOACutItem Qty and Pcs, followed by
    ''' TotalQty, TotalPcs and a grand-total row.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try

                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet

            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim st2 As String
            st2 = ""
            st2 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For j As Integer = 0 To r - 1
                Dim productCode, pcsColumn As String
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(j).Item(0).ToString & "_PCS"
                ' Each pair puts the weight column at an odd index (3, 5, ...) and the pieces
                ' column at an even one (4, 6, ...); the row-total loop below tells them apart
                ' only by that parity.
                st2 = st2 & ", [" & productCode & "] NUMBER default 0, [" & pcsColumn & "] NUMBER default 0 "
            Next
            st2 = st2 & ")"

            cmd = New OleDbCommand(st2, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'KHOA', Shift, sum(IssJarWt) from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet

            Dim k As Integer = adp.Fill(ds, "cha")
            For jj As Integer = 0 To k - 1
                Dim batchId, batchType As String
                batchId = ds.Tables("cha").Rows(jj).Item(0).ToString
                batchType = "KHOA"
                st = "select  ProductCode, Qty, Pcs  from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId

                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet

                Dim itemCount As Integer = adp.Fill(dsDepo, "cha")
                For i As Integer = 0 To itemCount - 1

                    Dim pcd, qty2, qty4 As String
                    Dim pcs As Long
                    pcd = dsDepo.Tables("cha").Rows(i).Item(0).ToString
                    qty2 = dsDepo.Tables("cha").Rows(i).Item(1).ToString
                    ' Pcs is converted to a Long, so a fractional piece count is rounded to a
                    ' whole number before it is added.
                    pcs = dsDepo.Tables("cha").Rows(i).Item(2).ToString
                    st = "Update SaleRegTemp set [" & pcd & "]=[" & pcd & "]+" & qty2 & ",[" & pcd & "_PCS]=[" & pcd & "_PCS]+" & pcs & " where Type='" & batchType & "' and Shift & ''=?"

                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(jj).Item(2).ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Added in this order so TotalQty and TotalPcs are the last two columns, the positions
            ' the row-total loop writes to.
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by Type"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            co.Text = r

            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(3).Width = 120
            Dim total As Double = 0, total2 As Double = 0


            For i = 0 To dg1.RowCount - 2
                total = 0
                total2 = 0
                ' Example with one product P: the columns are Type, Shift, BatchQty, P, P_PCS,
                ' TotalQty and TotalPcs (7 in all). p runs 3 to 4, adding P to total and P_PCS to
                ' total2, and ends at 5, so the totals land in columns 5 and 6.
                For p = 3 To dg1.ColumnCount - 3

                    Try
                        If Not dg1.Rows(i).Cells(p).Value.ToString = "" Then
                            If p Mod 2 = 1 Then
                                total = total + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            Else
                                total2 = total2 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception

                    End Try


                Next
                dg1.Rows(i).Cells(p).Value = Format(total, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink

                dg1.Rows(i).Cells(p + 1).Value = Format(total2, "0")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink
            Next
            Dim rowc, colc As Integer
            ds1.Tables("cha").Rows.Add()
            rowc = dg1.Rows.Count - 2
            Dim newRow As DataGridViewRow = dg1.Rows(rowc)
            total2 = 0
            total = 0

            newRow.Cells(0).Value = "  TOTAL ="
            newRow.DefaultCellStyle.BackColor = Color.LightPink
            newRow.DefaultCellStyle.Font = New Drawing.Font("Tahoma", 9)


            ' Every column from the first product to TotalPcs is summed, and piece columns are
            ' shown with two decimals like the weights.
            For colc = 3 To dg1.ColumnCount - 1

                total2 = 0

                For p = 0 To dg1.RowCount - 1

                    Try
                        If Not dg1.Rows(p).Cells(colc).Value.ToString = "" Then total2 = total2 + Val(dg1.Rows(p).Cells(colc).Value.ToString)
                    Catch ex As Exception
                    End Try

                Next

                newRow.Cells(colc).Value = Format(total2, "0.00")

            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Saves a new receive for the batch in cNo. The ID must exist in ProcessMaster and pieces and
    ''' weight must not be the text 0; then one KHOARec row of ID, pieces, weight and remark is
    ''' inserted, and dg1 is refreshed with that batch's receives.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click

        If cNo.Text = "" Then
            MsgBox("Empty ID.")
            Exit Sub
        End If

        Try
            st = "select  * from ProcessMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            Dim ds As New DataSet

            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("Invalid Batch-ID.")
                Exit Sub
            End If

            ' The check compares text, so only the exact text 0 is refused: a value such as 0.0
            ' passes, and non-numeric text fails later in CDbl.
            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Values are positional, so KHOARec must have exactly these four columns in this
            ' order. Any insert failure is reported as duplicate data.
            st = "insert into KHOARec values (?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Nwt.Text))
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
            st = "select * from KHOARec where Id=" & BatchIdText()
            Call dispMaster(st)
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the batch's receive by deleting every KHOARec row with this ID and then inserting
    ''' one row from the entry fields.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Pieces and weight are converted before the delete, so non-numeric input throws while
            ' the old row is still in place.
            Dim pcs As Double = CDbl(Npc.Text)
            Dim wt As Double = CDbl(Nwt.Text)
            st = "delete from  KHOARec where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "insert into KHOARec values (?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("?", pcs)
            cmd.Parameters.AddWithValue("?", wt)
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
            st = "select * from KHOARec where Id=" & BatchIdText()
            Call dispMaster(st)
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every KHOARec row for the batch in cNo after a Yes confirmation. No is the default
    ''' button, and both No and Cancel leave the data alone.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  KHOARec where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")

            ' Refreshing with the same ID clears dg1 and sets co to 0 once the rows are gone.
            st = "select * from KHOARec where Id=" & BatchIdText()
            Call dispMaster(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
End Namespace
