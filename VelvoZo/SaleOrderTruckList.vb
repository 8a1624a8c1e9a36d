' Keeps a per-day list of vehicle deliveries in the SaleDeliveryVList table, using vehicles,
' drivers and routes drawn from the Ledger table. The load and combo handlers fill the pick lists,
' and choosing a driver fills that driver's mobile and licence. Save, update and delete write rows
' keyed by delivery date and vehicle, then call dispItem to rebind grid dg1. Double-clicking a
' grid row copies it back into the inputs so it can be updated or deleted. Every handler reuses
' and overwrites the shared variables st, adp, ds1, r, cmd and the connection cn.
Imports Microsoft.Office.Interop
Public Class SaleOrderTruckList

    ''' <summary>
    ''' Rebuilds the vehicle list on every click from Ledger rows whose HeadType is Vehicle, sorted
    ''' case-insensitively, so new vehicles show up without reopening the form.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select * from Ledger  where  HeadType='Vehicle' order by ucase(Lname)"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()
        For i As Integer = 0 To r - 1
            ' Column index 1 is the displayed name, so this depends on the Ledger column order.
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
        Next
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Looks up the chosen driver by exact name through a positional parameter; column 12 holds the
    ''' mobile and column 25 the licence, both by Ledger column order.
    ''' </summary>
    Private Sub dNam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' With no match only the mobile is cleared, and the licence box keeps its previous text.
        If r = 0 Then
            dMob.Text = ""
        Else
            ' If several Ledger rows share the name, only the first row returned is used.
            dMob.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
            dlic.Text = ds1.Tables("cha").Rows(0).Item(25).ToString
        End If
    End Sub

    Private Sub SaleOrderTruckList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the driver list first; the same adapter and DataSet variables are then reused for
        ' routes.
        st = "select * from Ledger  where  HeadType='Driver' order by ucase(Lname)"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dNam.Items.Clear()
        For i As Integer = 0 To r - 1
            dNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
        Next
        ' Routes come from every Ledger row whatever its HeadType; a null Route turns into an
        ' empty list entry because DBNull converts to an empty string.
        st = "select distinct Route  from Ledger"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        rou.Items.Clear()
        For i As Integer = 0 To r - 1
            rou.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Try
            ' Only km, vehicle, driver and mobile are required, so licence, route, rate and
            ' remarks may be saved blank.
            If km.Text = "" Or tno.Text = "" Or dNam.Text = "" Or dMob.Text = "" Then
                MsgBox(" Empty Date.")
                Exit Sub
            End If
            ' The Finally block closes the connection on every path, including the validation exit
            ' above.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The INSERT has no column list, so the nine values must follow the table's column
            ' order: date, vehicle, driver, mobile, licence, route, km, rate, remarks, the same
            ' order the double-click handler reads cells 0 to 8.
            st = "INSERT INTO SaleDeliveryVList VALUES(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", dNam.Text.Trim)
            cmd.Parameters.AddWithValue("?", dMob.Text.Trim)
            cmd.Parameters.AddWithValue("?", dlic.Text.Trim)
            cmd.Parameters.AddWithValue("?", rou.Text.Trim)
            cmd.Parameters.AddWithValue("?", km.Text)
            cmd.Parameters.AddWithValue("?", rat.Text)
            cmd.Parameters.AddWithValue("?", drem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Save.")
            ' Shows all rows for the saved date; doubling any single quote keeps the SQL literal
            ' intact.
            st = "select * from SaleDeliveryVList where DeliveryDate='" + cdat.Text.Replace("'", "''") + "'"
            dispItem(st)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs whatever SELECT it is given, binds the result to dg1 under the table name "cha" and
    ''' shows the returned row count in co1.
    ''' </summary>
    Public Sub dispItem(ByVal ss As String)
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        dsDepo = New DataSet
        r = adp.Fill(dsDepo, "cha")
        co1.Text = r
        dg1.DataSource = dsDepo
        dg1.DataMember = "cha"
    End Sub

    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Dim iv As String
        ' Builds the date as two-digit day, two-digit month and four-digit year joined by hyphens,
        ' the text form that queries compare DeliveryDate against.
        iv = Format(Date.Now.Day, "00") + "-" + Format(Date.Now.Month, "00") + "-" + Format(Date.Now.Year, "0000")
        cdat.Text = iv
        ds1 = New DataSet
        ' Binding an empty DataSet clears the grid.
        dg1.DataSource = ds1
        rou.Text = ""
        dlic.Text = 0
        ' Setting 0 makes the text "0", so km already passes the save check.
        km.Text = 0
        rat.Text = 0
        tno.Text = ""
        dNam.Text = ""
        dMob.Text = ""
        drem.Text = ""
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the ledger entry form prefilled to add the current vehicle number as a Vehicle ledger
    ''' under Sundry Creditors, with update and remove hidden so only a new entry can be made; the
    ''' vehicle list picks it up on the next click.
    ''' </summary>
    Private Sub creaSunCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creaSunCr.Click
        Dim frm As LedgerEntry

        frm = New LedgerEntry
        frm.rLi.Checked = True
        frm.leg.Text = tno.Text
        frm.legTy.Text = "Vehicle"
        frm.grp.Text = "Sundry Creditors"
        frm.updat.Visible = False
        frm.remov.Visible = False
        frm.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp.Click
        ' Lists the rows for the date in cdat, ordered by vehicle.
        st = "select * from SaleDeliveryVList where DeliveryDate='" + cdat.Text.Replace("'", "''") + "' order by Vehicle"
        dispItem(st)
    End Sub

    ''' <summary>
    ''' Replaces the row for the current date and vehicle by deleting and reinserting inside one
    ''' transaction, so a failed insert rolls back the delete; if no row matched, this just adds
    ''' one. Changing the vehicle after a double-click therefore inserts a new row and leaves the
    ''' old one.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Dim tr As OleDb.OleDbTransaction = Nothing
        Try
            If km.Text = "" Or tno.Text = "" Or dNam.Text = "" Or dMob.Text = "" Then
                MsgBox(" Empty Date.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            tr = cn.BeginTransaction()
            st = "delete from SaleDeliveryVList where DeliveryDate=? and Vehicle=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' OleDb requires every command run on a connection with an open transaction to carry
            ' that transaction.
            cmd.Transaction = tr
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleDeliveryVList VALUES(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tr
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", dNam.Text.Trim)
            cmd.Parameters.AddWithValue("?", dMob.Text.Trim)
            cmd.Parameters.AddWithValue("?", dlic.Text.Trim)
            cmd.Parameters.AddWithValue("?", rou.Text.Trim)
            cmd.Parameters.AddWithValue("?", km.Text)
            cmd.Parameters.AddWithValue("?", rat.Text)
            cmd.Parameters.AddWithValue("?", drem.Text)
            cmd.ExecuteNonQuery()
            tr.Commit()
            ' Clearing tr after commit keeps the Catch block from rolling back if the refresh or
            ' message below fails.
            tr = Nothing

            st = "select * from SaleDeliveryVList where DeliveryDate='" + cdat.Text.Replace("'", "''") + "'"
            dispItem(st)
            MsgBox(" Successfully Updated.")

        Catch ex As Exception
            If tr IsNot Nothing Then tr.Rollback()
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Deletes every row for the current date and vehicle; the four-field check is applied even
    ''' though only date and vehicle are used.
    ''' </summary>
    Private Sub cdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdele.Click
        Try
            If km.Text = "" Or tno.Text = "" Or dNam.Text = "" Or dMob.Text = "" Then
                MsgBox(" Empty Date.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SaleDeliveryVList where DeliveryDate=? and Vehicle=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.ExecuteNonQuery()
            st = "select * from SaleDeliveryVList where DeliveryDate='" + cdat.Text.Replace("'", "''") + "' order by Vehicle"
            dispItem(st)
            MsgBox(" Successfully Updated.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' cdate converts the stored text and both picker values to dates, so the range compares
        ' chronologically rather than as strings.
        st = "select * from SaleDeliveryVList where cdate(DeliveryDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')  order by DeliveryDate"
        dispItem(st)
    End Sub

    Private Sub totType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totType.Click
        If tno.Text = "" Then
            MsgBox("Empty Data.")
            Exit Sub
        End If
        ' Same date range as above, limited to the vehicle in tno, which must not be empty.
        st = "select * from SaleDeliveryVList where Vehicle='" + tno.Text.Replace("'", "''") + "' and cdate(DeliveryDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')  order by DeliveryDate"
        dispItem(st)
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Copies a grid row into the inputs; cells 0 to 8 follow the table column order because the
    ''' grid builds its columns from select *.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Rejects header clicks (index -1) and the last row, the grid's blank new-row line.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If

            cdat.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
            tno.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
            dNam.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
            dMob.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString
            dlic.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString
            rou.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString
            km.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString
            rat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString
            drem.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString

        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Releases the COM wrapper and forces a collection; clearing obj only affects this ByVal copy,
    ''' so callers clear their own variables.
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
    ''' Writes headers to sheet row 1 and data from row 2, saves report.xls in the current working
    ''' directory, then opens it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim excelApplication As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim excelWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim excelWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try

            Dim misValue As Object = System.Reflection.Missing.Value
            excelApplication = New Microsoft.Office.Interop.Excel.Application()
            excelWorkBook = excelApplication.Workbooks.Add(misValue)
            excelWorkSheet = CType(excelWorkBook.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
            For i As Integer = 0 To dg1.ColumnCount - 1
                excelWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' Stops at RowCount - 2 to skip the blank new-row line; three data rows give RowCount
            ' 4, j from 0 to 2, sheet rows 2 to 4.
            For j As Integer = 0 To dg1.RowCount - 2
                For i As Integer = 0 To dg1.ColumnCount - 1
                    If dg1.Columns(i).HeaderText.ToLower.Contains("dat") Then
                        ' A leading apostrophe makes Excel keep date and code columns as typed
                        ' text instead of reformatting them.
                        excelWorkSheet.Cells(j + 2, i + 1) = "'" + dg1(i, j).Value.ToString
                    Else
                        excelWorkSheet.Cells(j + 2, i + 1) = dg1(i, j).Value.ToString
                    End If
                    If dg1.Columns(i).HeaderText.ToLower.Contains("code") Then
                        excelWorkSheet.Cells(j + 2, i + 1) = "'" + dg1(i, j).Value.ToString
                    End If

                Next
            Next
            excelWorkSheet.Cells.EntireColumn.AutoFit()
            excelWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            excelWorkBook.Close()
            excelApplication.Quit()
            ' Releases the COM objects after Quit so no hidden Excel process stays open.
            releaseObject(excelApplication)
            releaseObject(excelWorkBook)
            releaseObject(excelWorkSheet)
            excelWorkSheet = Nothing
            excelWorkBook = Nothing
            excelApplication = Nothing
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' On failure the workbook is closed unsaved and Excel quit before release, for the
            ' same reason.
            If excelWorkBook IsNot Nothing Then excelWorkBook.Close(False)
            If excelApplication IsNot Nothing Then excelApplication.Quit()
            If excelApplication IsNot Nothing Then releaseObject(excelApplication)
            If excelWorkBook IsNot Nothing Then releaseObject(excelWorkBook)
            If excelWorkSheet IsNot Nothing Then releaseObject(excelWorkSheet)
        End Try
    End Sub

    ''' <summary>
    ''' Reports how many cells are selected; unless all are selected, lists each value with their
    ''' total in a Sum_Display window.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then


            System.Windows.Forms.MessageBox.Show("No of cells selected=" & selectedCellCount)

            If dg1.AreAllCellsSelected(True) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try


                    Dim selectedCellStr As New Text.StringBuilder()
                    Dim Sum As Double = 0.0



                    For i As Integer = 0 To selectedCellCount - 1

                        selectedCellStr.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())

                        ' Adding the string to a Double makes Visual Basic convert it to a number;
                        ' an empty, non-numeric or null cell throws and lands on the Invalid Data
                        ' message.
                        Sum = Sum + 0.0 + dg1.SelectedCells(i).Value.ToString()

                        selectedCellStr.Append(System.Environment.NewLine)
                    Next

                    ' Format returns text rounded to five decimals, which converts back to Double,
                    ' so 1.234567 becomes 1.23457.
                    Sum = Format(Sum, "0.00000")
                    selectedCellStr.Append("Total:(" & selectedCellCount & ") = " & Sum)
                    Dim f As New Sum_Display
                    f.t1.Text = selectedCellStr.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()

                    f.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If

    End Sub

    Private Sub rou_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rou.SelectedIndexChanged

    End Sub
End Class
