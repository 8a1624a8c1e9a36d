' Records cutting batches and reports on them. Each cutting has a header row in KHOACutMaster,
' holding issued jar pieces and weight, loose and waste weight and a remark, and output lines in
' KHOACutItem. A header must be saved through saveMaster before lines can be added. Rwt is
' recomputed as Nwt minus the line total minus Wwt whenever lines are reloaded or weights change.
' Selecting an ID in cNo loads that cutting, and the up/down buttons walk that list. Three report
' buttons rebuild the table SaleRegTemp in one connection pass (drop, create with a column per
' product code, insert, add quantities), then show it with row and column totals in a second pass.
' Every method reuses shared query, adapter and dataset fields, so each reads its results before
' the next query replaces them.
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425

Public Class KhoasCut
    ''' <summary>
    ''' Releases one COM reference held by the export. GC.Collect sits in Finally, so it runs
    ''' whether or not ReleaseComObject throws, for example on an argument that is not a COM object.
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
    ''' Writes the grid into a new workbook. Headers go in row 1 and grid row i goes in sheet row i
    ''' + 2, so a grid with 3 data rows fills sheet rows 2 to 4. The workbook is saved, Excel is
    ''' closed, and the file is then reopened in a fresh Excel process.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim i As Integer
            Dim j As Integer
            ' Missing.Value lets Workbooks.Add fall back to its default template argument.
            Dim misValue As Object = System.Reflection.Missing.Value
            xlApp = New Microsoft.Office.Interop.Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' RowCount - 2 leaves out the grid's last row, the empty new-row line; with RowCount 4
            ' the loop reads rows 0 to 2. A cell whose Value is Nothing makes ToString throw, and
            ' the Catch then ends the export.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' Columns whose header contains "dat" in any case, such as CuttingDate, get a
                    ' leading apostrophe. Excel then stores the text as typed instead of
                    ' converting it to a date.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString()
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                    End If
                    ' The "code" test runs after the date test and writes the same cell again, so
                    ' a header holding both words still gets only one apostrophe. Codes such as
                    ' 0012 keep their leading zeros as text.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString()
                    End If
                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves against the process's current directory, so the file lands
            ' wherever the program was started from, and every export uses the same file name.
            Dim reportPath As String = Path.GetFullPath("report.xls")
            xlWorkSheet.SaveAs(reportPath)
            xlWorkBook.Close()
            xlApp.Quit()
            ' The objects are released only after Close and Quit, so Excel can shut its workbook
            ' first.
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            ' Clearing xlApp means a failure in the message or in starting Excel below skips the
            ' Catch's Quit and release, which would otherwise act on objects already released.
            xlApp = Nothing
            MsgBox("You can find the file " & reportPath)
            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            If xlApp IsNot Nothing Then
                Try
                    ' Turning DisplayAlerts off lets Quit close without asking to save the
                    ' half-filled workbook. The empty Catch keeps a second error from replacing
                    ' the one being reported.
                    xlApp.DisplayAlerts = False
                    xlApp.Quit()
                Catch
                End Try
                If xlWorkSheet IsNot Nothing Then releaseObject(xlWorkSheet)
                If xlWorkBook IsNot Nothing Then releaseObject(xlWorkBook)
                releaseObject(xlApp)
            End If
            MsgBox("Export Error. " + ex.ToString)
        End Try
    End Sub
    Private Sub PanCutMasterInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opening the form runs the same reset as the new-cutting button, so the ID list,
        ' commodity list and stock boxes are filled before first use.
        new_inv_Click(sender, e)

    End Sub
    ''' <summary>
    ''' Puts the next ProcessMaster ID into cNo. max(ID) over an empty table returns a null whose
    ''' text is empty, which gives 1; otherwise the result is max + 1, e.g. 41 gives 42. Subtracting
    ''' 0 forces the value to a number before the addition.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim p As Integer = CInt((ds.Tables("cha").Rows(0).Item(0) - 0) + 1)
            cNo.Text = p
        End If
    End Sub
    ''' <summary>
    ''' Prepares the form for a new cutting. It hides the item panel until a header is saved, clears
    ''' the grid and entry boxes, reloads the commodity and ID lists, proposes the next ID and
    ''' finally refreshes stock.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            PanItem.Visible = False
            saveMaster.Visible = True
            Dim ds As New DataSet
            ' Binding an empty DataSet with no DataMember clears the grid's rows and columns.
            dg1.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0
            Rwt.Text = 0
            Wwt.Text = 0
            Prem.Text = ""
            woQty.Text = 0
            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDbDataAdapter(st, cnLeg)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm3.Items.Clear()
            Dim J As Integer
            For J = 0 To r - 1
                comm3.Items.Add(ds1.Tables("cha").Rows(J).Item(0).ToString)
            Next
            ' The ID list drives the up/down navigation, which walks it by index, so it is loaded
            ' in ascending ID order.
            st = "select  ID from KHOACutMaster ORDER BY ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            Dim j2 As Integer
            For j2 = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(j2).Item(0).ToString)
            Next
            ' Proposes max(ID) + 1 as the new cutting number, or 1 when the table is empty. The
            ' number is only shown, not stored, until saveMaster inserts it.
            st = "select max(ID) from KHOACutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else
                Dim p As Integer = CInt(ds1.Tables("cha").Rows(0).Item(0) + 1)
                cNo.Text = p
            End If
            co.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            rate3.Text = 0
            mrp3.Text = 0
            ' Stock is refreshed last. Any earlier error is shown by the Catch below, and the
            ' stock boxes then keep their old values.
            KHOABlockStock()
        Catch ex As Exception
            MsgBox("Loading Error. " + ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Shows current block and loose stock, each as opening balance plus received minus issued.
    ''' Block pieces are Brand column 1, plus sum(JarPcs) from KHOARec, minus sum(IssJarPcs) of
    ''' cuttings. Block weight uses column 2, JarWt and IssJarWt the same way. Loose weight is Brand
    ''' column 3 plus the cuttings' sum(RecLooseWt), minus sum(Qty) of LOOSE KHOA in ProcessItem.
    ''' </summary>
    Sub KHOABlockStock()
        Try
            Dim kopen, kprod As Integer
            Dim klois As Double
            Dim kwtopen, kwtprod, kwtlois As Double
            Dim rr As Integer
            kopen = 0
            kwtopen = 0
            kwtlois = 0
            Dim kprodRev As Integer = 0
            Dim kwtprodRev As Double = 0
            Dim kloisRev As Double = 0
            kprod = 0
            kwtprod = 0
            klois = 0
            st = "select * from Brand where Commodity='KHOA'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rr = adp.Fill(ds1, "cha")
            ' Without a Brand row for KHOA the three opening figures stay 0.
            If rr <> 0 Then
                kopen = ds1.Tables("cha").Rows(0).Item(1).ToString
                kwtopen = ds1.Tables("cha").Rows(0).Item(2).ToString
                kwtlois = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            st = "select sum(JarPcs), sum(JarWt) from KHOARec"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rr = adp.Fill(ds1, "cha")
            ' A SUM over no rows still returns one row holding nulls whose text is empty, so
            ' Rows(0) always exists. The test then leaves the figures at 0. Only the weight column
            ' is tested; the pieces are read under the same condition.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                kprodRev = ds1.Tables("cha").Rows(0).Item(0).ToString
                kwtprodRev = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            st = "select sum(IssJarPcs), sum(IssJarWt), sum(RecLooseWt), sum(WasteWt) from KHOACutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rr = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                kprod = ds1.Tables("cha").Rows(0).Item(0).ToString
                kwtprod = ds1.Tables("cha").Rows(0).Item(1).ToString
                kloisRev = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE KHOA'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rr = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                klois = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            ' Example: opening 10 pieces, 50 received and 35 issued gives 25 pieces in stock.
            Dim KhoaBlockStk As Integer = kopen + kprodRev - kprod
            Dim KhoaBlockWtStk As Double = kwtopen + kwtprodRev - kwtprod
            ' Example: opening loose 2.0, 6.5 received from cuttings and 3.0 used in processing
            ' gives 5.5.
            Dim KhoaBlockLoosewtStk As Double = kwtlois + kloisRev - klois
            Spc.Text = KhoaBlockStk
            Swt.Text = KhoaBlockWtStk
            Lwt.Text = KhoaBlockLoosewtStk
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen cutting: header fields first, then its lines, which also recompute the line
    ''' total and Rwt. Val reads only leading digits, so text such as "12a" loads ID 12 and empty
    ''' text asks for ID 0. An ID with no header row leaves the form as it was.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select  * from KHOACutMaster where ID=" & Val(cNo.Text)
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                Exit Sub
            End If
            ' Header values are read by column position, in the order saveMaster inserts them.
            ' Column 5 is not read, because Rwt is derived in dispItemProduct instead.
            cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            shi.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            Npc.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            Nwt.Text = ds.Tables("cha").Rows(0).Item(4).ToString
            Wwt.Text = ds.Tables("cha").Rows(0).Item(6).ToString
            Prem.Text = ds.Tables("cha").Rows(0).Item(7).ToString
            st = "select * from KHOACutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)
            PanItem.Visible = True
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Binds the lines returned by the given query and sums column 4, the fifth value save3
    ''' inserts, into woQty. It then sets Rwt = Nwt − woQty − Wwt, e.g. 50 − 42.50 − 1.25 = 6.250.
    ''' This Sub has no Try, so a non-numeric weight box throws into the caller's handler.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim tq As Double = 0
        For k = 0 To r - 1
            ' Each quantity's text is converted to Double by the addition; a null quantity gives
            ' empty text and throws.
            tq = tq + ds.Tables("mat_req").Rows(k).Item(4).ToString

        Next
        woQty.Text = (Format((tq), "0.00"))
        Rwt.Text = (Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000"))
    End Sub
    ''' <summary>
    ''' Binds any query's rows to the grid under the table name mat_req. The first binding to an
    ''' empty DataSet clears the old rows before the fill.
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

    ''' <summary>
    ''' Copies a line back into the entry boxes by cell positions 1 to 8, the same order save3
    ''' inserts. These positions match the line layout shown by dispItemProduct; report layouts put
    ''' other columns in these boxes.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick

        Try
            ' RowIndex -1 is the header row and RowCount - 1 is the empty new-row line, so neither
            ' can be copied.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm3.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            uni3.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            pcs3.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            qt3.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            mrp3.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rate3.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            amt3.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            exDat.Text = dg1.Rows(e.RowIndex).Cells(8).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Lists the lines of one commodity from cuttings whose CuttingDate lies between dp1 and dp2,
    ''' joined header to line on Id. CDate converts both the stored text and the limits, so dates
    ''' compare as dates rather than as strings.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If comm3.Text = "" Then
            MsgBox("Product not Selected.")
            Exit Sub
        End If

        ' Single quotes in the commodity are doubled, so a name such as A'B stays one SQL literal.
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from KHOACutMaster m, KHOACutItem i " & _
        " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and  Commodity='" & Replace(comm3.Text, "'", "''") & "' and m.Id=i.Id order by m.Id"
        dispMaster(st)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same date-range join as the commodity search, but across all commodities.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click

        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from KHOACutMaster m, KHOACutItem i " & _
        " where  cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Id=i.Id " & _
        " order by m.Id"
        dispMaster(st)

    End Sub

    ''' <summary>
    ''' Steps to the previous ID in cNo's list. IndexOf gives -1 for text not in the list and 0 for
    ''' the first item, and both stop. With list 1, 2, 5 and 5 shown, the index is 2 and 2 is shown.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim prev, r As Integer
        Dim prev1 As String = cNo.Text
        If prev1 = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        End If
        prev = cNo.Items.IndexOf(cNo.Text)
        If prev < 1 Then
            Exit Sub
        End If
        r = prev - 1
        ' Setting Text to a list item selects it, which runs cNo_SelectedIndexChanged and loads
        ' that cutting.
        cNo.Text = cNo.Items(r)
    End Sub

    ''' <summary>
    ''' Steps to the next ID. Empty text starts at the first item. Text not in the list gives
    ''' IndexOf -1, so r becomes 0 and also lands on the first item. At the last item nothing
    ''' changes.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim prev, r As Integer
        prev = 0
        Dim prev2 As String = cNo.Text
        If cNo.Items.Count = 0 Then
            Exit Sub
        End If
        If prev2 = "" Then
            r = 0
        Else
            r = cNo.Items.IndexOf(cNo.Text)
            If r = cNo.Items.Count - 1 Then
                Exit Sub
            End If
            r = r + 1
        End If
        cNo.Text = cNo.Items(r)
    End Sub

    ''' <summary>
    ''' Builds a per-cutting report in SaleRegTemp, with one row per cutting in the date range and
    ''' one column per product code holding that cutting's quantities. The second Try adds row
    ''' totals in TotalQty and a TOTAL row of column sums.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            Try
                ' Dropping first lets a rerun rebuild the table with the current period's product
                ' codes. The error when the table does not exist is ignored.
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' Codes come from Commo rows whose commodity appears in any line of a cutting in the
            ' range, so every code an update below uses has a column.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim str As String
            str = ""
            ' Each product code, in brackets, is used as a column name. A failure stops the
            ' report at CREATE TABLE, and the message box shows the error.
            str = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            Dim productCode As String
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                str = str + ", [" + productCode + "] NUMBER default 0"
            Next
            str = str + ")"
            cmd = New OleDbCommand(str, cn)
            cmd.ExecuteNonQuery()

            ' One row per cutting, keyed by its KHOACutMaster ID, so the updates below can find
            ' the row for each cutting.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st + "select  'KHOA', Shift, IssJarWt, CuttingDate, ID from " & _
            "KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim count As Integer
            count = adp.Fill(ds, "cha")
            For i = 0 To count - 1
                Dim batchId As String
                batchId = ds.Tables("cha").Rows(i).Item(0).ToString ' ID

                ' The inner join to Commo supplies each line's code; a line whose commodity is
                ' missing from Commo is left out of the report.
                st = "select  ProductCode, Qty from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" + batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim itemCount As Integer
                itemCount = adp.Fill(dsDepo, "cha")
                For j = 0 To itemCount - 1
                    Dim pcode, qty As String
                    Dim qtyValue As Double
                    pcode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    ' CDbl throws on a non-numeric quantity, which stops the build before this
                    ' line's update runs.
                    qtyValue = CDbl(qty)
                    ' Adds this line's quantity to the product's column in the cutting row. Two
                    ' lines with the same code in one cutting add up, e.g. 2.5 + 1.5 = 4.
                    st = "Update SaleRegTemp set [" + pcode + "]=[" + pcode + "]+" + qty + " where ID=" + batchId
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            ' Closing here ends the build pass. The display pass reopens the connection, so it
            ' still runs after a build failure and shows whatever SaleRegTemp then holds.
            cn.Close()
        End Try
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' TotalQty is added after the product columns so it is the last column, which the
            ' row-total loop depends on.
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

            Dim tQty As Double = 0
            Dim iQty As Double = 0
            ' Row totals: p runs over the product columns, starting at 5 after Type, Shift,
            ' BatchQty, BatchDate and ID, and stopping before TotalQty. A finished VB For loop
            ' leaves p one past its limit, so the next lines write into TotalQty. With 8 columns
            ' and codes A and B, p runs 5 to 6 and ends at 7; A = 2.5 and B = 4 give 6.50000.
            For i As Integer = 0 To dg1.RowCount - 2
                tQty = 0 : iQty = 0
                For p = 5 To dg1.ColumnCount - 2

                    Try
                        ' The per-cell Try skips cells whose Value is Nothing. Val reads the text
                        ' with a dot as the decimal separator and gives 0 for non-numeric text.
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            tQty = tQty + (Val(dg1.Rows(i).Cells(p).Value.ToString))
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tQty, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink

            Next

            Dim dr As DataGridViewRow
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            Dim intRowCount As Integer = dg1.Rows.Count
            Dim eachRowCount As Integer = intRowCount - 2
            ' A row added above the empty new-row placeholder is the TOTAL row,
            ' so column sums never overwrite a data row.
            dr = dg1.Rows(eachRowCount)
            Dim wslq As Double = 0
            Dim wqt As Double = 0
            dr.Cells(0).Value = "  TOTAL ="
            dr.DefaultCellStyle.BackColor = Color.LightPink
            dr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals run from 5 to the last column, so TotalQty is summed too. The loop
            ' visits every row, including the TOTAL row itself, whose blank cells add nothing.
            For i As Integer = 5 To dg1.ColumnCount - 1
                wslq = 0

                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            wslq = wslq + (Val(dg1.Rows(p).Cells(i).Value.ToString))
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dr.Cells(i).Value = Format(wslq, "0.00")

            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same product-code report as the per-cutting one, but with one row per distinct
    ''' Shift in the range. Each cutting's line quantities are added to its shift's row, followed by
    ''' row and column totals.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim str As String
            str = ""
            ' One summary row per Shift of the cuttings, with IssJarWt summed into BatchQty.
            str = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            Dim productCode As String
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                str = str + ", [" + productCode + "] NUMBER default 0"
            Next
            str = str + ")"
            cmd = New OleDbCommand(str, cn)
            cmd.ExecuteNonQuery()

            ' GROUP BY Shift gives one row per shift with BatchQty as the summed IssJarWt, e.g.
            ' two cuttings of 20 and 15 on one shift give 35.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  'KHOA', Shift, sum(IssJarWt) from " & _
            "KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim count As Integer
            count = adp.Fill(ds, "cha")
            For i = 0 To count - 1
                Dim batchId As String
                Dim batchType As String
                batchId = ds.Tables("cha").Rows(i).Item(0).ToString
                batchType = "KHOA"

                st = "select  ProductCode, Qty from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" + batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim itemCount As Integer
                itemCount = adp.Fill(dsDepo, "cha")
                For j = 0 To itemCount - 1
                    Dim pcode, qty As String
                    Dim qtyValue As Double
                    pcode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    qtyValue = CDbl(qty)
                    ' Rows are matched on Type and Shift. Type is KHOA for every cutting row.
                    st = "Update SaleRegTemp set [" + pcode + "]=[" + pcode + "]+" + qty + " where Type='" + batchType + "' and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    ' The shift goes in as a parameter and is compared with Shift & '', since &
                    ' turns a null Shift into empty text. A cutting with no shift, whose text is
                    ' empty, then still matches the row of its null-shift group.
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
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
            Dim tQty As Double = 0
            Dim iQty As Double = 0
            ' Row totals cover columns from 3, after Type, Shift and BatchQty, up to the one
            ' before TotalQty. p ends one past its limit, on TotalQty, which receives the total.
            For i As Integer = 0 To dg1.RowCount - 2
                tQty = 0 : iQty = 0
                For p = 3 To dg1.ColumnCount - 2

                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            tQty = tQty + (Val(dg1.Rows(i).Cells(p).Value.ToString))
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tQty, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink

            Next
            Dim dr As DataGridViewRow
            ds1.Tables("cha").Rows.Add()
            Dim intRowCount As Integer = dg1.Rows.Count
            Dim eachRowCount As Integer = intRowCount - 2
            dr = dg1.Rows(eachRowCount)
            Dim wslq As Double = 0
            Dim wqt As Double = 0
            dr.Cells(0).Value = "  TOTAL ="
            dr.DefaultCellStyle.BackColor = Color.LightPink
            dr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals start at 3, so BatchQty in column 2 gets no sum in the TOTAL row.
            For i As Integer = 3 To dg1.ColumnCount - 1
                wslq = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            wslq = wslq + (Val(dg1.Rows(p).Cells(i).Value.ToString))
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dr.Cells(i).Value = Format(wslq, "0.00")

            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds up the selected cells and shows each value and the total in a Sum_Display window. Each
    ''' value's text converts to Double in the addition, so an empty or non-numeric cell ends the
    ''' whole sum with "Invalid Data". Selecting every cell only shows a message.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim n As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If n > 0 Then
            MessageBox.Show("No of cells selected=" & n)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & n, "Selected Cells")
                Exit Sub
            End If
            Try
                Dim sum As New StringBuilder
                Dim obj As Sum_Display
                Dim tot As Double = 0
                For i As Integer = 0 To n - 1
                    sum.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString)
                    tot = tot + dg1.SelectedCells(i).Value.ToString
                    sum.Append(Environment.NewLine)
                Next
                ' Format returns text rounded to five places, which converts back into tot, e.g.
                ' 1.234567 becomes 1.23457.
                tot = Format(tot, "0.00000")
                sum.Append("Total:" & "(" & n & ") = " & tot)
                obj = New Sum_Display
                obj.t1.Text = sum.ToString
                obj.Text = "Selected Cells Values."
                obj.Show()
                obj.Show()
            Catch ex As Exception
                MsgBox("Invalid Data.")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the per-shift report with two columns per product code: the code itself for quantity
    ''' and code_PCS for pieces. TotalQty and TotalPcs are added after them.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from KHOACutItem where ID in(select ID from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim str As String
            str = ""
            str = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            Dim productCode, pcsColumn As String
            For i = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(i).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(i).Item(0).ToString + "_PCS"
                ' Each code's pieces column follows directly after its quantity column, which the
                ' odd/even split in the row totals relies on.
                str = str + ", [" + productCode + "] NUMBER default 0, [" + pcsColumn + "] NUMBER default 0 "
            Next
            str = str + ")"
            cmd = New OleDbCommand(str, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  'KHOA', Shift, sum(IssJarWt) from " & _
            "KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from KHOACutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim count As Integer
            count = adp.Fill(ds, "cha")
            For i = 0 To count - 1
                Dim batchId As String
                Dim batchType As String
                batchId = ds.Tables("cha").Rows(i).Item(0).ToString
                batchType = "KHOA"

                st = "select  ProductCode, Qty, Pcs  from KHOACutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" + batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim itemCount As Integer
                itemCount = adp.Fill(dsDepo, "cha")
                For j = 0 To itemCount - 1
                    Dim pcode As String
                    Dim qty As String
                    Dim pcs As Long
                    pcode = dsDepo.Tables("cha").Rows(j).Item(0).ToString
                    qty = dsDepo.Tables("cha").Rows(j).Item(1).ToString
                    pcs = dsDepo.Tables("cha").Rows(j).Item(2).ToString
                    ' Both columns of the code are raised in one statement, e.g. a line of 12
                    ' pieces weighing 6 adds 6 to the code column and 12 to its _PCS column.
                    st = "Update SaleRegTemp set [" + pcode + "]=[" + pcode + "]+" + qty + ",[" + pcode + "_PCS]=[" + pcode + "_PCS]+" & pcs & " where Type='" + batchType + "' and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally
            cn.Close()
        End Try
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' TotalPcs is added after TotalQty, so the two totals are the last two columns, in
            ' that order.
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

            Dim tQty As Double = 0
            Dim tpcs As Double = 0
            ' Product pairs start at column 3, so quantity columns sit at odd indexes and pieces
            ' columns at even ones. The loop stops before the two total columns, and p leaves at
            ' ColumnCount - 2, which is TotalQty, with p + 1 as TotalPcs. For one code X with 7
            ' columns, p runs 3 to 4 and ends at 5.
            For i As Integer = 0 To dg1.RowCount - 2
                tQty = 0 : tpcs = 0
                For p = 3 To dg1.ColumnCount - 3

                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 1 Then
                                tQty = tQty + (Val(dg1.Rows(i).Cells(p).Value.ToString))
                            Else
                                tpcs = tpcs + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(tQty, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(i).Cells(p + 1).Value = Format(tpcs, "0")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink

            Next
            Dim dr As DataGridViewRow
            ds1.Tables("cha").Rows.Add()
            Dim intRowCount As Integer = dg1.Rows.Count
            Dim eachRowCount As Integer = intRowCount - 2
            dr = dg1.Rows(eachRowCount)
            Dim wslq As Double = 0
            Dim wqt As Double = 0
            dr.Cells(0).Value = "  TOTAL ="
            dr.DefaultCellStyle.BackColor = Color.LightPink
            dr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals include both total columns. The pieces sums are also shown with two
            ' decimals.
            For i As Integer = 3 To dg1.ColumnCount - 1
                wslq = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString <> "" Then
                            wslq = wslq + (Val(dg1.Rows(p).Cells(i).Value.ToString))
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dr.Cells(i).Value = Format(wslq, "0.00")

            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the full commodity list from the reset with only the names containing KHOA
    ''' anywhere, in sorted order.
    ''' </summary>
    Private Sub comm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.Click
        st = "select Commodity from commo where Commodity like '%KHOA%' order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Fills rate, HSN, unit and MRP from the chosen Commo row by column positions 1, 4, 8 and 10.
    ''' The name is passed as a parameter, so quotes in it need no escaping.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            rate3.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            hsn3.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            uni3.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
            mrp3.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
        Else
            MsgBox("Invalid Item.")
        End If

    End Sub

    ''' <summary>
    ''' Adds one line to the current cutting after three checks: the weight limit, the empty fields
    ''' and the commodity's existence in Commo. It then reloads the lines.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try
            ' check the given weight against the issued weight
            If (Val(woQty.Text + 0.0 + qt3.Text) > Val(Nwt.Text)) Then
                ' woQty.Text + 0.0 + qt3.Text adds numerically because one operand is a Double.
                ' With woQty 42.50, qt3 10 and Nwt 50, the sum 52.5 > 50 blocks the line.
                MsgBox("Given Weight > Production Weight. Check It.")
                Exit Sub
            End If
            ' Only the exact text "0" in qt3 counts as empty; "0.0" passes this check.
            If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If

            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cnLeg)
            adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If (r = 0) Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If

            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' The ? markers bind by position, so the parameters are added in the order the table's
            ' columns take them: ID, commodity, unit, pieces, quantity, MRP, rate, amount, expiry
            ' text.
            st = "insert into KHOACutItem values (?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", uni3.Text)
            cmd.Parameters.AddWithValue("?", Val(pcs3.Text))
            cmd.Parameters.AddWithValue("?", Val(qt3.Text))
            cmd.Parameters.AddWithValue("?", Val(mrp3.Text))
            cmd.Parameters.AddWithValue("?", Val(rate3.Text))
            cmd.Parameters.AddWithValue("?", Val(amt3.Text))
            cmd.Parameters.AddWithValue("?", exDat.Text)
            cmd.ExecuteNonQuery()

            ' Reloading recomputes woQty and Rwt, so the next weight check includes this line.
            st = "select * from KHOACutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)
            comm3.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every line of the current cutting whose commodity equals comm3, so two lines of the
    ''' same commodity both go. The dialog's default is No, and both No and Cancel stop.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        If System.Windows.Forms.MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", _
   MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
   MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' The connection is opened before this check; Finally closes it on every exit path,
            ' including the early Exit Sub.
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  KHOACutItem where Commodity=? and Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "select * from KHOACutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)

        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens SetOpeningProduct without waiting, so this form stays usable while it is open.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim newProduct As New SetOpeningProduct
        newProduct.Show()
    End Sub

    ''' <summary>
    ''' Derives the quantity from the pack size in the commodity name, checked in this order with
    ''' the first match winning. Example: a name with 500GM and 12 pieces gives 6. A name matching
    ''' none of the sizes gives 0.
    ''' </summary>
    Private Sub pcs3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcs3.Leave
        If comm3.Text.Contains("1000GM") Then
            qt3.Text = Val(pcs3.Text) * 1.0
        ElseIf comm3.Text.Contains("500GM") Then
            qt3.Text = Val(pcs3.Text) * 0.5
        ElseIf comm3.Text.Contains("200GM") Then
            qt3.Text = Val(pcs3.Text) * 0.2
        ElseIf comm3.Text.Contains("100GM") Then
            qt3.Text = Val(pcs3.Text) * 0.1
        Else
            qt3.Text = 0
        End If
    End Sub

    Private Sub pcs3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcs3.TextChanged
    End Sub

    ''' <summary>
    ''' The amount is quantity × rate to two decimals, run on leaving the rate and on clicking the
    ''' amount box, e.g. 6 × 320 = 1920.00.
    ''' </summary>
    Private Sub rate3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rate3.Leave, amt3.Click
        amt3.Text = Format(Val(qt3.Text) * Val(rate3.Text), "0.00")
    End Sub

    Private Sub rate3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rate3.TextChanged
    End Sub

    ''' <summary>
    ''' Stores the cutting header. The two literal zeros start the sixth and seventh columns at 0;
    ''' RecLooseWt and WasteWt are written later by updat_Click. An existing ID makes the insert
    ''' fail into the message. Nwt of "0" counts as empty.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        Try
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            st = "insert into KHOACutMaster values (?,?,?,?,?,0,0,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", shi.Text)
            cmd.Parameters.AddWithValue("?", Val(Npc.Text))
            cmd.Parameters.AddWithValue("?", Val(Nwt.Text))
            cmd.Parameters.AddWithValue("?", Prem.Text)
            cmd.ExecuteNonQuery()
            PanItem.Visible = True
            MsgBox(" Successfully Save.")
            ' With no lines yet, the remaining weight equals the issued weight.
            Rwt.Text = Nwt.Text
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rwt is recomputed before the checks, so the box is current even when the save stops. Only
    ''' RecLooseWt, WasteWt and Remark are written; date, shift, pieces and weight stay as first
    ''' saved.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try

            Rwt.Text = Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000")
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            st = "update KHOACutMaster set RecLooseWt=?, WasteWt=?, Remark=?  where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(Rwt.Text))
            cmd.Parameters.AddWithValue("?", Val(Wwt.Text))
            cmd.Parameters.AddWithValue("?", Prem.Text)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()

            MsgBox(" Successfully Updated.")
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the header first and its lines second. If the header delete throws, the lines stay.
    ''' The ID list and grid are not reloaded here.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If System.Windows.Forms.MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", _
   MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, _
   MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  KHOACutMaster where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "delete from  KHOACutItem where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
        Catch ex As Exception
            MsgBox("Improper Data" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the ID list and proposes the next ID without clearing the other boxes. saveMaster
    ''' then stores the values still shown under that new ID.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        st = "select  ID from KHOACutMaster order by ID"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        Dim j As Integer
        For j = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(j).Item(0).ToString)
        Next
        st = "select max(ID) from KHOACutMaster"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim p As Integer = CInt(ds1.Tables("cha").Rows(0).Item(0) + 1)
            cNo.Text = p
        End If
    End Sub

    ''' <summary>
    ''' Recomputes Rwt when the waste weight is left or clicked, e.g. 50 − 42.50 − 1.25 = 6.250.
    ''' Non-numeric text makes the subtraction throw; the empty Catch then leaves Rwt as it was.
    ''' </summary>
    Private Sub Wwt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wwt.Leave, Wwt.Click
        Try

            Rwt.Text = Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Wwt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wwt.TextChanged

    End Sub

    ''' <summary>
    ''' Fills the shift list with one entry per stored cutting row, sorted.
    ''' </summary>
    Private Sub shi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.Click
        st = "select Shift from KHOACutMaster order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi.Items.Clear()
        For i = 0 To r - 1
            shi.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub shi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Resets the form, then lists cuttings in the date range. Column 3 of this query is WasteWt,
    ''' and it is summed into woQty to three decimals, e.g. 0.5 + 1.25 = 1.750. woQty holds this
    ''' waste total until a cutting is loaded again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        new_inv_Click(sender, e)
        st = "select ID,CuttingDate,Shift,WasteWt,Remark from KHOACutMaster " & _
                                  " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by Id"
        Dim ds As New DataSet
        dg1.DataSource = ds
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim wslq As Double = 0
        For k = 0 To r - 1
            wslq = wslq + ds.Tables("mat_req").Rows(k).Item(3).ToString

        Next
        woQty.Text = (Format((wslq), "0.000"))
    End Sub
End Class
End Namespace
