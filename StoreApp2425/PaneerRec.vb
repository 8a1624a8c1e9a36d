' Records how much paneer was received from each production batch and reports what those batches
' yielded. Loading the form runs the reset, which works out stock figures and fills cNo with the
' IDs of PANEER batches. Picking an ID in cNo loads the batch and its PanRec receive; the ID can
' come from the list, the up and down buttons or a grid double-click. The save, update and delete
' buttons then write that receive back. Three report buttons rebuild a scratch table SaleRegTemp
' for the dp1–dp2 date range, with one column per product code filled from ProdPanCutItem, and the
' export button copies whatever dg1 shows into an Excel file. The methods share the st, adp, cn,
' cmd, ds1 and r variables, so each one sets them afresh before use, and code that opens cn closes
' it again in a Finally block.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Public Class PaneerRec
    ''' <summary>
    ''' Releases one COM reference held by the Excel export, then forces a garbage collection so the
    ''' runtime wrappers get finalized; any error from the release is swallowed, so a failed release
    ''' never interrupts the export.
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
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        ' Any failure ends the export with a message from the Catch below.
        Dim excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim missValue As Object = System.Reflection.Missing.Value
            excel = New Microsoft.Office.Interop.Excel.Application
            ' With alerts off, SaveAs overwrites an existing report.xls without Excel stopping to
            ' ask.
            excel.DisplayAlerts = False
            Dim wBk As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add(missValue)
            Dim wSh As Microsoft.Office.Interop.Excel.Worksheet = wBk.Sheets("sheet1")
            '---------------------------
            Dim di, dj As Integer
            ' Row 1 gets the grid headers and each grid row goes to the sheet row below it, so
            ' grid row 0 lands on sheet row 2; Excel cells are 1-based, hence the +1 on columns.
            For di = 0 To dg1.ColumnCount - 1
                wSh.Cells(1, di + 1) = dg1.Columns(di).HeaderText
            Next
            ' RowCount - 2 leaves out the grid's last row, the empty new-row line, so only real
            ' records are copied.
            For dj = 0 To dg1.RowCount - 2
                For di = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the text as typed instead of turning
                    ' it into a date or number, so a column whose header contains "dat", such as
                    ' BatchDate, keeps its date text exactly as the grid shows it.
                    If dg1.Columns(di).HeaderText.ToLower.Contains("dat") Then
                        wSh.Cells(dj + 2, di + 1) = "'" & dg1(di, dj).Value.ToString()
                    Else
                        wSh.Cells(dj + 2, di + 1) = dg1(di, dj).Value.ToString()
                    End If
                    ' Code columns get the same treatment after the cell is written, so a value
                    ' like 007 keeps its leading zeros; a header matching both tests is simply
                    ' written twice with the same text.
                    If dg1.Columns(di).HeaderText.ToLower.Contains("code") Then
                        wSh.Cells(dj + 2, di + 1) = "'" & dg1(di, dj).Value.ToString()
                    End If
                Next
            Next
            '-----------------------------
            wSh.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare name against the process's current directory, so the
            ' report lands wherever the program was started from and each export overwrites the
            ' last one.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            wSh.SaveAs(reportPath)
            ' Closing and quitting before the release lets Excel exit; excel is then set to
            ' Nothing so the Catch below does not quit or release it a second time if a later step
            ' fails.
            wBk.Close()
            excel.Quit()
            releaseObject(excel)
            excel = Nothing
            releaseObject(wBk)
            releaseObject(wSh)
            MsgBox("You can find the file " & reportPath)
            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            MsgBox("Export failed. " & ex.Message)
            ' Excel is quit inside its own Try so an error while quitting cannot mask the message
            ' already shown, and the object is released so the Excel process does not linger.
            Try
                If excel IsNot Nothing Then excel.Quit()
            Catch
            End Try
            If excel IsNot Nothing Then releaseObject(excel)
        End Try
    End Sub

    Private Sub PanRecInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading the form runs the same reset as the New button, so the stock figures and the
        ' batch list are filled before the user sees the form.
        new_inv_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Works out the three stock figures shown in Spc, Swt and Lwt from the first PANEER row of
    ''' Brand, the sums received into PanRec, the sums issued in PanCutMaster and the LOOSE PANEER
    ''' quantity in ProcessItem.
    ''' </summary>
    Sub PanBlockStock()
        Dim Receive, Issued, int_Qty As Integer
        Dim IcsTodaysQty, CRQty As Double
        Dim RecKf, ReckSnf, RecKFat, IssKf, IssKSnf, IssKFat, Issloose, RecLoose, WasteKg, WasteKSnf, WasteKFat As Double
        Dim r1, r2, r3, r4 As Integer
        Try
            Dim r_Pan, r_PanRec, r_PanIss As Integer
            Dim PanPcs, PanRecPCS, PanIssPCS As Integer
            Dim PanKSnf, PanKFat, PanLoose As Double
            PanPcs = 0 : PanKSnf = 0 : PanKFat = 0 : PanRecPCS = 0 : PanIssPCS = 0 : PanLoose = 0
            IssKf = 0 : IssKSnf = 0 : IssKFat = 0 : Issloose = 0
            RecKf = 0 : ReckSnf = 0 : RecKFat = 0 : RecLoose = 0
            WasteKg = 0 : WasteKSnf = 0 : WasteKFat = 0

            st = "select * from Brand where Commodity='PANEER'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Only the first PANEER row of Brand is read; its items 1, 2 and 3 are the starting
            ' values for the pieces, block weight and loose figures below, and without a row all
            ' three stay 0.
            r_Pan = adp.Fill(ds1, "cha")
            If r_Pan <> 0 Then
                ' Each string is converted implicitly to the numeric variable; a value that is not
                ' a number raises an error, which the Catch shows, leaving the three boxes
                ' unchanged.
                PanPcs = ds1.Tables("cha").Rows(0).Item(1).ToString
                PanKSnf = ds1.Tables("cha").Rows(0).Item(2).ToString
                PanKFat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            st = "select sum(BlockPcs), sum(BlockWt) from PanRec"                 ' Paneer Receive form Block
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r_PanRec = adp.Fill(ds1, "cha")
            ' A SUM over an empty table returns one row holding NULL, which ToString turns into
            ' "", so this test keeps the zeros set above instead of failing the conversion.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                PanRecPCS = ds1.Tables("cha").Rows(0).Item(0).ToString
                RecKf = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If

            st = "select sum(IssBlockPcs), sum(IssBlockWt), sum(RecLooseWt), sum(WasteWt) from PanCutMaster"          ' Now used in Code
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r_PanIss = adp.Fill(ds1, "cha")
            ' Same empty-table guard as above; of the four sums, only the issued pieces, issued
            ' weight and loose weight are taken.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                PanIssPCS = ds1.Tables("cha").Rows(0).Item(0).ToString
                IssKf = ds1.Tables("cha").Rows(0).Item(1).ToString
                PanLoose = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If
            '' PCS detail not compiled

            Dim r_Paneer As Integer
            Dim PanSoldPcs, PanSoldKg As Double
            PanSoldPcs = 0
            PanSoldKg = 0
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE PANEER'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r_Paneer = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                PanSoldKg = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If
            ' Worked example: Brand pieces 10, received 25 and issued 20 give Spc 15; 5.0 plus
            ' 40.5 received minus 30 issued gives Swt 15.5; Lwt adds the loose weight from cutting
            ' and subtracts the loose paneer used.
            int_Qty = PanPcs + PanRecPCS - PanIssPCS
            IcsTodaysQty = PanKSnf + RecKf - IssKf
            CRQty = PanKFat + PanLoose - PanSoldKg

            Spc.Text = int_Qty
            Swt.Text = IcsTodaysQty
            Lwt.Text = CRQty
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Proposes the next batch number as one more than the largest ProcessMaster ID, so 41 gives
    ''' 42; an empty table yields a NULL maximum, read as "", and numbering starts at 1.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As DataSet = New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim n As Integer
            n = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = n
        End If
    End Sub


    ''' <summary>
    ''' Resets the entry boxes and grids, recomputes stock, and refills cNo with the IDs of PANEER
    ''' batches in ascending order.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            PanBlockStock()
            Dim dss As DataSet = New DataSet
            ' Binding both grids to an empty DataSet clears whatever batch view was shown before.
            dg1.DataSource = dss
            dg2.DataSource = dss
            Npc.Text = 0
            Nwt.Text = 0
            Brem.Text = ""
            woQty.Text = 0
            st = "select  ID from ProcessMaster where Type='PANEER' order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            ' r holds the row count returned by Fill, so the loop adds one item per batch; with no
            ' rows it adds nothing and the form is closed below.
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            If r = 0 Then
                MsgBox("No Batch Found for 'PANEER'")
                Me.WindowState = FormWindowState.Normal ' Mono's Show reads a maximized form's handle after Load, which Close disposes
                Me.Close()
            End If
            co.Text = 0
            co2.Text = 0
            co3.Text = 0
            Bty.Text = ""
            Bqt.Text = 0 : BfatP.Text = 0 : BsnfP.Text = 0 : BfatK.Text = 0 : BsnfK.Text = 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads everything for the chosen batch. The ProcessMaster header goes into the boxes by
    ''' column position and the mixture grids come from ProcessItem and ProcessItemOther. Any PanRec
    ''' receive already saved fills Npc, Nwt, Brem and dg1.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try

            Try
                Dim dsBatch As DataSet
                st = "select  * from ProcessMaster where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ' CDbl on an empty or non-numeric cNo throws, which the inner Catch reports as a
                ' selection error.
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
                dsBatch = New DataSet
                r = adp.Fill(dsBatch, "cha")
                ' Exit Try skips every remaining load, so an ID that is not found leaves the boxes
                ' showing the previous batch.
                If r = 0 Then
                    MsgBox(" Invalid ID.")
                    Exit Try
                End If
                cdat.Text = dsBatch.Tables("cha").Rows(0).Item(1).ToString
                Bty.Text = dsBatch.Tables("cha").Rows(0).Item(3).ToString
                Bshi.Text = dsBatch.Tables("cha").Rows(0).Item(4).ToString
                BqtLtr.Text = dsBatch.Tables("cha").Rows(0).Item(6).ToString
                Bqt.Text = dsBatch.Tables("cha").Rows(0).Item(7).ToString
                BfatP.Text = dsBatch.Tables("cha").Rows(0).Item(8).ToString
                BsnfP.Text = dsBatch.Tables("cha").Rows(0).Item(9).ToString
                BfatK.Text = dsBatch.Tables("cha").Rows(0).Item(10).ToString
                BsnfK.Text = dsBatch.Tables("cha").Rows(0).Item(11).ToString
                Brem.Text = dsBatch.Tables("cha").Rows(0).Item(14).ToString

                st = "select * from ProcessItem where ID=" & CDbl(cNo.Text) ' Batch Input Mixture   
                dispItem(st)
                st = "select * from ProcessItemOther where Id=" & CDbl(cNo.Text) ' Batch Input Mixture   
                dispItemOther(st)

                '------------------------------------------------------------------------------------------   

                st = "select  * from PanRec where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
                dsBatch = New DataSet
                r = adp.Fill(dsBatch, "cha")
                ' A batch with no receive yet gets its receive boxes and grid cleared, so a save
                ' starts from zeros rather than from the previous batch's figures.
                If r = 0 Then
                    Npc.Text = 0
                    Nwt.Text = 0
                    Brem.Text = ""
                    dg1.DataSource = New DataSet
                    MsgBox("No Receive Done.")
                    Exit Try
                End If
                ' Items 1, 2 and 3 follow the column order used by the inserts in saveMaster and
                ' updat: pieces, weight, remark.
                Npc.Text = dsBatch.Tables("cha").Rows(0).Item(1).ToString
                Nwt.Text = dsBatch.Tables("cha").Rows(0).Item(2).ToString
                Brem.Text = dsBatch.Tables("cha").Rows(0).Item(3).ToString



                st = "select * from PanRec where Id=" & CDbl(cNo.Text)
                dispMaster(st)

            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try

        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Groups the batch's ProcessItem rows by commodity and shows them in dg2, with the group count
    ''' in co2. The query binds the ID from cNo. Summed quantities of 120.5 and 30 put "150.50" in
    ''' mixT.
    ''' </summary>
    Sub dispItem(ByVal ss As String)
        st = "select ID,Commodity,sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=? group by ID,Commodity order by 1"
        ds = New DataSet
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        r = adp.Fill(ds, "mat_req")
        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(2).Width = 50
        dg2.Columns(2).Width = 50
        Dim s1 As Double = 0

        ' Item 2 is the summed Quantity; a NULL sum gives "", and adding that to a Double throws.
        For i = 0 To r - 1
            s1 = s1 + ds.Tables("mat_req").Rows(i).Item(2).ToString
        Next
        mixT.Text = Format(s1, "0.00")
    End Sub

    ''' <summary>
    ''' Runs the given query into dg3, puts the row count in co3 and totals item 4 of each row into
    ''' tot3.
    ''' </summary>
    Sub dispItemOther(ByVal ss As String)
        Dim ds As DataSet = New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co3.Text = r
        dg3.DataSource = ds
        dg3.DataMember = "mat_req"
        Dim s1, s2 As Double : s1 = 0 : s2 = 0
        For i = 0 To r - 1
            s1 = s1 + ds.Tables("mat_req").Rows(i).Item(4).ToString
            s2 = s2 + ds.Tables("mat_req").Rows(i).Item(6).ToString
        Next
        tot3.Text = Format(s1, "0.00")
    End Sub
    ''' <summary>
    ''' Same pattern for dg1: shows the rows of the given query, puts the count in co and totals
    ''' item 4 into woQty.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)   ' Not Used Now
        Dim ds As DataSet = New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim s1 As Double = 0

        For i = 0 To r - 1
            s1 = s1 + ds.Tables("mat_req").Rows(i).Item(4).ToString
        Next
        woQty.Text = Format(s1, "0.00")
    End Sub
    ''' <summary>
    ''' Shows the result of the given query in dg1 and its row count in co; the grid is bound to the
    ''' empty DataSet first, so if Fill throws it shows nothing rather than an earlier result.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As DataSet = New DataSet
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
    ''' Double-clicking a row copies its first cell, the ID, into cNo; setting a ComboBox's Text to
    ''' one of its items selects that item, which loads the batch through cNo_SelectedIndexChanged.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Row -1 is the header and the last row is the new-row line, and neither of them holds
            ' an ID.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
            Else
                cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(" Database error")
        Finally

        End Try
    End Sub

    Private Sub BfatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try

            ' The fat weight is the batch quantity times the percentage over 100, so 500 and 6.5
            ' give "32.50"; a blank or non-numeric box leaves BfatK as it was.
            BfatK.Text = Format(CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub

    Private Sub BsnfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try

            ' Same rule for BsnfK from BsnfP: 500 and 8.5 give "42.50".
            BsnfK.Text = Format(CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub

    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click

    End Sub

    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        ' Lists the PanRec receives whose batch date in ProcessMaster falls between the two
        ' pickers, both ends included; CDate is applied to both sides so text dates compare as
        ' dates, not as strings.
        st = "select * from PanRec where Id in(select Id from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Moves cNo to the previous batch in the list; at the first item, or when the text is not in
    ''' the list (IndexOf gives -1), it stays put.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim i As Integer
        If cNo.Text = "" Or cNo.Items.Count = 0 Then Exit Sub
        i = cNo.Items.IndexOf(cNo.Text)
        If i < 1 Then Exit Sub
        i = i - 1
        cNo.Text = cNo.Items(i)
    End Sub

    ''' <summary>
    ''' Moves cNo to the next batch. Empty text starts at the first item, and so does text that is
    ''' not in the list, because IndexOf's -1 plus 1 is 0. At the last item nothing changes.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i As Integer = 0
        If cNo.Items.Count = 0 Then Exit Sub
        If cNo.Text = "" Then
            i = 0
        Else
            i = cNo.Items.IndexOf(cNo.Text)
            If i = cNo.Items.Count - 1 Then Exit Sub
            i = i + 1
        End If
        cNo.Text = cNo.Items(i)

    End Sub

    ''' <summary>
    ''' Builds a per-batch report in the scratch table SaleRegTemp, then shows it in dg1 with row
    ''' and column totals. Each ProcessMaster batch dated between dp1 and dp2 gets one row. Each
    ''' product code cut in those batches gets a numeric column, filled by adding every
    ''' ProdPanCutItem quantity to its batch's row.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        ' Display Master with per CommoCode
        Try
            Dim productCode As String
            Dim createSql, itemQty As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Any earlier SaleRegTemp is dropped first; when none exists the drop fails and that
            ' error is ignored, so the CREATE below does not run into an old table.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' The distinct codes of products cut from batches in the range become the report's
            ' columns, ordered by code.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdPanCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            createSql = ""
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For i = 0 To r - 1				                        ' Table Created
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' Each product code, in brackets, becomes a column name. The default of 0 lets the
                ' later updates add to the column, because a NULL start would stay NULL.
                createSql = createSql + ", [" + productCode + "] NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()
            ' The batch rows are inserted before the updates because each UPDATE adds to a row
            ' matched by ID and would change nothing for a batch that had no row.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st & "select  Type, Shift, BatchQty, BatchDate, ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            Dim r2 As Integer = adp.Fill(ds, "cha")
            Dim batchId As String
            For j = 0 To r2 - 1
                batchId = ds.Tables("cha").Rows(j).Item(0).ToString
                ' The join with Commo maps each cut item's commodity to its product code, which
                ' names the column to add to; two items of one batch with the same code add into
                ' the same cell.
                st = "select  ProductCode, Qty from ProdPanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r1 As Integer = adp.Fill(dsDepo, "cha")
                Dim itemCode As String
                For k = 0 To r1 - 1
                    itemCode = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim qtyValue As Double = itemQty
                    ' For example, batch 12 with 2.5 of a code and then 1.5 more of it ends with 0
                    ' + 2.5 + 1.5 = 4 in that code's column on the row with ID 12.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & itemQty & " where ID=" & batchId
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            ' Any failure while building the table shows this message; the display part below
            ' still runs on whatever table exists.
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added after the filling, so it becomes the last column, which the
            ' row-total loop below relies on.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            '---------------------------------------------------------------------
            st = "select * from SaleRegTemp order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            ' Columns 0 to 4 are Type, Shift, BatchQty, BatchDate and ID, so product columns start
            ' at 5.
            dg1.Columns(1).Width = 70
            dg1.Columns(2).Width = 70
            dg1.Columns(3).Width = 100
            dg1.Columns(4).Width = 70
            Dim sumQty, sumPcs As Double
            sumQty = 0 : sumPcs = 0
            ' Row totals skip the new-row line. When the inner loop ends, p is one past
            ' ColumnCount - 2, which is the last column, TotalQty, so the sum lands there. With 8
            ' columns, p runs over 5 and 6 and the total goes to column 7.
            For ii = 0 To dg1.RowCount - 2
                sumQty = 0 : sumPcs = 0
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        ' A cell whose value cannot be read is skipped by the empty Catch and adds
                        ' nothing.
                        If dg1.Rows(ii).Cells(p).Value.ToString <> "" Then
                            sumQty = sumQty + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(ii).Cells(p).Value = Format(sumQty, "0.00000")
                dg1.Rows(ii).Cells(p).Style.BackColor = Color.LightPink
            Next
            ' The TOTAL line gets an empty row of its own, above the new-row slot. The column sums below read that row while it is still empty.
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim lastRowIndex = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow = dg1.Rows(lastRowIndex)
            Dim sumqt, sumpcx As Double : sumqt = 0 : sumpcx = 0
            lastRow.Cells(0).Value = "  TOTAL ="
            lastRow.DefaultCellStyle.BackColor = Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals run from the first product column through TotalQty, over every grid
            ' row, so the row-total cells are summed as well.
            For jj = 5 To dg1.ColumnCount - 1
                sumqt = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(jj).Value.ToString <> "" Then
                            sumqt = sumqt + Val(dg1.Rows(p).Cells(jj).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                ' For example, a column holding 4 and 2.5 plus the still-empty TOTAL cell sums to
                ' "6.50".
                lastRow.Cells(jj).Value = Format(sumqt, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as detail_Click, but SaleRegTemp gets one row per Type and Shift pair holding the
    ''' summed BatchQty. Each batch's cut quantities are added to the row of its Type and Shift.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            Dim productCode As String
            Dim createSql, itemQty As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdPanCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            createSql = ""
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1				                        ' Table Created
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                createSql = createSql + ", [" + productCode + "] NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  Type, Shift, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Type, Shift"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            Dim r2 As Integer = adp.Fill(ds, "cha")
            Dim batchId, batchType As String
            For j = 0 To r2 - 1
                batchId = ds.Tables("cha").Rows(j).Item(0).ToString
                ' batchType takes item 3, the column the batch view shows in Bty, and is compared
                ' with Type.
                batchType = ds.Tables("cha").Rows(j).Item(3).ToString
                st = "select  ProductCode, Qty from ProdPanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r1 As Integer = adp.Fill(dsDepo, "cha")
                Dim itemCode As String
                For k = 0 To r1 - 1
                    itemCode = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim qtyValue As Double = itemQty
                    ' In Access SQL, "Shift & ''" turns a NULL Shift into an empty string. The
                    ' parameter is the batch's Shift via ToString, which is "" for NULL, so
                    ' batches without a shift still find their group row.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & itemQty & " where Type='" & batchType & "' and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(j).Item(4).ToString)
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
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            '---------------------------------------------------------------------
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
            Dim sumQty, sumPcs As Double
            sumQty = 0 : sumPcs = 0
            ' Here columns 0 to 2 are Type, Shift and BatchQty, so product columns start at 3, and
            ' as in detail_Click the row sum lands in the last column, TotalQty.
            For ii = 0 To dg1.RowCount - 2
                sumQty = 0 : sumPcs = 0
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(ii).Cells(p).Value.ToString <> "" Then
                            sumQty = sumQty + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(ii).Cells(p).Value = Format(sumQty, "0.00000")
                dg1.Rows(ii).Cells(p).Style.BackColor = Color.LightPink
            Next
            ' Same TOTAL row as in detail_Click, with column sums starting at column 3.
            ds1.Tables("cha").Rows.Add()
            Dim lastRowIndex = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow = dg1.Rows(lastRowIndex)
            Dim sumqt, sumpcx As Double : sumqt = 0 : sumpcx = 0
            lastRow.Cells(0).Value = "  TOTAL ="
            lastRow.DefaultCellStyle.BackColor = Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            For jj = 3 To dg1.ColumnCount - 1
                sumqt = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(jj).Value.ToString <> "" Then
                            sumqt = sumqt + Val(dg1.Rows(p).Cells(jj).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                lastRow.Cells(jj).Value = Format(sumqt, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows how many cells are selected and, unless every cell is selected, opens a window listing
    ''' each selected value with their sum; a selected cell whose text is not a number stops this
    ''' with "Invalid Data."
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        ' Display Sum of selected cells values

        Dim NoItem As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If NoItem > 0 Then
            MessageBox.Show("No of cells selected=" & NoItem)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & NoItem, "Selected Cells")
            Else
                '-----------------------------------------------   Sum of Selected Item
                Try
                    Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder
                    Dim acc As Double = 0
                    Dim v1 As Double
                    For i As Integer = 0 To NoItem - 1
                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString())
                        v1 = dg1.SelectedCells(i).Value.ToString()
                        acc += 0 + v1
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals as text, and assigning that back to the
                    ' Double makes it the value shown, so 1.234567 becomes 1.23457.
                    acc = Format(acc, "0.00000")
                    sb.Append("Total:" & "(" & NoItem & ")" & " = " & acc)
                    Dim obje As New Sum_Display
                    obje.t1.Text = sb.ToString()
                    obje.Text = "Selected Cells Values."

                    obje.Show()
                    obje.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Like Summa_Click, but each product code gets two columns, its quantity and a _PCS column of
    ''' pieces. The report ends with TotalQty and TotalPcs.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Try
            Dim productCode As String
            Dim createSql, itemQty, pcsColumn As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdPanCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            createSql = ""
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1				                        ' Table Created
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(i).Item(0).ToString + "_PCS"
                createSql = createSql + ", [" + productCode + "] NUMBER default 0, [" + pcsColumn + "] NUMBER default 0 "
            Next
            createSql = createSql + ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  Type, Shift, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Type, Shift"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            Dim r2 As Integer = adp.Fill(ds, "cha")
            Dim batchId, batchType As String
            For j = 0 To r2 - 1
                batchId = ds.Tables("cha").Rows(j).Item(0).ToString
                batchType = ds.Tables("cha").Rows(j).Item(3).ToString
                st = "select  ProductCode, Qty, Pcs  from ProdPanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim r1 As Integer = adp.Fill(dsDepo, "cha")
                Dim itemCode As String
                For k = 0 To r1 - 1
                    itemCode = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    ' Pcs is converted through its text to Int64; a NULL Pcs gives "", and that
                    ' conversion throws, which ends the build at the Catch.
                    Dim itemPcs As Int64 = dsDepo.Tables("cha").Rows(k).Item(2).ToString
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & itemQty & ",[" & itemCode & "_PCS]=[" & itemCode & "_PCS]+" & itemPcs & " where Type='" & batchType & "' and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(j).Item(4).ToString)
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
            ' The two total columns are added last in this order, so TotalQty is second to last
            ' and TotalPcs is last.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            '---------------------------------------------------------------------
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
            Dim sumQty, sumPcs As Double
            sumQty = 0 : sumPcs = 0
            ' The inner loop stops at ColumnCount - 3, so p ends at ColumnCount - 2, which is
            ' TotalQty, and p + 1 is TotalPcs. Two products give 9 columns: p runs 3 to 6 and the
            ' totals go to columns 7 and 8.
            For ii = 0 To dg1.RowCount - 2
                sumQty = 0 : sumPcs = 0
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1.Rows(ii).Cells(p).Value.ToString <> "" Then
                            ' Product columns come in pairs from index 3, with quantity first.
                            ' Odd indexes are quantities and even ones are piece counts, which
                            ' holds only while Type, Shift and BatchQty stay the first three
                            ' columns.
                            If p Mod 2 = 1 Then
                                sumQty = sumQty + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                            Else
                                sumPcs = sumPcs + Val(dg1.Rows(ii).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(ii).Cells(p).Value = Format(sumQty, "0.00")
                dg1.Rows(ii).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(ii).Cells(p + 1).Value = Format(sumPcs, "0")
                dg1.Rows(ii).Cells(p + 1).Style.BackColor = Color.LightPink
            Next
            ds1.Tables("cha").Rows.Add()
            Dim lastRowIndex = dg1.Rows.Count - 2
            Dim lastRow As DataGridViewRow = dg1.Rows(lastRowIndex)
            Dim sumqt, sumpcx As Double : sumqt = 0 : sumpcx = 0
            lastRow.Cells(0).Value = "  TOTAL ="
            lastRow.DefaultCellStyle.BackColor = Color.LightPink
            lastRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            For jj = 3 To dg1.ColumnCount - 1
                sumqt = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(jj).Value.ToString <> "" Then
                            sumqt = sumqt + Val(dg1.Rows(p).Cells(jj).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                lastRow.Cells(jj).Value = Format(sumqt, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores a new receive for the selected batch. It first checks that the batch exists in
    ''' ProcessMaster and that pieces and weight are not "0". The four values go into PanRec in
    ''' column order: ID, pieces, weight, remark.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If cNo.Text = "" Then MsgBox("Empty ID.") : Exit Sub
        Try
            st = "select  * from ProcessMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            Dim dsBatch As DataSet = New DataSet
            r = adp.Fill(dsBatch, "cha")
            If r = 0 Then
                MsgBox("Invalid Batch-ID.")
                Exit Sub
            End If
            ' Only the text "0" counts as empty here; a blank box passes this test and then fails
            ' CDbl, which lands in the Catch.
            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then MsgBox("Empty Field Data.") : Exit Sub
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "insert into PanRec values (?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Nwt.Text))
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
            st = "select * from PanRec where Id=" & CDbl(cNo.Text)
            dispMaster(st)
        Catch ex As Exception
            ' Any failure of the insert or of the conversions is reported here under this message.
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the batch's receive by deleting its PanRec rows and inserting the values from the
    ''' boxes, so it also works when no row existed before.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            Try
                If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then MsgBox("Empty Field Data.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The boxes are converted before the old PanRec row is deleted, so a value that is
                ' not a number deletes nothing.
                Dim recPcs As Double = CDbl(Npc.Text)
                Dim recWt As Double = CDbl(Nwt.Text)
                st = "delete from  PanRec where Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()
                st = "insert into PanRec values (?,?,?,?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
                cmd.Parameters.AddWithValue("?", recPcs)
                cmd.Parameters.AddWithValue("?", recWt)
                cmd.Parameters.AddWithValue("?", Brem.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Updated.")
                st = "select * from PanRec where Id=" & CDbl(cNo.Text)
                dispMaster(st)
            Catch ex As Exception
                MsgBox(" Duplicate Data. " & ex.ToString)
            End Try
        Finally
            ' The outer Finally closes the connection even after the early Exit Sub on empty
            ' fields.
            cn.Close()
        End Try

    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        ' Only a Yes answer goes on to delete; No and Cancel both stop here.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The connection is already open when this check exits, and the Finally still closes
            ' it.
            If cNo.Text = "" Then MsgBox(" Empty Field Data.") : Exit Sub
            st = "delete from  PanRec where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
            ' Redisplaying the now-deleted ID leaves dg1 empty and sets co to 0, which confirms
            ' the delete.
            st = "select * from PanRec where Id=" & CDbl(cNo.Text)
            dispMaster(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
End Namespace
