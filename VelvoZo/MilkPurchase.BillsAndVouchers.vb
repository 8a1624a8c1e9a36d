' Handles the milk purchase form's bill browsing, grid display and supporting database work over
' the shared OleDb connection cn. Nearly every query puts its text in the shared st field, fills a
' new DataSet through adp under the table name "cha", and often leaves a row count in r, so each
' call overwrites what the previous one left there. Bill numbers are loaded into the rNo list on
' load and by cnew, the arrow buttons step through that list, and choosing a number copies that
' bill's columns into the entry boxes. showItem fills the grid and its totals, exp_excel copies
' the grid into a workbook, and the voucher, stock and ledger helpers add, adjust or remove rows
' by voucher number or date.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class MilkPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases the COM reference held for an Excel object, then forces a garbage collection; an
    ''' exception from the release, such as for an object that is not a COM object, is caught and
    ''' ignored.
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
    ''' Copies the grid's header row and data rows into the first sheet of a new Excel workbook,
    ''' saves it as report.xls in the current directory and opens it in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        ' Any failure, including a cell whose Value is Nothing, ends the export with a message.
        Dim xlex As Excel.Application = Nothing
        Dim xlWB As Excel.Workbook = Nothing
        Dim xlWS As Excel.Worksheet = Nothing
        Try

            ' Missing.Value stands in for an optional argument that Workbooks.Add would otherwise
            ' require.
            Dim misValue As Object = System.Reflection.Missing.Value

            'Create a new workbook 
            xlex = New Excel.Application
            xlWB = xlex.Workbooks.Add(misValue)
            xlWS = xlWB.Sheets("sheet1")

            Dim co, i As Integer

            'print column headers
            For co = 0 To dg1.ColumnCount - 1
                ' Excel cells are 1-based, so grid column co goes to Excel column co+1 on header
                ' row 1.
                xlWS.Cells(1, co + 1) = dg1.Columns(co).HeaderText
            Next
            'print rows
            For co = 0 To dg1.RowCount - 2
                For i = 0 To dg1.ColumnCount - 1
                    ' For a column whose header contains "dat", a leading apostrophe makes Excel
                    ' keep the value as text rather than converting it into its own date.
                    If dg1.Columns(i).HeaderText.ToLower().Contains("dat") Then
                        xlWS.Cells(co + 2, i + 1) = "'" + dg1.Item(i, co).Value.ToString
                    Else
                        xlWS.Cells(co + 2, i + 1) = dg1.Item(i, co).Value.ToString
                    End If
                    ' Columns whose header contains "code" get the apostrophe too, so a code such
                    ' as 007 keeps its leading zeros instead of becoming 7; this write replaces
                    ' the one above, so a header matching both still gets only one apostrophe.
                    If dg1.Columns(i).HeaderText.ToLower().Contains("code") Then
                        xlWS.Cells(co + 2, i + 1) = "'" + dg1.Item(i, co).Value.ToString
                    End If
                Next
            Next

            xlWS.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the relative name against the process's current directory, and
            ' that full path is both saved to and opened.
            Dim reportPath As String = System.IO.Path.GetFullPath("report.xls")
            xlWS.SaveAs(reportPath)
            xlWB.Close()
            xlex.Quit()
            releaseObject(xlex)
            releaseObject(xlWB)
            releaseObject(xlWS)
            ' Clearing xlex tells the Finally block that Excel has already been closed and
            ' released.
            xlex = Nothing
            MsgBox("You can find the file " & reportPath)
            ' The path is wrapped in quotes so a folder name with spaces reaches Excel as one
            ' argument.
            Process.Start("excel.Exe", """" & reportPath & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' xlex is still set here only when the export failed before it was cleared;
            ' DisplayAlerts = False lets Quit close the unsaved workbook without prompting.
            If xlex IsNot Nothing Then
                xlex.DisplayAlerts = False
                xlex.Quit()
                releaseObject(xlex)
                releaseObject(xlWB)
                releaseObject(xlWS)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 when at least one Ledger row has the given name and 0 otherwise; a Nothing name is
    ''' searched as an empty string, and database errors are not caught here.
    ''' </summary>
    Public Function LedgerPresent(ByVal lna As String) As Integer
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", If(lna, ""))
        ds1 = New DataSet
        Dim r As Integer = adp.Fill(ds1, "cha")

        If r = 0 Then
            Return 0
        End If
        Return 1

    End Function
    ''' <summary>
    ''' Runs the query ddd with each prm value bound in turn, shows the rows in the grid and totals
    ''' them; the query must return the MilkPurchase column layout, because columns 11, 12, 15, 16
    ''' and 18 are read as litres, kilograms, fat kg, SNF kg and amount, the same positions the bill
    ''' loader uses.
    ''' </summary>
    Public Sub showItem(ByVal ddd As String, ByVal ParamArray prm() As Object)
        Try
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb binds parameters by position, not name, so each "?" in ddd takes the next prm
            ' value in order.
            For Each v As Object In prm : adp.SelectCommand.Parameters.AddWithValue("?", v) : Next
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            Dim r As Integer = adp.Fill(dsDepo, "cha")
            ' Shows how many rows the query returned.
            co.Text = r
            Dim i As Integer
            Dim tqtyltr, tqtykg, tkgfat, tkgsnf, tamt As Double
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            tqtyltr = 0
            tqtykg = 0
            tkgfat = 0
            tkgsnf = 0
            tamt = 0
            For i = 0 To r - 1
                ' Each cell is added as text, which VB converts to Double; an empty or null cell
                ' becomes "" and fails the conversion, so the message box appears and the total
                ' labels keep their earlier values.
                tqtyltr = tqtyltr + dsDepo.Tables("cha").Rows(i).Item(11).ToString
                tqtykg = tqtykg + dsDepo.Tables("cha").Rows(i).Item(12).ToString
                tkgfat = tkgfat + dsDepo.Tables("cha").Rows(i).Item(15).ToString
                tkgsnf = tkgsnf + dsDepo.Tables("cha").Rows(i).Item(16).ToString
                tamt = tamt + dsDepo.Tables("cha").Rows(i).Item(18).ToString
            Next
            totalL.Text = Format(tqtyltr, "0.000")
            totalM.Text = Format(tqtykg, "0.000")
            totalF.Text = Format(tkgfat, "0.00000")
            totalS.Text = Format(tkgsnf, "0.00000")
            ' Percentages are taken over total kilograms, not litres: 4.2 kg of fat in 100 kg of
            ' milk gives 4.20. With no rows tqtykg is 0, and Double division then gives NaN instead of
            ' raising an error.
            totalFP.Text = Format(tkgfat * 100 / tqtykg, "0.00")
            totalSP.Text = Format(tkgsnf * 100 / tqtykg, "0.00")
            ' The amount is rounded down before formatting, so 1234.75 shows as 1234.00.
            totalAmt.Text = Format(Math.Floor(tamt), "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads every bill number into rNo in order and proposes the next one: MAX(BILL_NO) plus
    ''' one, or 1 when the table is empty and MAX returns null, which reads as "".
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        st = "select  * from MilkPurchase order by BILL_NO"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        rNo.Items.Clear()
        Dim i, mx As Integer
        For i = 0 To r - 1
            rNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select max(BILL_NO) from MilkPurchase"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            rNo.Text = 1
        Else
            ' A maximum of 57 gives 58.
            mx = ds1.Tables("cha").Rows(0).Item(0) + 1
            rNo.Text = mx
        End If
    End Sub

    ''' <summary>
    ''' Binding an empty DataSet clears the grid; the entry boxes are reset and cnew_Click then
    ''' proposes a new bill number.
    ''' </summary>
    Private Sub new_inv_Click(sender As System.Object, e As System.EventArgs) Handles new_inv.Click
        Dim ds As New DataSet
        dg1.DataSource = ds
        rBuy.Text = ""
        shi.Text = ""
        tno.Text = ""
        vno.Text = 0
        rrem.Text = ""
        can.Text = 0
        eCAN.Text = 0
        qt.Text = 0
        fatP.Text = 0
        snfP.Text = 0
        fatQ.Text = 0
        snfQ.Text = 0
        Mrat.Text = 0
        qtLT.Text = 0
        clr.Text = 0
        Mamt.Text = 0
        aci.Text = 0
        tem.Text = 0
        inv.Text = ""
        totalAmt.Text = 0
        totalF.Text = 0
        totalL.Text = 0
        totalM.Text = 0
        totalS.Text = 0
        cnew_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps rNo to the previous bill number in the list; it does nothing when the box or list is
    ''' empty, when the text is not in the list (IndexOf gives -1) or when the first item is already
    ''' shown.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim ind As Integer
        If Not (rNo.Text = "" Or rNo.Items.Count = 0) Then
            ind = rNo.Items.IndexOf(rNo.Text)
            If ind < 1 Then
                Exit Sub
            End If
            ind = ind - 1
            rNo.Text = rNo.Items(ind)
        End If
    End Sub

    ''' <summary>
    ''' Steps rNo to the next bill number; an empty box, or text not found in the list (IndexOf -1
    ''' plus 1), moves to the first item, and the last item stays put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim ind As Integer = 0
        If rNo.Items.Count <> 0 Then
            Select Case rNo.Text
                Case "" : ind = 0
                Case Else
                    ind = rNo.Items.IndexOf(rNo.Text)
                    If ind = rNo.Items.Count - 1 Then
                        Exit Sub
                    End If
                    ind = ind + 1
            End Select
            rNo.Text = rNo.Items(ind)
        End If
    End Sub

    ''' <summary>
    ''' Fills the seller list, at the moment it is clicked, with ledger names in the Sundry
    ''' Creditors group whose head type is Farmer, sorted by name.
    ''' </summary>
    Private Sub rBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBuy.Click
        st = "select Lname from Ledger where gname='Sundry Creditors' and HeadType='Farmer' order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        rBuy.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            rBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Checks that the chosen seller name exists in Ledger and only reports when it does not; the
    ''' matching row stays in ds1.
    ''' </summary>
    Private Sub rBuy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rBuy.SelectedIndexChanged
        Try
            st = "select * from Ledger where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", rBuy.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Invalid Seller Data.")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows every bill in the grid, passing no parameters to showItem.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        st = "select * from MilkPurchase order by BILL_NO"
        showItem(st)
    End Sub

    ''' <summary>
    ''' Fills the u, t and teen arrays at indexes 1 to 9 with number words, loads the bill numbers
    ''' into rNo and lists the twelve months from April to March with their years in cMon.
    ''' </summary>
    Private Sub PurchaseItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            u(1) = " One"
            u(2) = " Two"
            u(3) = " Three"
            u(4) = " Four"
            u(5) = " Five"
            u(6) = " Six"
            u(7) = " Seven"
            u(8) = " Eight"
            u(9) = " Nine"
            t(1) = " Ten"
            t(2) = " Twenty"
            t(3) = " Thirty"
            t(4) = " Fourty"
            t(5) = " Fifty"
            t(6) = " Sixty"
            t(7) = " Seventy"
            t(8) = " Eighty"
            t(9) = " Ninety"
            teen(1) = " Eleven"
            teen(2) = " Twelve"
            teen(3) = " Thirteen"
            teen(4) = " Fourteen"
            teen(5) = " Fifteen"
            teen(6) = " Sixteen"
            teen(7) = " Seventeen"
            teen(8) = " Eighteen"
            teen(9) = " Nineteen"
            st = "select  * from MilkPurchase order by BILL_NO"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            rNo.Items.Clear()
            Dim i As Integer
            For i = 0 To r - 1
                rNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' mon runs from April at index 1 to March at index 12.
            mon(1) = "Apr."
            mon(2) = "May."
            mon(3) = "Jun."
            mon(4) = "Jul."
            mon(5) = "Aug."
            mon(6) = "Sep."
            mon(7) = "Oct."
            mon(8) = "Nov."
            mon(9) = "Dec."
            mon(10) = "Jan."
            mon(11) = "Feb."
            mon(12) = "Mar."

            cMon.Items.Clear()
            Dim y, m As Integer
            y = Format(Now.Date.Year, "0000")
            m = Format(Now.Date.Month, "00")
            ' Before April the listed year is the one that began in the previous calendar year: in
            ' a month before April of year Y the items run Apr.(Y-1) to Dec.(Y-1), then, when i
            ' reaches 10, Jan.Y to Mar.Y.
            If m < 4 Then
                y = y - 1
            End If
            For i = 1 To 12
                If i = 10 Then
                    y = y + 1
                End If
                cMon.Items.Add(mon(i) & CStr(y))
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists commodities whose name ends in "Paddy" with at least one character before it, since
    ''' the _ wildcard must match one character.
    ''' </summary>
    Private Sub cNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mNam.Click
        st = "select Commodity from commo where Commodity  like '%_Paddy' order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        mNam.Items.Clear()
        Dim i As Integer
        For i = 0 To r - 1
            mNam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next

    End Sub

    Private Sub cNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mNam.SelectedIndexChanged
        Try
        Catch ex As Exception
            MsgBox("Opening Balance not set.")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first column of the first Ledger row with the given name, read through Val, so
    ''' "12" gives 12; no match gives 0, and after an error Exit Function also returns 0, the
    ''' Integer default.
    ''' </summary>
    Public Function LedgerId(ByVal ln As String) As Integer
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r <> 0 Then
                Return Val(ds.Tables("cha").Rows(0).Item(0).ToString)
            End If
            Return 0
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Gives the next voucher number as MAX(vNo) plus one, or 1 when Voucher is empty; after an
    ''' error the message is shown and 0 is returned.
    ''' </summary>
    Public Function VoucherNo() As Long
        Dim ds As DataSet
        Try
            Dim sq As String = "select max(vNo) from Voucher"
            adp = New OleDb.OleDbDataAdapter(sq, cn)
            ds = New DataSet
            Dim n As Integer = adp.Fill(ds, "cha")
            If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                Return 1
            End If
            ' Subtracting 0 forces the text maximum into a number before adding one, so "41" gives
            ' 42.
            Dim mx As Long = ds.Tables("cha").Rows(0).Item(0).ToString - 0 + 1
            Return mx
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Opens cn if it is closed, takes the next voucher number, shows it in vno and inserts it with
    ''' the rdat text into Voucher; the insert has no column list, so the values follow Voucher's
    ''' column order, and r ends as the inserted row count, or 0 after a failure.
    ''' </summary>
    Public Sub VoucherSave()
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            'setting the voucher no.
            Dim newVno As Long = VoucherNo()
            vno.Text = newVno
            st = "insert into Voucher values(?,?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", newVno)
            cmd.Parameters.AddWithValue("?", rdat.Text)
            r = cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
            r = 0
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Changes the Production figure of the stock table named by "stock" plus chh for the rdat
    ''' date: "save" adds qn, creating the day's row when none exists, "delete" subtracts qn only
    ''' when the row exists, and any other oper does nothing.
    ''' </summary>
    Public Sub RicePurchase(ByVal oper As String, ByVal chh As String, ByVal qn As Double)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If oper = "save" Then
                st = "select * from stock" & chh & " where SDate=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", rdat.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r = 0 Then
                    ' A new day's row is inserted with the date, qn in the third column and zeros
                    ' in the rest.
                    st = "insert into stock" & chh & " values(?,0,?,0,0)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", rdat.Text)
                    cmd.Parameters.AddWithValue("?", qn)
                Else
                    ' cdate on both sides compares the stored date and the box text as dates, not
                    ' as strings.
                    st = "update stock" & chh & " set Production=Production+?  where cdate(SDate)=cdate(?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qn)
                    cmd.Parameters.AddWithValue("?", rdat.Text)
                End If
                r = cmd.ExecuteNonQuery()
            ElseIf oper = "delete" Then
                st = "select * from stock" & chh & " where SDate=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", rdat.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r <> 0 Then
                    st = "update stock" & chh & " set Production=Production-?  where cdate(SDate)=cdate(?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qn)
                    cmd.Parameters.AddWithValue("?", rdat.Text)
                    r = cmd.ExecuteNonQuery()
                End If
            End If
        Catch ex As Exception
            MsgBox(chh & " has no Opening Balance." & Environment.NewLine & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen bill's columns 1 to 23 into the entry boxes by position; column 0 is the
    ''' bill number itself, so the box order must follow the MilkPurchase column order.
    ''' </summary>
    Private Sub rNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rNo.SelectedIndexChanged
        Try
            st = "select  * from MilkPurchase where BILL_NO=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", rNo.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid BILL_NO.")
                Exit Sub
            End If
            rdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            rBuy.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            shi.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            tno.Text = ds.Tables("cha").Rows(0).Item(4).ToString
            vno.Text = ds.Tables("cha").Rows(0).Item(5).ToString
            inv.Text = ds.Tables("cha").Rows(0).Item(6).ToString
            mNam.Text = ds.Tables("cha").Rows(0).Item(7).ToString
            invDate.Text = ds.Tables("cha").Rows(0).Item(8).ToString
            can.Text = ds.Tables("cha").Rows(0).Item(9).ToString
            eCAN.Text = ds.Tables("cha").Rows(0).Item(10).ToString
            qtLT.Text = ds.Tables("cha").Rows(0).Item(11).ToString
            qt.Text = ds.Tables("cha").Rows(0).Item(12).ToString
            fatP.Text = ds.Tables("cha").Rows(0).Item(13).ToString
            snfP.Text = ds.Tables("cha").Rows(0).Item(14).ToString
            fatQ.Text = ds.Tables("cha").Rows(0).Item(15).ToString
            snfQ.Text = ds.Tables("cha").Rows(0).Item(16).ToString
            Mrat.Text = ds.Tables("cha").Rows(0).Item(17).ToString
            Mamt.Text = ds.Tables("cha").Rows(0).Item(18).ToString
            clr.Text = ds.Tables("cha").Rows(0).Item(19).ToString
            aci.Text = ds.Tables("cha").Rows(0).Item(20).ToString
            tem.Text = ds.Tables("cha").Rows(0).Item(21).ToString
            bmc.Text = ds.Tables("cha").Rows(0).Item(22).ToString
            rrem.Text = ds.Tables("cha").Rows(0).Item(23).ToString
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows with VNo = vn from each table named in tables; an error on one table is
    ''' ignored so the rest are still tried, and cn is closed at the end even after an error.
    ''' </summary>
    Public Sub deleteLedgerEntry(ByVal vn As Integer)
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim i As Integer
            For i = 0 To tables.Length - 1
                Try
                    ' vn is an Integer, so only a number is joined into the statement text.
                    st = "delete from " & tables(i) & " where VNo=" & vn
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception
        Finally
            cn.Close()
        End Try
    End Sub

End Class
