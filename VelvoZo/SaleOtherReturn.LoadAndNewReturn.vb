' Sale returns are managed from this form. Opening it clears the entry fields, lists existing
' return numbers and proposes the next one as the highest plus one, then fills pick lists for
' commodities, sale invoices, buyers, drivers, sites and ledger heads. Choosing a sale invoice
' copies its header into the form and binds its item rows to dg1. The arrow buttons step through
' the return-number list. Report buttons build joins of return items with their masters and pass
' them to showItem, and dg1 can be exported to an Excel workbook. Each query overwrites the
' class-level st, adp, ds1 and r, so none of them holds a value past the method that set it.
Partial Public Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    Public WithEvents Button2 As System.Windows.Forms.Button

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Releases one COM reference from the Excel export. Errors are swallowed, so a failed release
    ''' does not stop the caller from releasing the remaining objects. The forced collection in
    ''' Finally runs after every attempt.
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
    ''' Copies dg1 to a new Excel workbook through interop. Headers go to row 1 and data starts at
    ''' row 2, because Excel cells are 1-based while grid indexes are 0-based.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim wBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim opt As Object
            opt = System.Reflection.Missing.Value
            excel = New Microsoft.Office.Interop.Excel.Application
            wBook = excel.Workbooks.Add(opt)
            ' The first worksheet is looked up by name, so this depends on the default name of a
            ' new workbook's sheet.
            wSheet = wBook.Sheets("sheet1")
            For zi As Integer = 0 To dg1.ColumnCount - 1
                wSheet.Cells(1, zi + 1) = dg1.Columns(zi).HeaderText
            Next
            ' The loop stops one short of RowCount, so the grid's final row is not exported. That
            ' row is the blank new-record row when adding rows is allowed.
            For i As Integer = 0 To dg1.RowCount - 2
                For j As Integer = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as typed text. A column
                    ' headed "Return_Date" matches "dat", so its values are not re-read as dates.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        wSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        wSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    ' Code columns are rewritten as text, replacing the cell written just above.
                    ' This keeps a code such as "007" from becoming the number 7.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        wSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If

                Next
            Next
            wSheet.Cells.EntireColumn.AutoFit()

            ' The relative name resolves against the current working directory, so the file lands
            ' wherever the process is running.
            wSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            wBook.Close()
            excel.Quit()
            releaseObject(excel)
            releaseObject(wBook)
            releaseObject(wSheet)
            excel = Nothing
            MsgBox("You can find the file " + ("report.xls"))
            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Alerts are turned off so Quit closes without asking to save the unsaved workbook.
            If excel IsNot Nothing Then
                excel.DisplayAlerts = False
                excel.Quit()
                releaseObject(excel)
                releaseObject(wBook)
                releaseObject(wSheet)
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Puts every quantity, rate, tax and total box back to 0 and every text field back to empty.
    ''' Binding dg1 to a new empty DataSet clears the grid.
    ''' </summary>
    Sub init()

        crt.Text = 0
        box.Text = 0
        pc.Text = 0
        mrp.Text = 0

        rat.Text = 0
        amt.Text = 0
        proAmt.Text = 0
        bas.Text = 0
        CGSTrat.Text = 0
        CGSTamt.Text = 0
        SGSTrat.Text = 0
        SGSTamt.Text = 0
        ttax.Text = 0
        gtot.Text = 0
        pcFre.Text = 0
        pcSam.Text = 0
        pcLea.Text = 0

        Dim ds As New DataSet
        dg1.DataSource = ds
        bAdd.Text = ""
        tno.Text = ""
        hsn.Text = ""
        mrp.Text = "0"
        Tamt.Text = "0"
        Tcrt.Text = "0"
        vno.Text = "0"
        comm.Text = ""
        fAmt.Text = "0"
        bas.Text = "0"
        ttax.Text = "0"
        rat.Text = "0"
        bas.Text = "0"
        co.Text = 0
        co2.Text = 0
        lea.Text = 0
        pro.Text = 0
        leaAmt.Text = 0
        proAmt.Text = 0
        TotProAmt.Text = 0
    End Sub

    ''' <summary>
    ''' Starts a fresh return: resets the fields, stamps today's date, hides pur_gb1 and proposes
    ''' the next return number.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        init()
        ' The date is built as zero-padded day-month-year, so day 5 of month 3 gives "05-03-"
        ' followed by the four-digit year.
        cdat.Text = Format(Date.Now.Day, "00") + "-" + Format(Date.Now.Month, "00") + "-" + Format(Date.Now.Year, "0000")
        saveMaster.Visible = True
        pur_gb1.Visible = False
        Dim rr As Integer
        Dim ds1 As New DataSet
        Try

            ' Refills cNo with every saved return number in order. The arrow buttons navigate this
            ' list.
            st = "select  SaleReturnNo from SaleMasterProRetu order by SaleReturnNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i As Integer = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next
            st = "select max(SaleReturnNo) from SaleMasterProRetu"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet()
            r = adp.Fill(ds1, "cha")
            ' MAX over an empty table gives NULL, which ToString turns into "", so numbering
            ' starts at 1. Otherwise a highest number of 41 yields 42.
            If ds1.Tables("cha").Rows(0)(0).ToString = "" Then
                cNo.Text = 1
            Else
                rr = ds1.Tables("cha").Rows(0)(0) + 1
                cNo.Text = rr
            End If

            ' Both grids are bound to an empty DataSet so no rows from a previous return stay
            ' visible.
            ds1 = New System.Data.DataSet
            dg1.DataSource = ds1
            dg2.DataSource = ds1
        Catch ex As Exception
            MsgBox("  Database Read Error " + ex.ToString)
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the next return number like new_inv_Click but leaves fields and grids untouched.
    ''' With no Try block here, a database error propagates to the caller.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        Dim rr As Integer
        st = "select  SaleReturnNo from SaleMasterProRetu order by SaleReturnNo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New System.Data.DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i As Integer = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
        st = "select max(SaleReturnNo) from SaleMasterProRetu"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New System.Data.DataSet()
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0)(0).ToString = "" Then
            cNo.Text = 1
        Else
            rr = ds1.Tables("cha").Rows(0)(0) + 1
            cNo.Text = rr
        End If
    End Sub

    ''' <summary>
    ''' new_inv_Click runs first, so fields are reset and a return number is proposed before the
    ''' pick lists are filled.
    ''' </summary>
    Private Sub RiceSupply_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
        initItem()


        Try
            ' 'Milling' and 'WHEAT' are left out of both commodity lists.
            st = "select Commodity from commo where Commodity not in('Milling','WHEAT') order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            comm.Items.Clear()
            comm1.Items.Clear()
            For i As Integer = 0 To r - 1
                comm.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
                comm1.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next


            st = "select  Invoice from SaleMaster order by Invoice"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            cNo1.Items.Clear()
            For i As Integer = 0 To r - 1
                cNo1.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next

            ' Column index 1 of Ledger is shown as the name. Because of select *, this depends on
            ' the table's column order.
            st = "select * from Ledger  where  gname='Sundry Debtors' order by ucase(Lname)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            bNam.Items.Clear()
            For i As Integer = 0 To r - 1
                bNam.Items.Add(ds1.Tables("cha").Rows(i)(1).ToString)
            Next
            st = "select * from Ledger  where  HeadType='Driver' order by ucase(Lname)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            dNam.Items.Clear()
            For i As Integer = 0 To r - 1
                dNam.Items.Add(ds1.Tables("cha").Rows(i)(1).ToString)
            Next
            ' "order by 1" sorts by the first selected column, the site name.
            st = "select distinct SiteName from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            loc1.Items.Clear()

            For i As Integer = 0 To r - 1
                loc1.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next
            st = "select * from Ledger  order by ucase(Lname)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            toHead.Items.Clear()
            For i As Integer = 0 To r - 1
                toHead.Items.Add(ds1.Tables("cha").Rows(i)(1).ToString)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list on every click, so returns saved since the form opened appear.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.Click
        st = "select  SaleReturnNo from SaleMasterProRetu order by SaleReturnNo"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New System.Data.DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i As Integer = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, not by name. Header fields are read by column
    ''' index from select *, so they follow SaleMaster's column order.
    ''' </summary>
    Private Sub cNo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo1.SelectedIndexChanged
        Try
            st = "select  * from SaleMaster where Invoice=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo1.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' An unknown invoice shows a message and leaves the fields as they were.
            If r = 0 Then
                MsgBox(" Invalid Invoice Code.")
                Exit Sub
            End If
            cdat1.Text = ds.Tables("cha").Rows(0)(1).ToString
            bNam.Text = ds.Tables("cha").Rows(0)(2).ToString
            bAdd.Text = ds.Tables("cha").Rows(0)(3).ToString
            tno.Text = ds.Tables("cha").Rows(0)(8).ToString
            dNam.Text = ds.Tables("cha").Rows(0)(9).ToString
            dMob.Text = ds.Tables("cha").Rows(0)(10).ToString

            lna.Text = ds.Tables("cha").Rows(0)(19).ToString
            crem.Text = ds.Tables("cha").Rows(0)(20).ToString
            st = "select  * from SaleItem where Invoice=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo1.Text)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            ' co shows how many item rows the invoice has.
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Widening column index 1 needs the item table to have at least two columns.
            dg1.Columns(1).Width = 200

            TotProAmt.Text = 0
        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Steps back one entry. The test id &lt; 1 covers both the first item (0) and text not in the
    ''' list (-1), and both leave cNo unchanged.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim id As Integer
        Select Case cNo.Text
            Case ""
            Case Else
                If cNo.Items.Count = 0 Then Exit Sub
                id = cNo.Items.IndexOf(cNo.Text)
                If id < 1 Then
                    Exit Sub
                Else
                    id = id - 1
                    cNo.Text = cNo.Items(id)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Steps forward one entry. Empty text jumps to the first item, and text not in the list gives
    ''' IndexOf -1, which becomes 0, also the first item. At the last item it stays put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim id As Integer = 0

        If cNo.Items.Count = 0 Then Exit Sub
        If cNo.Text = "" Then
            id = 0
        Else
            id = cNo.Items.IndexOf(cNo.Text)
            If id = cNo.Items.Count - 1 Then
                Exit Sub
            End If
            id = id + 1
        End If
        cNo.Text = cNo.Items(id)

    End Sub

    ''' <summary>
    ''' Offers every distinct vehicle already recorded on returns as a choice.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        Try
            st = "select distinct Vehicle from SaleMasterProRetu order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New System.Data.DataSet
            r = adp.Fill(ds1, "cha")
            tno.Items.Clear()
            For i As Integer = 0 To r - 1
                tno.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists one buyer's returned items within the dp1–dp2 range. Values are concatenated into the
    ''' SQL with single quotes doubled, so a name containing an apostrophe stays one string literal.
    ''' </summary>
    Private Sub totSeller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totSeller.Click
        If bNam.Text = "" Then
            MsgBox("Buyer not Selected.")
            Exit Sub
        End If
        pur_gb1.Visible = False
        ' cdate converts both the stored text and the picker text to dates, so the range is
        ' compared as dates rather than as strings.
        st = "select ii.*,Return_Date,Buyer,Vehicle,DriverName " _
       & " from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=ii.SaleReturnNo and Buyer='" & bNam.Text.Replace("'", "''") & "' and " _
       & " cdate(Return_Date) between cdate('" & dp1.Text.Replace("'", "''") & "') and cdate('" & dp2.Text.Replace("'", "''") & "')  order by ii.SaleReturnNo"

        showItem(st)
    End Sub

    ''' <summary>
    ''' Lists one commodity's returned items within the date range. The three placeholders are
    ''' filled by position from the arguments passed to showItem, in the order commodity, start,
    ''' end.
    ''' </summary>
    Private Sub totType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totType.Click
        If comm1.Text = "" Then
            MsgBox("Product not Selected.")
            Exit Sub
        End If
        pur_gb1.Visible = False
        st = "select ii.*,Return_Date,Buyer,Vehicle,DriverName from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=ii.SaleReturnNo and Commodity=? and " _
       & " cdate(Return_Date) between cdate(?) and cdate(?) order by ii.SaleReturnNo"
        showItem(st, comm1.Text, dp1.Text, dp2.Text)
    End Sub

End Class
