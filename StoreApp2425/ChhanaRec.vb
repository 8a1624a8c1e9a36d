' Records how much chhana a processing batch yielded and reports cut products over a date range,
' working against an OleDb database and Windows Forms grids. Opening the form resets it: stock of
' blocks and loose chhana is recomputed, and the batch list is filled with CHHANA batch IDs.
' Picking a batch loads its header fields, input items and any receive record, which the save,
' update and delete buttons write back to ChhanaRec. The three report buttons rebuild a scratch
' table, SaleRegTemp, with one column per product code, fill it, and show it in dg1 with row and
' column totals appended. The export button can then write dg1 to an Excel sheet.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Namespace Global.StoreApp2425


''' <summary>
''' Methods share st, adp, ds1, cmd and r: each query overwrites them, so r holds only the row count
''' of the most recent Fill and must be read before the next query runs.
''' </summary>
Public Class ChhanaRec

    ''' <summary>
    ''' Frees the COM wrapper for an Excel object and then forces a garbage collection so the Excel
    ''' process can exit; a failure to release is swallowed so the remaining objects still get
    ''' released.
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
    ''' Bracket-quotes a product code for use as an Access column name, doubling any closing bracket
    ''' so it cannot end the name early, e.g. A]B becomes [A]]B]. Every dynamic SaleRegTemp column
    ''' name and update goes through this.
    ''' </summary>
    Private Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Copies whatever dg1 currently shows into a new workbook: headers go to sheet row 1 and grid
    ''' row i to sheet row i+2, because Excel cells are 1-based and row 1 is taken. The row loop
    ''' stops at RowCount-2 to skip the grid's blank new-entry row.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i As Integer
        Dim j As Integer
        ' Any failure here, including a cell whose Value is Nothing, ends the export with an
        ' error message.
        Dim app As Excel.Application = Nothing
        Dim book As Excel.Workbook = Nothing
        Dim sheet As Excel.Worksheet = Nothing
        ' The three objects start as Nothing outside this block so the Catch below can tell which
        ' were created before a failure and clean up only those.
        Try
            Dim missing As Object = Reflection.Missing.Value
            app = New Excel.Application
            book = app.Workbooks.Add(missing)
            sheet = CType(book.Sheets("sheet1"), Excel.Worksheet)

            For i = 0 To dg1.ColumnCount - 1
                sheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' Columns whose header contains dat or code, in any case, get a leading
                    ' apostrophe so Excel keeps the text as typed instead of turning it into a
                    ' date or number; a header holding both is simply written twice with the same
                    ' value.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        sheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    Else
                        sheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString
                    End If
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        sheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString
                    End If

                Next
            Next
            sheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare name against the process's current directory, which is
            ' where the workbook is saved and the path the message reports.
            Dim fileName As String = System.IO.Path.GetFullPath("report.xls")
            sheet.SaveAs(fileName)
            book.Close()
            app.Quit()
            releaseObject(app)
            releaseObject(book)
            releaseObject(sheet)
            MsgBox("You can find the file " & fileName)
            ' Opens the saved workbook in a separate Excel instance; the path is wrapped in quotes
            ' so spaces in it stay part of a single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & fileName & """")
        Catch ex As Exception
            ' On failure the workbook is closed without saving and Excel is quit, with errors from
            ' that cleanup ignored, so an unfinished workbook is discarded instead of saved.
            Try
                If book IsNot Nothing Then book.Close(False)
                If app IsNot Nothing Then app.Quit()
            Catch
            End Try
            If sheet IsNot Nothing Then releaseObject(sheet)
            If book IsNot Nothing Then releaseObject(book)
            If app IsNot Nothing Then releaseObject(app)
            MsgBox("Export failed. " & ex.Message)
        End Try


    End Sub

    Private Sub ChhanaRecInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opening the form runs the same reset as the New button, so stock figures and the batch
        ' list are current from the start.
        new_inv_Click(sender, e)
    End Sub
    '==================================================================================================================
    Sub PanBlockStock()

        ' Works out current chhana stock as opening balance plus receipts minus issues, writing
        ' block pieces to Spc, block weight to Swt and loose weight to Lwt. Any error is shown in
        ' full and leaves those boxes unchanged.
        Dim blk As Integer
        Dim wt As Double
        Dim looseWt As Double
        Try
            Dim r1, r2, r3, r4 As Integer
            Dim ablk As Integer
            Dim wwt, wwwt As Double
            Dim cc As Integer
            Dim cwt As Double
            Dim awwblk As Integer
            Dim awwwt, awwwast, awwlgt As Double
            ablk = 0 : wwt = 0 : wwwt = 0
            cc = 0 : cwt = 0 : awwwast = 0
            awwblk = 0 : awwwt = 0 : awwlgt = 0
            ' Opening balances come from the first CHHANA row of Brand, columns 1 to 3 read by
            ' position; with no such row they stay zero. The text values are converted implicitly
            ' into the numeric locals.
            st = "select * from Brand where Commodity='CHHANA'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r1 = adp.Fill(ds1, "cha")
            If r1 <> 0 Then
                ablk = ds1.Tables("cha").Rows(0)(1).ToString
                wwt = ds1.Tables("cha").Rows(0)(2).ToString
                wwwt = ds1.Tables("cha").Rows(0)(3).ToString
            End If
            st = "select sum(BlockPcs), sum(BlockWt) from ChhanaRec"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r2 = adp.Fill(ds1, "cha")
            ' SUM over no rows returns Null, whose ToString is empty, so this test keeps the
            ' totals at zero instead of failing on the conversion; the pieces sum is read whenever
            ' the weight sum is present.
            If ds1.Tables("cha").Rows(0)(1).ToString <> "" Then
                cc = ds1.Tables("cha").Rows(0)(0).ToString
                cwt = ds1.Tables("cha").Rows(0)(1).ToString
            End If
            st = "select sum(IssBlockPcs), sum(IssBlockWt), sum(RecLooseWt), sum(WasteWt) from ChhanaCutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r3 = adp.Fill(ds1, "cha")
            ' Of the four issue sums, columns 0 to 2 are read: issued pieces, issued weight and
            ' the sum of RecLooseWt, the last one feeding the loose balance.
            If ds1.Tables("cha").Rows(0)(1).ToString <> "" Then
                awwblk = ds1.Tables("cha").Rows(0)(0).ToString
                awwwt = ds1.Tables("cha").Rows(0)(1).ToString
                awwwast = ds1.Tables("cha").Rows(0)(2).ToString
            End If

            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE CHHANA'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r4 = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                awwlgt = ds1.Tables("cha").Rows(0)(0).ToString
            End If
            ' Worked example: opening 10 blocks, 25 received and 20 issued gives 15; opening loose
            ' 8 kg plus 12 kg loose received from cutting minus 15 kg used as LOOSE CHHANA in
            ' processing gives 5 kg.
            blk = ablk + cc - awwblk

            wt = wwt + cwt - awwwt
            looseWt = wwwt + awwwast - awwlgt
            Spc.Text = blk
            Swt.Text = wt
            Lwt.Text = looseWt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Proposes the next ProcessMaster ID as the highest ID plus one, or 1 when the table is empty
    ''' and MAX returns Null; e.g. a highest ID of 41 shows 42.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0)(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim i As Integer = ds.Tables("cha").Rows(0)(0) - 0 + 1
            cNo.Text = i
        End If
    End Sub
    '==================================================================================================================
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        ' Resets the form for a new entry: recomputes stock, clears dg1 and dg2 by binding them to
        ' an empty DataSet, zeroes the entry and batch fields, and refills the batch list with
        ' CHHANA batch IDs in ascending order, the order the up and down buttons step through.
        Try
            PanBlockStock()
            Dim ds As New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0

            Brem.Text = ""
            woQty.Text = 0

            st = "select  ID from ProcessMaster where Type='CHHANA' order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For h As Integer = 0 To r - 1 Step 1
                cNo.Items.Add(ds1.Tables("cha").Rows(h)(0).ToString)
            Next
            ' With no CHHANA batches there is nothing to pick, so the form closes; the field
            ' resets below still run within this call.
            If r = 0 Then
                MsgBox("No Batch Found for 'CHHANA'")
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
    '=================================================================================================================
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' Loads the chosen batch in three steps: header fields from ProcessMaster, then its input
        ' items into dg2 and other items into dg3, then its ChhanaRec receive record into the
        ' entry fields and dg1. Val reads only the leading number of the text, so a non-numeric
        ' entry looks up ID 0.
        Try
            Try
                st = "select  * from ProcessMaster where ID=" & Val(cNo.Text)
                adp = New OleDbDataAdapter(st, cn)
                Dim ds As New DataSet
                r = adp.Fill(ds, "cha")
                If r = 0 Then MsgBox(" Invalid ID.") : Exit Sub

                ' Fields are read by column position, so any change to ProcessMaster's column
                ' order shifts which value lands in which box.
                cdat.Text = ds.Tables("cha").Rows(0)(1).ToString

                Bty.Text = ds.Tables("cha").Rows(0)(3).ToString
                Bshi.Text = ds.Tables("cha").Rows(0)(4).ToString
                BqtLtr.Text = ds.Tables("cha").Rows(0)(6).ToString
                Bqt.Text = ds.Tables("cha").Rows(0)(7).ToString
                BfatP.Text = ds.Tables("cha").Rows(0)(8).ToString
                BsnfP.Text = ds.Tables("cha").Rows(0)(9).ToString
                BfatK.Text = ds.Tables("cha").Rows(0)(10).ToString
                BsnfK.Text = ds.Tables("cha").Rows(0)(11).ToString
                Brem.Text = ds.Tables("cha").Rows(0)(14).ToString

                st = "select * from ProcessItem where ID=" & Val(cNo.Text)
                dispItem(st)
                st = "select * from ProcessItemOther where Id=" & Val(cNo.Text)
                dispItemOther(st)
                st = "select  * from ChhanaRec where ID=" & Val(cNo.Text)
                adp = New OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                r = adp.Fill(ds2, "cha")
                ' When the batch has no receive, dg1 is cleared and this returns before
                ' dispMaster.
                If r = 0 Then Npc.Text = 0 : Nwt.Text = 0 : Brem.Text = "" : dg1.DataSource = New DataSet : MsgBox("No Receive Done.") : Exit Sub

                ' Columns 1 to 3 hold the values saveMaster inserts after the ID, so the entry
                ' boxes round-trip; the remark here overwrites the batch remark loaded into Brem
                ' above.
                Npc.Text = ds2.Tables("cha").Rows(0)(1).ToString

                Nwt.Text = ds2.Tables("cha").Rows(0)(2).ToString

                Brem.Text = ds2.Tables("cha").Rows(0)(3).ToString

                st = "select * from ChhanaRec where Id=" & Val(cNo.Text)
                dispMaster(st)

            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try
        Finally
        End Try
    End Sub


    Sub dispItem(ByVal ss As String)

        ' Groups the batch's ProcessItem rows by commodity, summing quantity, fat kg and SNF kg,
        ' shows them in dg2 with the group count in co2, and totals the Quantity column into mixT;
        ' e.g. quantities 120 and 80.5 give 200.50. The ID comes straight from cNo.Text.
        st = "select ID,Commodity,sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem " & _
        " where  ID=" & Val(cNo.Text) & " group by ID,Commodity order by 1"
        ds = New DataSet
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(2).Width = 50
        dg2.Columns(2).Width = 50
        Dim quan As Double = 0
        Dim i As Integer
        For i = 0 To r - 1 Step +1
            ' The summed value arrives as text and is converted implicitly; a Null sum gives empty
            ' text, which fails the conversion, and the error reaches the caller's handler.
            quan += ds.Tables("mat_req").Rows(i)(2).ToString
        Next
        mixT.Text = Format(quan, "0.00")
    End Sub
    ''' <summary>
    ''' Runs the given query into dg3, puts the row count in co3 and the total of column 4 in tot3,
    ''' formatted to two decimals.
    ''' </summary>
    Sub dispItemOther(ByVal ss As String)

        Dim ds4 As New DataSet
        st = ss

        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds4, "mat_req")
        co3.Text = r
        dg3.DataSource = ds4
        dg3.DataMember = "mat_req"
        Dim quan2, mpcs As Double
        quan2 = 0 : mpcs = 0
        Dim i As Integer
        For i = 0 To r - 1 Step +1
            quan2 += ds4.Tables("mat_req").Rows(i)(4).ToString
            mpcs += ds4.Tables("mat_req").Rows(i)(6).ToString
        Next
        tot3.Text = Format(quan2, "0.00")
    End Sub
    ''' <summary>
    ''' Same pattern for dg1: the row count goes to co and the total of column 4 to woQty.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)

        Dim ds3 As New DataSet
        st = ss

        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds3, "mat_req")
        co.Text = r
        dg1.DataSource = ds3
        dg1.DataMember = "mat_req"
        Dim quan As Double = 0
        Dim i As Integer
        For i = 0 To r - 1 Step +1
            quan += ds3.Tables("mat_req").Rows(i)(4).ToString
        Next
        woQty.Text = Format(quan, "0.00")
    End Sub

    ''' <summary>
    ''' Shows the result of the given query in dg1 with its row count in co. Binding an empty
    ''' DataSet first makes the old rows disappear even when the fill then throws to the caller.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDbDataAdapter(st, cn)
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

    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Row -1 is the header and the last row is the blank new-entry row, neither of which
            ' holds a value. Copying the first cell into cNo selects the matching batch when it is
            ' in the list, and the selection handler then loads it.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then MsgBox("Selection is wrong. Double click on cell") : Exit Sub
            cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value
        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try
    End Sub
    Private Sub BfatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try
            ' Fat kg is quantity times fat percent over 100, e.g. 500 and 4.5 give 22.50; text
            ' that is not a number makes the arithmetic throw and the box keeps its old value. The
            ' SNF box below follows the same rule.
            BfatK.Text = Format(Bqt.Text * BfatP.Text / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub
    Private Sub BsnfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format(Bqt.Text * BsnfP.Text / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub

    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click

    End Sub

    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        ' Lists ChhanaRec records for every batch dated between the two pickers, both ends
        ' included; CDate on both sides makes it a date comparison rather than a text one.
        st = "select * from ChhanaRec where Id in(select Id from ProcessMaster where cdate(BatchDate) between cdate('" & _
                        dp1.Text & "') and cdate('" & dp2.Text & "')) order by Id"

        dispMaster(st)
    End Sub
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        ' Steps to the previous batch in the list, e.g. index 3 moves to 2. IndexOf gives -1 for
        ' text not in the list and 0 for the first item, and both stop here.
        If cNo.Text = "" Or cNo.Items.Count = 0 Then Exit Sub

        Dim nst As Integer = cNo.Items.IndexOf(cNo.Text)
        If nst < 1 Then Exit Sub
        nst = nst - 1
        cNo.Text = cNo.Items(nst)

    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim nst As Integer = 0
        ' Steps to the next batch. Empty text starts at the first item, text not in the list has
        ' IndexOf -1 and so also moves to the first item, and the last item stays put.
        If cNo.Items.Count = 0 Then Exit Sub
        If cNo.Text = "" Then
            nst = 0
        Else
            nst = cNo.Items.IndexOf(cNo.Text)
            If nst = cNo.Items.Count - 1 Then Exit Sub
            nst = nst + 1
        End If
        cNo.Text = cNo.Items(nst)
    End Sub
    ''' <summary>
    ''' Builds a per-batch report of cut product quantities for batches dated in the picker range.
    ''' SaleRegTemp is recreated with Type, Shift, BatchQty, BatchDate and ID, then one numeric
    ''' column per distinct product code, so its shape follows the data; one row per batch is copied
    ''' from ProcessMaster and each cut item's Qty is added into its product column on that batch's
    ''' row.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The drop fails when the table does not exist yet, which is expected on first use, so
            ' that error is ignored.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdChhanaCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim createSql As String = ""
            Dim k, i As Integer
            Dim productCode As String
            ' --------------First time creating Table for this command on screen, then updating
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            ' For codes P1 and P2 this yields ..., ID NUMBER, [P1] NUMBER default 0, [P2] NUMBER
            ' default 0); the zero default lets the updates below add to a column that no insert
            ' has set.
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i)(0).ToString
                createSql = createSql + ", " + QuoteName(productCode) + " NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st + "select  Type, Shift, BatchQty, BatchDate, ID from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            k = adp.Fill(ds, "cha")

            Dim batchId As String
            For i = 0 To k - 1
                batchId = ds.Tables("cha").Rows(i)(0).ToString

                ' Joins the batch's cut items to Commo to turn each commodity into its product
                ' code, the same join that produced the column list over the same batches, so each
                ' code found here has a column.
                st = "select  ProductCode, Qty from ProdChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim n As Integer = adp.Fill(dsDepo, "cha")
                Dim m As Integer
                For m = 0 To n - 1
                    Dim itemCode, itemQty As String
                    Dim qtyValue As Double
                    itemCode = dsDepo.Tables("cha").Rows(m)(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(m)(1).ToString
                    qtyValue = itemQty

                    ' Adds rather than sets, so two cut items with the same product code in one
                    ' batch accumulate, e.g. 4.5 and 2 give 6.5.
                    st = "Update SaleRegTemp set " & QuoteName(itemCode) & "=" & QuoteName(itemCode) & "+" & itemQty & " where ID=" & batchId
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Next
            Next
            ' Whether the loops finish or the Catch reports an error, execution continues at jmp
            ' after the Finally has closed the connection, so the totals step runs in both cases
            ' and reopens it.
            GoTo jmp
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

jmp:
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' TotalQty is added after the data is in, so it is the last column and empty in every
            ' row until filled from the grid below.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(1).Width = 70
            dg1.Columns(2).Width = 70
            dg1.Columns(3).Width = 100
            dg1.Columns(4).Width = 70
            Dim k, tot As Double
            tot = 0
            k = 0
            ' Per-row total over the product columns, 5 to ColumnCount-2; when the For loop ends p
            ' holds ColumnCount-1, the TotalQty column, where the sum is written. With two
            ' products there are 8 columns, so p runs 5 to 6 and ends at 7. Val reads the leading
            ' number of each cell, and cells that throw are skipped.
            For i As Integer = 0 To dg1.RowCount - 2
                tot = 0
                k = 0
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            tot += Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tot, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

            ' A row added above the empty new-entry row shows the column totals.
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim k22 As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(k22)
            Dim tot2, tot3 As Double
            tot2 = 0 : tot3 = 0

            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals run from column 5 through TotalQty over every grid row; the totals
            ' row's own cells are still empty when read, and the new-entry row's Nothing values
            ' throw and are skipped, so neither adds to the sum.
            For j As Integer = 5 To dg1.ColumnCount - 1
                tot2 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            tot2 += Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                row.Cells(j).Value = Format(tot2, "0.00")
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same report as detail_Click but with one row per Type and Shift pair instead of per batch,
    ''' so the product columns start at index 3 and each batch's cut quantities are added into the
    ''' row of its pair.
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

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdChhanaCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim createSql As String = ""
            Dim k, i As Integer
            Dim productCode, batchId, batchType As String
            ' --------------First time creating Table for this command on screen, then updating
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i)(0).ToString
                createSql = createSql + ", " + QuoteName(productCode) + " NUMBER default 0"
            Next
            createSql = createSql + ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()


            ' Grouping on insert gives one row per Type and Shift pair with BatchQty holding the
            ' pair's total, e.g. batches of 200 and 150 in the same pair give 350.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  Type, Shift, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') group by Type, Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            k = adp.Fill(ds, "cha")

            For i = 0 To k - 1
                batchId = ds.Tables("cha").Rows(i)(0).ToString
                ' Column 3 of ProcessMaster is the Type, the same field shown in Bty when a batch
                ' is selected. The update below matches rows on it and on the Shift in column 4
                ' through parameters.
                batchType = ds.Tables("cha").Rows(i)(3).ToString
                st = "select  ProductCode, Qty from ProdChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim n As Integer = adp.Fill(dsDepo, "cha")
                Dim m As Integer
                For m = 0 To n - 1

                    Dim itemCode, itemQty As String
                    Dim qtyValue As Double
                    itemCode = dsDepo.Tables("cha").Rows(m)(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(m)(1).ToString
                    qtyValue = itemQty

                    ' Shift & '' turns a Null shift into empty text in Access, and the parameter
                    ' uses ToString, which also gives empty text for Null, so batches without a
                    ' shift still find their row. The parameters are positional: Type first, then
                    ' Shift.
                    st = "Update SaleRegTemp set " & QuoteName(itemCode) & "=" & QuoteName(itemCode) & "+" & itemQty & " where Type=? and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i)(4).ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
            GoTo jmp
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
jmp:
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            Dim k, tot As Double
            tot = 0
            k = 0
            For i As Integer = 0 To dg1.RowCount - 2
                tot = 0
                k = 0
                ' Row totals cover columns 3 to ColumnCount-2 and, as in detail_Click, are written
                ' to the column p reaches after the loop, TotalQty.
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            tot += Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tot, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            Dim k22 As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(k22)
            Dim tot2, tot3 As Double
            tot2 = 0 : tot3 = 0

            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            For j As Integer = 3 To dg1.ColumnCount - 1
                tot2 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            tot2 += Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(j).Value = Format(tot2, "0.00")
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected dg1 cells in a Sum_Display window, one line per cell followed by their
    ''' total; when every cell is selected only the count is reported. Each value is converted by
    ''' adding it to 0, so an empty or non-numeric cell ends in the Invalid Data message.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim selectedCellCount As Integer = _
            dg1.GetCellCount(DataGridViewElementStates.Selected)

        If selectedCellCount > 0 Then

            MessageBox.Show("No of cells selected=" & selectedCellCount)

            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." + _
                    selectedCellCount.ToString(), "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder

                    Dim quan As Double = 0

                    Dim i As Integer
                    For i = 0 To selectedCellCount - 1 Step +1
                        sb.Append("Item " + (i + 1).ToString + " : " + dg1.SelectedCells(i).Value.ToString)
                        quan += 0 + dg1.SelectedCells(i).Value.ToString
                        sb.Append(System.Environment.NewLine)
                    Next i
                    ' Assigning the formatted text back to the Double rounds the total to five
                    ' decimals, e.g. 1.2345678 becomes 1.23457.
                    quan = Format(quan, "0.00000")
                    sb.Append("Total:" + "(" + selectedCellCount.ToString + ")" + " = " + quan.ToString)
                    Dim Sum_Display1 As Sum_Display = New Sum_Display

                    Sum_Display1.t1.Text = sb.ToString()
                    Sum_Display1.Text = "Selected Cells Values."
                    Sum_Display1.Show()

                    Sum_Display1.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Type-and-Shift report carrying both quantity and pieces: each product code gets a quantity
    ''' column and a code_PCS column side by side, so quantities sit at odd indexes 3, 5, 7 and
    ''' pieces at even indexes 4, 6, 8, followed by TotalQty and TotalPcs.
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
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from ProdChhanaCutItem where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim createSql As String = ""
            Dim k, i As Integer
            Dim productCode, pcsColumn As String
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i)(0).ToString
                ' The pieces column is created right after its quantity column, keeping each pair
                ' adjacent as the parity test below needs.
                pcsColumn = ds1.Tables("cha").Rows(i)(0).ToString + "_PCS"
                createSql = createSql + ", " + QuoteName(productCode) + " NUMBER default 0, " + QuoteName(pcsColumn) + " NUMBER default 0 "
            Next
            createSql = createSql + ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  Type, Shift, sum(BatchQty) from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') group by Type, Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select  * from ProcessMaster where cdate(BatchDate) between cdate('" & _
                     dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(BatchDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            k = adp.Fill(ds, "cha")

            Dim batchId, batchType As String
            For i = 0 To k - 1
                batchId = ds.Tables("cha").Rows(i)(0).ToString
                batchType = ds.Tables("cha").Rows(i)(3).ToString

                st = "select  ProductCode, Qty, Pcs  from ProdChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim n As Integer = adp.Fill(dsDepo, "cha")

                Dim m As Integer
                For m = 0 To n - 1

                    Dim itemCode, itemQty As String
                    Dim itemPcs As Long

                    itemCode = dsDepo.Tables("cha").Rows(m)(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(m)(1).ToString
                    ' Pcs is converted to Long, so an empty or Null Pcs throws and leaves the
                    ' loops through the Catch, with later items not added.
                    itemPcs = dsDepo.Tables("cha").Rows(m)(2).ToString

                    ' One statement updates both columns of the pair, adding this item's Qty and
                    ' Pcs to the row of the batch's Type and Shift.
                    st = "Update SaleRegTemp set " & QuoteName(itemCode) & "=" & QuoteName(itemCode) & "+" & itemQty & "," & QuoteName(itemCode & "_PCS") & "=" & QuoteName(itemCode & "_PCS") & "+" & itemPcs & " where Type=? and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i)(4).ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
            GoTo jmp

        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

jmp:
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Both total columns are appended after the data so they are the last two, which the
            ' parity loop below relies on.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(3).Width = 120
            Dim tot, totPcs As Double
            tot = 0 : totPcs = 0
            For i As Integer = 0 To dg1.RowCount - 2
                tot = 0 : totPcs = 0
                ' Walks the product pairs by parity: odd indexes add to tot, even ones to totPcs.
                ' After the loop p is ColumnCount-2, the TotalQty column, and p+1 is TotalPcs; two
                ' products give 9 columns, so p runs 3 to 6 and ends at 7.
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 1 Then
                                tot += Val(dg1.Rows(i).Cells(p).Value.ToString)
                            Else
                                totPcs += Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If

                        End If
                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tot, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(i).Cells(p + 1).Value = Format(totPcs, "0")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            Dim k22 As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(k22)
            Dim tot2, tot3 As Double
            tot2 = 0 : tot3 = 0

            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals include both total columns and use two decimals for pieces as well.
            For j As Integer = 3 To dg1.ColumnCount - 1
                tot2 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            tot2 += Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                row.Cells(j).Value = Format(tot2, "0.00")
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Saves a new receive record for an existing batch. The batch must exist in ProcessMaster, and
    ''' pieces and weight must not read exactly 0; text such as 0.0 passes that check. Values go in
    ''' positionally as ID, pieces, weight, remark, so they must follow ChhanaRec's column order;
    ''' any insert error, including non-numeric input failing CDbl, is reported with the duplicate
    ''' message.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If cNo.Text = "" Then
            MsgBox("Empty ID.") : Exit Sub
        End If
        Try
            st = "select  * from ProcessMaster where ID=" & Val(cNo.Text)
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then MsgBox("Invalid Batch-ID.") : Exit Sub
            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.") : Exit Sub
            End If
            ' The lookup above lets the adapter open and close the connection itself; the insert
            ' command needs it opened here, and the Finally closes it again.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "insert into ChhanaRec values (?,?,?,?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Nwt.Text))
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
            st = "select * from ChhanaRec where Id=" & Val(cNo.Text)
            dispMaster(st)

        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub

    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        ' Replaces the batch's receive record by deleting every ChhanaRec row for the ID and
        ' inserting the current values; unlike saving, it does not look the batch up in
        ' ProcessMaster first.
        Try

            Try

                If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                    MsgBox("Empty Field Data.") : Exit Sub
                End If
                If cn.State = ConnectionState.Closed Then cn.Open()

                ' Pieces and weight are converted before the delete, so non-numeric input fails
                ' while the old record is still there.
                Dim pcs As Double = CDbl(Npc.Text)
                Dim wt As Double = CDbl(Nwt.Text)
                st = "delete from  ChhanaRec where Id=" & Val(cNo.Text)
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "insert into ChhanaRec values (?,?,?,?)"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Val(cNo.Text))
                cmd.Parameters.AddWithValue("?", pcs)
                cmd.Parameters.AddWithValue("?", wt)
                cmd.Parameters.AddWithValue("?", Brem.Text)
                cmd.ExecuteNonQuery()


                MsgBox(" Successfully Updated.")
                st = "select * from ChhanaRec where Id=" & Val(cNo.Text)
                dispMaster(st)
            Catch ex As Exception
                MsgBox(" Duplicate Data. " & ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        ' Only Yes continues; No, Cancel and closing the dialog all exit, and No is the default
        ' button.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Exiting here still runs the Finally, which closes the connection opened just above.
            If cNo.Text = "" Then MsgBox(" Empty Field Data.") : Exit Sub

            st = "delete from  ChhanaRec where Id=" & Val(cNo.Text)
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
            st = "select * from ChhanaRec where Id=" & Val(cNo.Text)
            ' Reloading the same ID afterwards shows an empty dg1 and a count of 0 in co,
            ' confirming the delete.
            dispMaster(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
End Class
End Namespace
