' Windows form for milk-processing batches, working against an OleDb database through the shared
' fields st, adp, ds1, r, cmd and cn, which every query method overwrites in turn. On load it
' fills the site and creditor lists and resets the form through new_inv_Click. That reset reloads
' the lookup lists and proposes the next batch ID. Saving inserts a ProcessMaster row and reveals
' the item panel. Choosing PANEER as the type computes loose paneer stock from several tables.
' Delete removes a batch from four tables unless Production rows exist, and the grid can be
' exported to an Excel workbook.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425

Partial Public Class ProcessMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases the COM reference with Marshal.ReleaseComObject, swallows any exception from that
    ''' call, and always forces a garbage collection so Excel can shut down.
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
    ''' Opens Excel through COM interop and writes the grid's headers into row 1, with data from row
    ''' 2, one sheet column per grid column.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlapp As Excel.Application = Nothing
        Try
            Dim xlwb As Excel.Workbook
            Dim xlws As Excel.Worksheet
            Dim missingtype As Object = System.Type.Missing
            xlapp = New Excel.Application
            xlwb = xlapp.Workbooks.Add(missingtype)
            ' Assumes the new workbook's default sheet is named "sheet1".
            xlws = CType(xlwb.Sheets("sheet1"), Excel.Worksheet)
            For c As Integer = 0 To dg1.ColumnCount - 1
                xlws.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            ' Stops one row short of RowCount, so the grid's final row is not exported.
            For r As Integer = 0 To dg1.RowCount - 2
                For c As Integer = 0 To dg1.ColumnCount - 1
                    ' Headers containing "dat" or "code", matched case-insensitively, get a
                    ' leading apostrophe so Excel stores the text as typed. For example, a Code of
                    ' 00123 stays 00123 instead of becoming the number 123.
                    If dg1.Columns(c).HeaderText.ToLower.Contains("dat") Then
                        xlws.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString
                    Else
                        xlws.Cells(r + 2, c + 1) = dg1.Item(c, r).Value.ToString
                    End If
                    If dg1.Columns(c).HeaderText.ToLower.Contains("code") Then
                        xlws.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString
                    End If
                Next
            Next
            xlws.Cells.EntireColumn.AutoFit()
            ' The relative name resolves against the current working directory, so the same path
            ' is used again when Excel is launched below.
            xlws.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlwb.Close()
            ' The workbook is closed and Excel quit before the COM references are released, so no
            ' hidden Excel process is left holding the file.
            xlapp.Quit()
            releaseObject(xlapp)
            xlapp = Nothing
            releaseObject(xlwb)
            releaseObject(xlws)
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so a directory containing spaces reaches Excel as one
            ' argument.
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
            If xlapp IsNot Nothing Then
                ' Turning alerts off lets Quit finish without a save prompt for the half-written
                ' workbook.
                xlapp.DisplayAlerts = False
                xlapp.Quit()
                releaseObject(xlapp)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the site list first, then resets the whole form, then loads creditor ledgers of
    ''' HeadType BMC. The loops use r, which Fill returns as the number of rows added.
    ''' </summary>
    Private Sub ProductionInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select distinct SiteName from CommoMilk order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        For i = 0 To r - 1
            stack.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
        Next
        new_inv_Click(sender, e)
        st = "select Lname from Ledger where gname='Sundry Creditors' and HeadType='BMC' order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bmc.Items.Clear()
        For i = 0 To r - 1
            bmc.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Sets cNo to one more than the largest ProcessMaster ID. On an empty table max returns null,
    ''' which ToString turns into "", so numbering starts at 1; a max of 41 gives 42.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0)(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim x As Integer = (ds.Tables("cha").Rows(0)(0)) - 0 + 1
            cNo.Text = x
        End If
    End Sub

    ''' <summary>
    ''' Clears both grids by binding them to an empty DataSet, then reloads the type, commodity and
    ''' existing-ID lists before zeroing every entry field.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            Dim ds3 As New DataSet
            dg1.DataSource = ds3
            dg2.DataSource = ds3

            st = "select * from Brand order by commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Bty.Items.Clear()
            For i = 0 To r - 1
                Bty.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
            Next
            st = "select distinct Commodity from CommoLocation order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm.Items.Clear()
            comm3.Items.Clear()
            For i = 0 To r - 1
                comm.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
                comm3.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
            Next

            ' The existing IDs go into cNo's list, and NextID then overwrites the text with the
            ' next free ID.
            st = "select  ID from ProcessMaster order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
            Next
            NextID()
            co.Text = 0
            co2.Text = 0
            co3.Text = 0
            Bnam.Text = ""
            Bshi.Text = ""
            Btim.Text = ""
            Bty.Text = ""
            Bts.Text = 0
            BtsPer.Text = 0
            BqtLtr.Text = 0
            Bqt.Text = 0
            BfatP.Text = 0
            BsnfP.Text = 0
            BfatK.Text = 0
            BsnfK.Text = 0
            comm.Text = ""
            uni.Text = ""
            stack.Text = "NA"
            qtLtr.Text = 0
            qt.Text = 0
            fatP.Text = 0
            fatQ.Text = 0
            snfP.Text = 0
            snfQ.Text = 0
            costAmt.Text = 0
            costRate.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            costAmt3.Text = 0
            costRate3.Text = 0

            Dcost.Text = 0
            inDcost.Text = 0
            Mcost.Text = 0
            fAmt.Text = 0
            ' The item panel stays hidden until a master row is saved.
            pur_gb1.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        ' Builds a yyyymmdd number from the entry date, so that 5 March of a given year becomes
        ' year*10000+305. This lets two fixed thresholds be compared numerically.
        Dim Dateid As String = Format(CDate(cdat.Text).Year, "0000") & Format((CDate(cdat.Text).Month), "00") & _
        Format(CDate(cdat.Text).Day, "00")
        Dim d As Long = CLng(Dateid)
        ' At or past the later threshold, a dialog is shown and the process ends. At or past the
        ' earlier one, only a warning is shown.
        If d >= 20260401 Then
            Dim cc As New Developer
            cc.mes.Text = "Software Has Been Expired. Renew Immediately."
            cc.ShowDialog()
            Environment.Exit(0)
        ElseIf d >= 20260301 Then
            Dim cc As New Developer
            cc.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            cc.ShowDialog()
        End If
        If cNo.Text = "" Or Bty.Text = "" Then
            MsgBox(" Empty Data.")
        Else
            If Bts.Text = "" Then
                Bts.Text = 0
            End If
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The ID is recomputed just before inserting, so the saved ID is the current
                ' max+1, whatever cNo held before.
                NextID()
                ' OleDb binds "?" placeholders by position, so the 17 AddWithValue calls below
                ' must stay in the same order as the table's columns.
                st = "insert into ProcessMaster values(?,?,?,?,?,?,?,?,?,?,?,?,0,0,?,'','',?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.Parameters.AddWithValue("?", cdat.Text)
                cmd.Parameters.AddWithValue("?", Bnam.Text)
                cmd.Parameters.AddWithValue("?", Bty.Text)
                cmd.Parameters.AddWithValue("?", Bshi.Text)
                cmd.Parameters.AddWithValue("?", Btim.Text)
                cmd.Parameters.AddWithValue("?", BqtLtr.Text)
                cmd.Parameters.AddWithValue("?", Bqt.Text)
                cmd.Parameters.AddWithValue("?", BfatP.Text)
                cmd.Parameters.AddWithValue("?", BsnfP.Text)
                cmd.Parameters.AddWithValue("?", BfatK.Text)
                cmd.Parameters.AddWithValue("?", BsnfK.Text)
                cmd.Parameters.AddWithValue("?", Brem.Text)
                ' A Nothing uuid is sent as an empty string.
                cmd.Parameters.AddWithValue("?", If(uuid, ""))
                cmd.Parameters.AddWithValue("?", CStr(Now.Date))
                cmd.Parameters.AddWithValue("?", Bts.Text)
                cmd.Parameters.AddWithValue("?", BtsPer.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Saved.")
                pur_gb1.Visible = True

            Catch ex As Exception
                ' Every failure, including a duplicate ID, is reported with this message and the
                ' exception details.
                MsgBox("Transaction Already Exist. Improper Data." & Environment.NewLine & ex.ToString)
            Finally
                ' Closes the connection whether or not the insert succeeded.
                cn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each click rebuilds the type list from the distinct commodities in Brand.
    ''' </summary>
    Private Sub Bty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bty.Click
        Try
            st = "select distinct Commodity from Brand order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Bty.Items.Clear()
            For i = 0 To r - 1
                Bty.Items.Add((ds1.Tables("cha").Rows(i)(0)).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Bty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bty.SelectedIndexChanged
        ' The match is exact and case-sensitive. Any other type sets the loose weight to 0.
        If Bty.Text = "PANEER" Then
            PanBlockStock()
        Else
            SLwt.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Computes loose paneer stock as opening loose weight + loose weight recovered from cutting −
    ''' loose paneer issued in ProcessItem, and shows it in SLwt. For example, 10 + 25 − 30 = 5.
    ''' Block counts and weights are also computed, but only the loose figure is displayed.
    ''' </summary>
    Sub PanBlockStock()
        Try
            Dim opb, rb, rp, ipb As Integer
            Dim opblock, oploos, rblock, ip, ipblock, lb, lblock, llos As Double
            Dim openRows, recRows, issRows, looseRows As Integer
            opb = 0
            opblock = 0
            oploos = 0
            rb = 0
            rblock = 0
            ip = 0
            ipb = 0
            ipblock = 0
            lb = 0
            'opening
            st = "select * from Brand where Commodity='PANEER'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            openRows = adp.Fill(ds1, "cha")
            If Not openRows = 0 Then
                ' Columns 1, 2 and 3 of the first PANEER Brand row are read by position as opening
                ' pieces, block weight and loose weight.
                opb = (ds1.Tables("cha").Rows(0)(1).ToString)
                opblock = (ds1.Tables("cha").Rows(0)(2).ToString)
                oploos = (ds1.Tables("cha").Rows(0)(3).ToString)
            End If
            'sundry receive of Paneer Block in Pan Receive
            st = "select sum(BlockPcs), sum(BlockWt) from PanRec"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            recRows = adp.Fill(ds1, "cha")
            ' A SUM with no matching rows still returns one row holding nulls, so the empty-string
            ' test, not the row count, decides whether totals exist.
            If Not ds1.Tables("cha").Rows(0)(1).ToString = "" Then
                rb = ds1.Tables("cha").Rows(0)(0).ToString
                rblock = ds1.Tables("cha").Rows(0)(1).ToString

            End If
            ' issue of paneer Block
            st = "select sum(IssBlockPcs), sum(IssBlockWt), sum(RecLooseWt), sum(WasteWt) from PanCutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            issRows = adp.Fill(ds1, "cha")
            If Not ds1.Tables("cha").Rows(0)(1).ToString = "" Then
                ' The string results are converted implicitly when assigned to the numeric
                ' variables.
                ipb = ds1.Tables("cha").Rows(0)(0).ToString
                ipblock = ds1.Tables("cha").Rows(0)(1).ToString
                ip = ds1.Tables("cha").Rows(0)(2).ToString
            End If

            ' Total Paneer Issue for Packing
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE PANEER'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            looseRows = adp.Fill(ds1, "cha")
            If Not ds1.Tables("cha").Rows(0)(0).ToString = "" Then
                lb = ds1.Tables("cha").Rows(0)(0).ToString
            End If

            rp = opb + rb - ipb
            lblock = opblock + rblock - ipblock
            llos = oploos + ip - lb
            SLwt.Text = llos

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, refuses while any Production row carries this ID, then deletes the
    ''' batch from ProcessMaster, ProcessItem, Production and ProductionByMilk.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show(" Confirm Delete ? Master and Item data will be deleted permanently.", _
                           "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No _
        Then Exit Sub

        Try
            If cNo.Text = "" Then
                MsgBox(" Empty Data.")
                Return
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "select * from Production where Id=?"
            Dim ds As New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            r = adp.Fill(ds, "cha")
            ' A non-zero row count stops the delete, so Production items must be removed first.
            If Not r = 0 Then
                MsgBox("Batch Has Production Items. At First, delete all Production Items.")
                Return
            End If
            st = "delete from ProcessMaster where ID=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            st = "delete from ProcessItem where ID=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()

            st = "delete from Production where ID=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()

            st = "delete from ProductionByMilk where ID=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()

            MsgBox(" Successfully Delete.")

        Catch ex As Exception
            ' Any exception, from the lookup or any of the deletes, gets this generic message and
            ' no details.
            MsgBox(" Empty Data or Improper Data Enter. Check Properly.")
        Finally
            cn.Close()
        End Try
    End Sub

End Class
End Namespace
