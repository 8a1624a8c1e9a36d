' Runs the purchase browsing screen. On load it fills the site, commodity, purchase id and PO
' lists and proposes the next purchase id. Choosing an id in cNo loads that purchase's items into
' the grid through showItem and copies its PurchaseMaster row into the header fields. init clears
' those fields before each new entry or lookup, and the up and down buttons step cNo.Text through
' its list. Every query reuses the form-level st, adp, r and ds1 members, so one handler's results
' last only until the next query, and the grid can be exported to Excel through COM interop.
Namespace Global.StoreApp2425
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases the COM object behind the wrapper and forces a garbage collection, swallowing any
    ''' failure so the other objects can still be released; obj is passed ByVal, so clearing it here
    ''' leaves the caller's variable set, which is why the export clears excel itself.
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

        Dim excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim wBook As Microsoft.Office.Interop.Excel.Workbook
            Dim wSheet As Microsoft.Office.Interop.Excel.Worksheet

            Dim misValue As Object = System.Reflection.Missing.Value
            excel = New Microsoft.Office.Interop.Excel.Application
            wBook = excel.Workbooks.Add(misValue)
            ' Relies on the new workbook having a sheet named sheet1; row 1 then receives the
            ' grid's header texts.
            wSheet = wBook.Sheets("sheet1")
            For i As Integer = 0 To dg1.ColumnCount - 1
                wSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Stops at RowCount - 2, leaving out the grid's last row; with 5 rows, indices 0 to 3
            ' go to sheet rows 2 to 5.
            For i As Integer = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the text as typed instead of
                    ' converting it to a date or number. Headers containing dat or code get it,
                    ' and the code check rewrites the same cell, so a Date Code column still gets
                    ' one apostrophe, not two.
                    If (dg1.Columns(j).HeaderText.ToLower.Contains("dat")) Then
                        wSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    Else
                        wSheet.Cells(i + 2, j + 1) = dg1.Item(j, i).Value.ToString()
                    End If
                    If (dg1.Columns(j).HeaderText.ToLower.Contains("code")) Then
                        wSheet.Cells(i + 2, j + 1) = "'" + dg1.Item(j, i).Value.ToString()
                    End If
                Next
            Next

            wSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the current working directory, and the same
            ' call is used again for the launch so both name one file.
            wSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            wBook.Close()
            excel.Quit()
            releaseObject(excel)
            releaseObject(wBook)
            releaseObject(wSheet)
            excel = Nothing
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so a folder name with spaces stays a single argument
            ' to Excel.
            Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' DisplayAlerts is turned off before Quit so a prompt to save the unsaved workbook
            ' cannot hold the Excel process open.
            If excel IsNot Nothing Then excel.DisplayAlerts = False : excel.Quit() : releaseObject(excel)
            MsgBox(" Export Error " + ex.ToString)
        End Try

    End Sub



    ''' <summary>
    ''' Resets the header fields to empty or zero, sets bag to 1 and binds the grid to an empty
    ''' DataSet, which clears its rows. cdat, state, code, inv and invDat are not reset here, so
    ''' they keep earlier values until a lookup overwrites them.
    ''' </summary>
    Sub init()
        crem.Text = ""
        tno.Text = ""
        cAdd.Text = ""
        bMob.Text = ""
        gstNo.Text = 0

        Dim ds As New DataSet
        dg1.DataSource = ds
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
    ''' Prepares a blank entry: resets the fields, shows saveMaster, hides pur_gb1, reloads the
    ''' lists and proposes the next purchase id.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        init()
        saveMaster.Visible = True
        pur_gb1.Visible = False


        Dim ds As New DataSet
        Try

            st = "select distinct SiteName from CommoLocation order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            TyNa.Items.Clear()
            sit.Items.Clear()
            ' r is the row count returned by Fill and bounds the loop; one site query fills both
            ' TyNa and sit, and the commodity query below fills both comm and comm1.
            For i = 0 To r - 1
                TyNa.Items.Add(ds.Tables("cha").Rows(i)(0).ToString)
                sit.Items.Add(ds.Tables("cha").Rows(i)(0).ToString)
            Next


            st = "select distinct Commodity from CommoLocation order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            comm.Items.Clear()
            comm1.Items.Clear()
            For i = 0 To r - 1
                comm.Items.Add(ds.Tables("cha").Rows(i)(0).ToString)
                comm1.Items.Add(ds.Tables("cha").Rows(i)(0).ToString)
            Next

            st = "select  PurchaseId from PurchaseMaster order by PurchaseId"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds.Tables("cha").Rows(i)(0).ToString)
            Next


            st = "select max(PurchaseId) from PurchaseMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            ' max over an empty table gives one row holding DBNull, whose ToString is empty, so
            ' the first purchase gets id 1; otherwise a max of 41 proposes 42.
            If (ds.Tables("cha").Rows(0)(0).ToString = "") Then
                cNo.Text = 1
            Else
                Dim iNo As Integer = ds.Tables("cha").Rows(0)(0) + 1
                cNo.Text = iNo
            End If
            ' Clears the grid again after the queries.
            ds = New DataSet
            dg1.DataSource = ds

        Catch ex As Exception
            MsgBox("  Database Read Error " + ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' Refreshes the id list and the proposed next id like new_inv_Click, but without init or
    ''' reloading sites and commodities, so values already typed stay in place.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        pur_gb1.Visible = False
        st = "select  PurchaseId from PurchaseMaster order by PurchaseId"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next

        st = "select max(PurchaseId) from PurchaseMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (ds1.Tables("cha").Rows(0)(0).ToString = "") Then
            cNo.Text = 1
        Else
            Dim iNo As Integer = ds1.Tables("cha").Rows(0)(0) + 1
            cNo.Text = iNo
        End If
    End Sub
    ''' <summary>
    ''' new_inv_Click runs first so the form opens on a blank entry; the PO numbers are then added
    ''' as raw values rather than strings.
    ''' </summary>
    Private Sub RiceSupply_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
        initItem()
        st = "select  PO_NO from Material_PO_Master"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "bill")
        po_no.Items.Clear()
        For i = 0 To r - 1
            po_no.Items.Add(ds1.Tables("bill").Rows(i)(0))
        Next

    End Sub
    ''' <summary>
    ''' Reloads the ids each time the box is clicked, so purchases saved since the last load are
    ''' offered.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.Click
        st = "select  PurchaseId from PurchaseMaster order by PurchaseId"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Clears the form, then loads the chosen purchase, with the item grid filled before the master
    ''' row is read.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        init()

        Try
            Dim purchaseId As Integer
            ' The id is parsed before any SQL is built, so text that is not a whole number never
            ' reaches a query.
            If Not Integer.TryParse(cNo.Text, purchaseId) Then
                MsgBox(" Invalid PurchaseId Code.")
                Exit Sub
            End If

            st = "select  * from PurchaseItem where PurchaseId=" & purchaseId
            showItem(st)

            st = "select  * from PurchaseMaster where PurchaseId=" & purchaseId
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' With no master row, the items already shown stay in the grid and pur_gb1 is not made
            ' visible.
            If (r = 0) Then
                MsgBox(" Invalid PurchaseId Code.")
                Exit Sub
            End If

            ' Master columns are read by position, skipping index 11, so a change in the table's
            ' column order shifts every field.
            cdat.Text = ds.Tables("cha").Rows(0)(1).ToString
            cBuy.Text = ds.Tables("cha").Rows(0)(2).ToString
            cAdd.Text = ds.Tables("cha").Rows(0)(3).ToString
            tno.Text = ds.Tables("cha").Rows(0)(4).ToString
            crem.Text = ds.Tables("cha").Rows(0)(5).ToString
            vno.Text = ds.Tables("cha").Rows(0)(6).ToString

            insu.Text = ds.Tables("cha").Rows(0)(7).ToString
            fAmt.Text = ds.Tables("cha").Rows(0)(8).ToString
            cin.Text = ds.Tables("cha").Rows(0)(9).ToString
            fss.Text = ds.Tables("cha").Rows(0)(10).ToString
            state.Text = ds.Tables("cha").Rows(0)(12).ToString
            code.Text = ds.Tables("cha").Rows(0)(13).ToString
            gstNo.Text = ds.Tables("cha").Rows(0)(14).ToString
            bMob.Text = ds.Tables("cha").Rows(0)(15).ToString
            fri.Text = ds.Tables("cha").Rows(0)(16).ToString

            tcs.Text = ds.Tables("cha").Rows(0)(17).ToString
            tds.Text = ds.Tables("cha").Rows(0)(18).ToString
            Lcost.Text = ds.Tables("cha").Rows(0)(19).ToString
            inv.Text = ds.Tables("cha").Rows(0)(20).ToString
            invDat.Text = ds.Tables("cha").Rows(0)(21).ToString
            pur_gb1.Visible = True

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Steps back one id. IndexOf gives -1 for text not in the list and 0 for the first item, and
    ''' both exit; with items 3, 5, 8 and text 5, index 1 becomes 0 and shows 3.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim i As Integer
        If cNo.Text = "" Or cNo.Items.Count = 0 Then Exit Sub
        i = cNo.Items.IndexOf(cNo.Text)
        If i < 1 Then Exit Sub
        i -= 1
        cNo.Text = cNo.Items(i)

    End Sub

    ''' <summary>
    ''' Steps forward one id and stops at the last item.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i As Integer = 0


        If cNo.Items.Count = 0 Then Exit Sub
        Select Case cNo.Text
            Case ""
                i = 0
            Case Else
                ' Text not in the list gives IndexOf -1, which becomes 0, so it jumps to the first
                ' id, the same as for empty text.
                i = cNo.Items.IndexOf(cNo.Text)
                If i = cNo.Items.Count - 1 Then Exit Sub
                i += 1
        End Select

        cNo.Text = cNo.Items(i)

    End Sub

    ''' <summary>
    ''' Offers every vehicle used in earlier purchases as a suggestion each time the box is clicked.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        Try
            st = "select distinct Vehicle from PurchaseMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            tno.Items.Clear()
            For i = 0 To r - 1
                tno.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

End Class
End Namespace
