' Windows form for purchase returns, working against the PurchaseMasterRetu and PurchaseItemRetu
' tables over an OleDb connection. Loading the form runs new_inv_Click, which clears the fields,
' fills the site, commodity and ReturnId drop-downs, and proposes the next ReturnId as the current
' maximum plus one. Choosing an id in cNo loads that return's item rows through showItem and its
' header fields by column position, while upMemo and downMemo step through the cNo list. The
' handlers reuse the shared st, adp, ds1 and r fields for each query, so every query overwrites
' the previous one's adapter and row count.
Imports System.IO
Imports System.Data.OleDb
Imports System
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Namespace Global.StoreApp2425

Partial Public Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    Private Sub clForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Releases a COM wrapper created by the Excel export; any exception from ReleaseComObject is
    ''' swallowed, and a full garbage collection is forced either way.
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
    ''' Copies the grid into a new workbook, saves it as report.xls under the current working
    ''' directory, then opens it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click

        Dim objExcel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try

            Dim missing As Object = System.Type.Missing
            objExcel = New Microsoft.Office.Interop.Excel.Application
            Dim objBook As Microsoft.Office.Interop.Excel.Workbook = objExcel.Workbooks.Add(missing)
            Dim objsheet As Microsoft.Office.Interop.Excel.Worksheet = objBook.Sheets("sheet1")

            Dim i As Integer
            Dim j As Integer
            For i = 0 To Me.dg1.ColumnCount - 1
                objsheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Stops at RowCount - 2, which leaves out the grid's last row; with a grid of 5 rows,
            ' rows 0 to 3 are written to sheet rows 2 to 5.
            For i = 0 To dg1.RowCount - 2

                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the cell as text, so columns whose
                    ' header contains "dat" or "code" keep their exact form instead of being
                    ' converted to dates or numbers; a header containing both still gets just one
                    ' apostrophe, because the second branch overwrites the cell with the same
                    ' value.
                    If (dg1.Columns(j).HeaderText.ToLower.Contains("dat")) Then
                        objsheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    Else
                        objsheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If
                    If (dg1.Columns(j).HeaderText.ToLower.Contains("code")) Then
                        objsheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    End If
                Next
            Next

            objsheet.Cells.EntireColumn.AutoFit()
            objsheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            objBook.Close()
            objExcel.Quit()
            releaseObject(objExcel)
            releaseObject(objBook)
            releaseObject(objsheet)
            objExcel = Nothing
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' Everything after Then belongs to this single-line If, so alerts are turned off,
            ' Excel quits and the wrapper is released only when the Application was created.
            If objExcel IsNot Nothing Then objExcel.DisplayAlerts = False : objExcel.Quit() : releaseObject(objExcel)
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the header fields to blanks or zeros and binds an empty DataSet to the grid, which
    ''' clears the rows it shows.
    ''' </summary>
    Public Sub init()

        crem.Text = ""
        tno.Text = ""

        cAdd.Text = ""
        bMob.Text = ""
        gstNo.Text = 0
        Dim ds As New DataSet
        Me.dg1.DataSource = ds
        bag.Text = "1"
        qt.Text = "0"
        totA.Text = "0"
        totQ.Text = "0"
        vno.Text = "0"
        cBuy.Text = ""
        comm.Text = ""
        CGSTrat.Text = 0
        CGSTamt.Text = 0
        fss.Text = ""
        cin.Text = ""
        fAmt.Text = "0"
        net.Text = "0"
        insu.Text = "0"
        fri.Text = "0"
        tcs.Text = "0"
        tds.Text = "0"
        ttax.Text = "0"
        Lcost.Text = "0"
        costRate.Text = 0

    End Sub
    ''' <summary>
    ''' Starts a new return: clears the form, shows saveMaster, hides pur_gb1 and reloads the lookup
    ''' lists before proposing the next id.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles new_inv.Click
        init()
        saveMaster.Visible = True
        pur_gb1.Visible = False
        Dim ds1 As New DataSet()
        Try
            Dim i, ii As Integer
            ' The same site-name list fills both TyNa and sit, and the commodity list below fills
            ' both comm and comm1.
            st = "select distinct SiteName from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            TyNa.Items.Clear()
            sit.Items.Clear()
            For i = 0 To r - 1

                TyNa.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                sit.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

            Next
            st = "select distinct Commodity from CommoLocation order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm.Items.Clear()
            comm1.Items.Clear()
            For i = 0 To r - 1

                comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
                comm1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

            Next
            st = "select  ReturnId from PurchaseMasterRetu order by ReturnId"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")

            cNo.Items.Clear()

            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

            Next

            st = "select max(ReturnId) from PurchaseMasterRetu"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")

            ' On an empty table, max returns a single row holding DBNull, whose ToString is "", so
            ' numbering starts at 1; otherwise a maximum of 41 yields 42. The addition relies on
            ' late-bound conversion of the database value.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else


                ii = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = ii
            End If
            ds1 = New DataSet
            Me.dg1.DataSource = ds1


        Catch ex As Exception
            MsgBox("  Database Read Error " + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Repeats the id refresh of new_inv_Click without clearing fields or reloading the site and
    ''' commodity lists; it has no Try block, so a database error is not caught here.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        pur_gb1.Visible = False
        st = "select  ReturnId from PurchaseMasterRetu order by ReturnId"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")

        cNo.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

        Next

        st = "select max(ReturnId) from PurchaseMasterRetu"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")

        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else

            Dim ii As Integer
            ii = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = ii
        End If
    End Sub

    ''' <summary>
    ''' Runs the new-return setup first, then initItem, then fills po_no with every PO_NO from
    ''' Material_PO_Master, adding the raw values rather than their strings.
    ''' </summary>
    Private Sub RiceSupply_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        new_inv_Click(sender, e)


        initItem()
        st = "select  PO_NO from Material_PO_Master"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "bill")
        po_no.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            po_no.Items.Add(ds1.Tables("bill").Rows(i).Item(0))


        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the cNo list each time the box is clicked, so ids saved since the last load appear
    ''' before a choice is made.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.Click

        st = "select  ReturnId from PurchaseMasterRetu order by ReturnId"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)

        Next


    End Sub

    ''' <summary>
    ''' Clears the form first, so a failed lookup leaves blank fields rather than those of the
    ''' previous return.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        init()

        Try
            Dim retId As Integer
            ' Only an integer id reaches the SQL text, so a typed non-numeric value stops here
            ' instead of being concatenated into the query.
            If Not Integer.TryParse(cNo.Text, retId) Then
                MsgBox(" Invalid ReturnId Code.")
                Exit Sub
            End If

            ' Item rows are shown before the header is checked, so the grid is filled even when
            ' the header lookup below finds no row.
            st = "select  * from PurchaseItemRetu where ReturnId=" & retId
            showItem(st)

            st = "select  * from PurchaseMasterRetu where ReturnId=" & retId
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds1 As New DataSet()
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Invalid ReturnId Code.")
                Exit Sub
            End If
            ' Fields are read by ordinal position, so this mapping depends on the
            ' PurchaseMasterRetu column order; ordinal 11 is not read.
            cdat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            cBuy.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
            cAdd.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
            tno.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            crem.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
            vno.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
            insu.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
            fAmt.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
            cin.Text = ds1.Tables("cha").Rows(0).Item(9).ToString
            fss.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
            state.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
            code.Text = ds1.Tables("cha").Rows(0).Item(13).ToString
            gstNo.Text = ds1.Tables("cha").Rows(0).Item(14).ToString
            bMob.Text = ds1.Tables("cha").Rows(0).Item(15).ToString
            fri.Text = ds1.Tables("cha").Rows(0).Item(16).ToString
            tcs.Text = ds1.Tables("cha").Rows(0).Item(17).ToString
            tds.Text = ds1.Tables("cha").Rows(0).Item(18).ToString
            Lcost.Text = ds1.Tables("cha").Rows(0).Item(19).ToString
            inv.Text = ds1.Tables("cha").Rows(0).Item(20).ToString
            invDat.Text = ds1.Tables("cha").Rows(0).Item(21).ToString

            ' pur_gb1 becomes visible only after a header row has been loaded.
            pur_gb1.Visible = True


        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)

        Finally


        End Try
    End Sub

    ''' <summary>
    ''' Moves to the previous id in the list, using the list order that the ReturnId query sorted.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim itm As Integer
        If cNo.Text = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        End If

        itm = cNo.Items.IndexOf(cNo.Text)

        ' IndexOf gives -1 when the text is not in the list and 0 for the first item; both cases
        ' exit, so the selection never moves before the first item. At index 3, the text becomes
        ' the item at index 2.
        If itm < 1 Then
            Exit Sub
        Else
            itm = itm - 1
            cNo.Text = cNo.Items.Item(itm)


        End If
    End Sub

    ''' <summary>
    ''' Moves to the next id in the list.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles upMemo.Click

        Dim itm As Integer
        itm = 0

        If cNo.Items.Count = 0 Then
            Exit Sub
        End If

        ' Blank text selects the first item. Text not found in the list gives IndexOf -1, which
        ' the increment turns into 0, so it also lands on the first item; the last item exits
        ' unchanged.
        Select Case cNo.Text
            Case ""
                itm = 0
            Case Else
                itm = cNo.Items.IndexOf(cNo.Text)

                If itm = cNo.Items.Count - 1 Then
                    Exit Sub
                Else
                    itm = itm + 1
                End If
        End Select
        cNo.Text = cNo.Items.Item(itm)

    End Sub
    ''' <summary>
    ''' Refills the vehicle drop-down with the distinct vehicles already recorded on returns,
    ''' reading them again on every click.
    ''' </summary>
    Private Sub tno_Click(sender As Object, e As EventArgs) Handles tno.Click
        Dim i As Integer
        Try

            st = "select distinct Vehicle from PurchaseMasterRetu order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            tno.Items.Clear()
            For i = 0 To r - 1
                tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub tno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tno.SelectedIndexChanged

    End Sub
End Class
End Namespace
