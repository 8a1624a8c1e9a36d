' Code that opens and resets a sales entry form and exports its grid. The load handler fills the
' pick lists for commodity, buyer, driver and invoice from OleDb queries. new_inv clears every
' input through init, refills the lists and proposes the next invoice number; cnew repeats only
' the invoice-number steps. exp_excel copies the grid into a new Excel workbook, saves it, opens
' it, and frees the COM objects through releaseObject. Each query reuses the same query-string,
' adapter and dataset variables, so each read must be finished before the next query reassigns
' them.
Imports System.data.oledb
Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    Public WithEvents Sal As System.Windows.Forms.Button

    ''' <summary>
    ''' Closes the form without saving or checking for unsaved input.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases one COM reference and forces a garbage collection so the Excel process can exit.
    ''' Any failure during release is swallowed. Setting obj to Nothing changes only this ByVal
    ''' copy, not the caller's variable.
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
        Dim Exc As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim ExcBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim ExcSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim misValue As Object = Reflection.Missing.Value
            Exc = New Microsoft.Office.Interop.Excel.Application
            ExcBook = Exc.Workbooks.Add(misValue)
            ExcSheet = ExcBook.Sheets("sheet1")
            ' Headers go in Excel row 1, and grid column i maps to Excel column i + 1 because
            ' Excel cells start at 1.
            For i As Integer = 0 To dg1.ColumnCount - 1
                ExcSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' Stops one row short of RowCount. With 5 grid rows, j runs 0 to 3 and fills Excel
            ' rows 2 to 5.
            For j As Integer = 0 To dg1.RowCount - 2
                For i As Integer = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as text, so columns whose
                    ' header contains "dat" are not turned into dates or numbers.
                    If dg1.Columns(i).HeaderText.ToLower.Contains("dat") Then
                        ExcSheet.Cells(j + 2, i + 1) = "'" & dg1.Item(i, j).Value.ToString
                    Else
                        ExcSheet.Cells(j + 2, i + 1) = dg1.Item(i, j).Value.ToString
                    End If
                    ' Applies the same text prefix to "code" columns, overwriting the value
                    ' written just above, so leading zeros survive.
                    If dg1.Columns(i).HeaderText.ToLower.Contains("code") Then
                        ExcSheet.Cells(j + 2, i + 1) = "'" & dg1.Item(i, j).Value.ToString
                    End If
                Next
            Next
            ExcSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves against the current working directory, so the file is written
            ' wherever that directory points at the time of export.
            Dim repFile As String = System.IO.Path.GetFullPath("report.xls")
            ExcSheet.SaveAs(repFile)
            ExcBook.Close()
            Exc.Quit()
            ' The workbook is closed and Excel has quit before the references are released, so no
            ' open book holds the process alive.
            releaseObject(Exc)
            releaseObject(ExcBook)
            releaseObject(ExcSheet)
            Exc = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so that a path with spaces reaches Excel as a single
            ' argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & repFile & """")
        Catch ex As Exception
            MsgBox("  Export Error " & ex.Message)
            ' Cleanup runs only if Excel was started. DisplayAlerts is turned off so Quit does not
            ' stop on a save prompt for an unsaved book.
            If Exc IsNot Nothing Then
                Exc.DisplayAlerts = False
                Exc.Quit()
                releaseObject(ExcSheet)
                releaseObject(ExcBook)
                releaseObject(Exc)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Puts the entry fields back to 0 or blank. Some fields are set more than once, and the last
    ''' assignment wins.
    ''' </summary>
    Sub init()
        cb1.Checked = True

        promoCh.Checked = True
        lessFrei.Text = 0
        rd11.Checked = False
        rd22.Checked = False
        rd33.Checked = False
        CBpc.Text = 0
        Epc.Text = 0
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
        ' An empty DataSet as the DataSource leaves the grid with no rows or columns.
        dg1.DataSource = ds
        crVou.Text = "0"
        CreditPerCrate.Text = "0"
        pcVou.Text = "0"
        CreditPerPC.Text = "0"
        bMob.Text = ""
        bAdd.Text = ""
        hsn.Text = ""
        mrp.Text = "0"
        Tamt.Text = "0"
        Tcrt.Text = "0"
        vno.Text = "0"
        excrt.Text = 0
        comm.Text = ""
        fAmt.Text = "0"
        bas.Text = "0"
        ttax.Text = "0"
        rat.Text = "0"
        bas.Text = "0"
        co.Text = 0
        co2.Text = 0


        dCrt.Text = 0
        dAmt.Text = 0

        climit.Text = 0


        lea.Text = 0
        pro.Text = 0
        leaAmt.Text = 0
        proAmt.Text = 0
        TotProAmt.Text = 0
        excrt.Text = 0


        excrtNote.Text = ""

    End Sub
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        panPrint.Visible = False
        ' init later sets promoCh back to checked, so after this handler promoCh ends up checked.
        promoCh.Checked = False
        dueCalc.Visible = True
        saveMaster.Visible = True


        ' rd33_Click runs before init, and init then unchecks rd11, rd22 and rd33.
        rd33_Click(sender, e)
        init()
        saveMaster.Visible = True
        pur_gb1.Visible = False
        Dim ds As New DataSet
        Try
            ' Here buyers come from past sales, while the load handler fills the same list from
            ' Ledger names.
            st = "select distinct Buyer from SaleMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            bNam.Items.Clear()
            For i As Integer = 0 To r - 1
                bNam.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString())
            Next

            ' Excludes Milling and Paddy, while the load handler excludes Milling and WHEAT.
            st = "select Commodity from commo where Commodity not in('Milling','Paddy') order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            comm.Items.Clear()
            comm1.Items.Clear()
            For i As Integer = 0 To r - 1
                comm.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString())
                comm1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString())
            Next
            st = "select  Invoice from SaleMaster order by Invoice"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cNo.Items.Clear()
            For i As Integer = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString())
            Next

            ' max() returns one row even on an empty table. Its null value turns into "" through
            ' ToString, which yields invoice 1; a stored maximum of 57 yields 58.
            st = "select max(Invoice) from SaleMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")

            If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else
                Dim num As Integer = ds.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = num

            End If

            ' Binding a fresh empty DataSet clears both grids.
            ds = New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
        Catch ex As Exception
            MsgBox("  Database Read Error " & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes only the invoice list and the next number and leaves every other field as it is.
    ''' It has no Try block, so a query error here is not caught locally.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnew.Click

        dueCalc.Visible = True
        saveMaster.Visible = True
        excrt.Text = 0
        saveMaster.Visible = True

        toBan.Text = ""
        toAcno.Text = ""

        st = "select  Invoice from SaleMaster order by Invoice"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i As Integer = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next

        st = "select max(Invoice) from SaleMaster"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim num As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = num

        End If
    End Sub

    ''' <summary>
    ''' Fills the pick lists once when the form opens. Any failure shows the full exception text and
    ''' stops the remaining lists from loading.
    ''' </summary>
    Private Sub RiceSupply_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            st = "select Commodity from commo where Commodity not in('Milling','WHEAT') order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm.Items.Clear()
            comm1.Items.Clear()
            For i As Integer = 0 To r - 1
                comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
                comm1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
            Next
            rd33_Click(sender, e)


            ' Because of select *, Item(1) is the table's second column, so the list depends on
            ' Ledger's column order.
            st = "select * from Ledger  order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            bNam.Items.Clear()
            For i As Integer = 0 To r - 1
                bNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString())
            Next


            ' Only Ledger rows with HeadType 'Driver' feed the driver list, ordered by the
            ' upper-cased name.
            st = "select * from Ledger  where  HeadType='Driver' order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dNam.Items.Clear()
            For i As Integer = 0 To r - 1
                dNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString())
            Next

            st = "select  Invoice from SaleMaster order by Invoice"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i As Integer = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the invoice box does nothing; only its text and items are set elsewhere.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.Click


    End Sub
End Class
