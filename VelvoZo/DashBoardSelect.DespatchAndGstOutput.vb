' Loads filter lists, builds sales summaries over the date range typed in dp1 and dp2, and sends
' results to a grid, an Excel file or a print table. The handlers share the connection cn and the
' fields st, adp, cmd, ds1 and dsDepo, reassigning them on each step. The sales summary and the
' GST print both empty a working table, refill it with an insert-select, then patch it with
' follow-up updates, so their statements must run in the order written. The export writes whatever
' dg1 shows, so it includes the totals row once the summary has been built.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class DashBoardSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Excel row 1 gets the header texts, and grid line r goes to Excel row r+2. The loop stops at
    ''' RowCount-2, so the grid's last line is left out: with 5 lines, r runs 0 to 3 and fills Excel
    ''' rows 2 to 5.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Excel.Application = Nothing
        Try
            Dim misValue As Object = System.Reflection.Missing.Value
            xlApp = New Excel.Application
            Dim xlWorkBook As Excel.Workbook = xlApp.Workbooks.Add(misValue)
            Dim xlWorkSheet1 As Excel.Worksheet = xlWorkBook.Sheets("sheet1")
            Dim row As Integer
            Dim col As Integer
            Dim r As Integer
            Dim c As Integer
            For col = 0 To dg1.ColumnCount - 1
                xlWorkSheet1.Cells(1, col + 1) = dg1.Columns(col).HeaderText
            Next
            For r = 0 To dg1.RowCount - 2
                For c = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the text as typed rather than convert
                    ' it. Date-like columns are guarded this way, and code columns are rewritten
                    ' so their leading zeros stay. A cell whose Value is Nothing throws and lands
                    ' in the Catch.
                    If dg1.Columns(c).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet1.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString
                    Else
                        xlWorkSheet1.Cells(r + 2, c + 1) = dg1.Item(c, r).Value.ToString
                    End If
                    If dg1.Columns(c).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet1.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString
                    End If
                Next
            Next
            xlWorkSheet1.Cells.EntireColumn.AutoFit()
            xlWorkSheet1.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlWorkBook.Close()
            xlApp.Quit()
            releaseObject(xlApp)
            xlApp = Nothing
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet1)
            MsgBox("You can find the file report.xls")
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' Turning off alerts lets Quit close Excel without a save prompt for the unsaved
            ' workbook.
            If xlApp IsNot Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                releaseObject(xlApp)
            End If
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each lookup gets a fresh DataSet, and the count returned by Fill bounds the loop that copies
    ''' column 0 into the box. Fill opens and closes cn itself when the connection is closed.
    ''' </summary>
    Private Sub DashBoardSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select distinct Buyer from SaleMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        rBuy.Items.Clear()
        For i = 0 To r - 1
            rBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select distinct Commodity from SaleItem order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        For i = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select distinct Vehicle from SaleMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()
        For i = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select Distinct Lname from Ledger where HeadType='Salesman'"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        sMan.Items.Clear()
        For i = 0 To r - 1
            sMan.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Public Sub pur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim SaleDate As String
        SaleDate = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
    End Sub

    ''' <summary>
    ''' OleDb binds the ? markers by position, so parameters must be added in the order the markers
    ''' appear; their names are ignored. Worked example: a commodity with Crate_Box 3, PC_per_CRATE
    ''' 12 and Total_PC 40 ends with CRATE_PC 36 and Extra_PC 4.
    ''' </summary>
    Public Sub Sal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sal.Click
        Tamt.Text = 0
        Dim TD As String
        TD = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SaleProductReport"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SaleProductReport(Commodity, Crate_Box, PC, FreePC, SamplePC, DisputePC, FreightPC, SaleAmount) select Commodity, sum(Crate+Box), sum(PC), sum(FreePC), sum(SamplePC), sum(DisputePC), sum(FreightPC), format(sum(AmtAfterTax),'0.00') from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice  group by Commodity"
            st = "insert into SaleProductReport(Commodity, Crate_Box, PC, FreePC, SamplePC, DisputePC, FreightPC, SaleAmount) select Commodity, sum(Crate+Box), sum(PC), sum(FreePC), sum(SamplePC), sum(DisputePC), sum(FreightPC), format(sum(AmtAfterTax),'0.00') from SaleItem where Invoice in(select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?))  group by Commodity"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()
            st = "update SaleProductReport  set Total_PC = PC+ FreePC+ SamplePC+ DisputePC+ FreightPC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleProductReport order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim xRow As Integer
            Dim x As String
            Dim r As Integer
            r = adp.Fill(ds1, "cha")
            For xRow = 0 To r - 1
                x = ds1.Tables("cha").Rows(xRow).Item(0).ToString
                Dim pType As String = ""
                Dim productCode As String = ""
                Dim Pc_per_Crate As Long = 0
                ' The first matching branch wins, so the order of the tests decides the type.
                ' "COW_GHEE" becomes GHEE, and a name that matches no test gets an empty type.
                If x.Contains("_TM") Or x.Contains("_SM") Or x.Contains("_DTM") Or x.Contains("_CM") Then
                    pType = "MILK"
                ElseIf x.Contains("MISTI_DAHI") Then
                    pType = "MISTI_DAHI"
                ElseIf x.Contains("_TAK_DAHI") Then
                    pType = "TAK_DAHI"
                ElseIf x.Contains("_GHEE") Then
                    pType = "GHEE"
                ElseIf x.Contains("_LASSI") Then
                    pType = "LASSI"
                ElseIf x.Contains("_PANEER") Then
                    pType = "PANEER"
                ElseIf x.Contains("KHOA") Then
                    pType = "KHOA"
                Else
                    pType = ""
                End If
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", x)
                Dim ds2 As New DataSet
                Dim rw As Integer
                rw = adp.Fill(ds2, "cha")
                ' With no Commo row, Pc_per_Crate stays 0, so CRATE_PC becomes 0 and Extra_PC
                ' equals Total_PC. Columns 9 and 11 are read by position. A non-numeric value in
                ' column 11 fails the conversion to Long and ends the run in the Catch.
                If rw <> 0 Then
                    productCode = ds2.Tables("cha").Rows(0).Item(9).ToString
                    Pc_per_Crate = ds2.Tables("cha").Rows(0).Item(11).ToString
                End If

                ' The crate count is written into the SQL as a number. The type and commodity go
                ' through the two ? markers in that order.
                st = "update SaleProductReport  set PC_per_CRATE=" & Pc_per_Crate & ", ProductType=? where  Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@ProductType", pType)
                cmd.Parameters.AddWithValue("@Commodity", x)
                cmd.ExecuteNonQuery()
            Next
            st = "update SaleProductReport  set CRATE_PC = PC_per_CRATE * Crate_Box"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "update SaleProductReport  set Extra_PC = Total_PC - CRATE_PC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update SaleProductReport  set Period=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Period", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' The grid is rebound in type order. co shows the number of report rows, which does
            ' not count the totals row added below.
            st = "select * from SaleProductReport order by ProductType,Commodity"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Widths and freezing go by column position. Freezing column 2 keeps columns 0 to 2 in
            ' view while scrolling.
            dg1.Columns(0).Width = 250
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            dg1.Columns(2).Frozen = True


            For i = 9 To 11
                dg1.Columns(i).DefaultCellStyle.BackColor = Color.Yellow
            Next


            ' The totals get a row of their own.
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The added row shows as the second-to-last grid line, just above the grid's trailing
            ' line.
            Dim gr As DataGridViewRow = dg1.Rows(dg1.Rows.Count - 2)
            Dim t As Double = 0
            Dim ta As Double = 0

            gr.Cells(0).Value = "  TOTAL ="
            gr.DefaultCellStyle.BackColor = Color.Yellow
            gr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Totals start at column 3 and add every grid line through Val, which reads the
            ' leading number of the text. Cells whose Value is Nothing throw inside the inner Try
            ' and are skipped. The totals cell for column j is still blank while its own column is
            ' summed, so it is not counted.
            For j = 3 To dg1.ColumnCount - 1
                t = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            t = t + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try

                Next
                ' Format gives two decimals, so 12.5 is written as "12.50".
                gr.Cells(j).Value = Format(t, "0.00")
            Next
        Catch ex As Exception
            ' Any failure in the summary shows this message with the exception text, and Finally
            ' closes cn either way.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' One SalePrint row is made per invoice in the range, summing only items whose TotalTax is not
    ''' zero. Note2 pads the invoice number to four digits, so 7 becomes "0007". Invoices whose
    ''' three tax sums are all zero are then removed.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SalePrint(Invoice,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax,Invoice_Date,Buyer,BuyerGST) select ii.Invoice,sum(D_BASIC),sum(CGSTAmt),sum(SGSTAmt),sum(IGSTAmt),sum(AmtAfterTax),Invoice_Date,Buyer,BuyerGST from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice and ii.TotalTax<>0 group by ii.Invoice,Invoice_Date,Buyer,BuyerGST"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()


            st = "update SalePrint  set Note1=?,Note2=Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Note1", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'Update Address
            Dim ds1 As DataSet
            ' For each Sundry Debtors ledger, BuyerGST and BuyerAddress are overwritten on every
            ' SalePrint row with that exact Buyer. Buyers with no ledger keep the GST from
            ' SaleMaster and get no address. Ledger columns 1, 6 and 15 are read by position.
            st = "select * from Ledger where gname='Sundry Debtors' order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim j As Integer
            Dim r As Integer
            Dim buyerName, addr1, buyerGST As String
            r = adp.Fill(ds1, "cha")
            For j = 0 To r - 1
                buyerName = ds1.Tables("cha").Rows(j).Item(1).ToString
                addr1 = ds1.Tables("cha").Rows(j).Item(6).ToString
                buyerGST = ds1.Tables("cha").Rows(j).Item(15).ToString

                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", buyerGST)
                cmd.Parameters.AddWithValue("@BuyerAddress", addr1)
                cmd.Parameters.AddWithValue("@Buyer", buyerName)
                Dim upd As Integer = cmd.ExecuteNonQuery()
            Next
            ' Show does not wait for the report form to close, so Finally closes cn right after
            ' the form appears.
            [Type] = "BillGst"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st
            Dim myReport As New RepotPRINT
            myReport.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

End Class
