' Handles three actions on the sale order form: closing it, exporting the dg1 grid to an Excel
' workbook, and starting a new order. The export drives Excel through COM interop: it writes the
' headers and then each cell's text, saves report.xls in the working directory, releases the COM
' objects and opens the file in Excel. A new order clears the entry fields through init, reloads
' the buyer, commodity and invoice lists through the shared st, adp, cn and r members, and
' proposes the next invoice number.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.IO

Imports System.Data.OleDb

Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlBorderWeight

Partial Public Class SaleOrderNotUsed
    Inherits System.Windows.Forms.Form

    Public WithEvents PanelBankto As System.Windows.Forms.Panel
    Public WithEvents toBan As System.Windows.Forms.ComboBox
    Public WithEvents toAcno As System.Windows.Forms.ComboBox
    Public WithEvents RdPC As System.Windows.Forms.RadioButton
    Public WithEvents RdBox As System.Windows.Forms.RadioButton
    Public WithEvents RdCrate As System.Windows.Forms.RadioButton

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases one COM reference and then forces a collection. A failed release is swallowed so
    ''' that cleanup never throws. Assigning Nothing affects only this ByVal parameter.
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
        Dim i As Integer
        Dim j As Integer
        Dim m_objExcel As Excel.Application = Nothing
        Dim m_objBooks As Excel.Workbook = Nothing
        Dim m_objSheet As Excel.Worksheet = Nothing
        Try


            Dim m_objOpt As Object


            m_objOpt = System.Reflection.Missing.Value


            'Start a new workbook.
            m_objExcel = New Excel.ApplicationClass()
            ' Missing.Value fills the optional template argument, so Add creates a default blank
            ' workbook.
            m_objBooks = m_objExcel.Workbooks.Add(m_objOpt)

            ' Looks the sheet up by the name "sheet1". If no such sheet exists, this throws and
            ' control goes to the Catch.
            m_objSheet = m_objBooks.Sheets("sheet1")


            ' Sheet row 1 holds the header texts, and Excel cells are 1-based, hence i + 1.
            For i = 0 To dg1.ColumnCount - 1
                m_objSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' The loop stops at RowCount - 2, so the grid's last row is skipped. Grid row i lands
            ' on sheet row i + 2, for example grid row 0 on sheet row 2.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the value as text rather than convert
                    ' it to a date.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        m_objSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    Else
                        m_objSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If

                    ' A "code" column overwrites the cell just written with apostrophe-prefixed
                    ' text, which keeps leading zeros. A cell whose Value is Nothing makes
                    ' ToString throw into the Catch.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        m_objSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    End If
                Next
            Next


            'format columns

            m_objSheet.Cells.EntireColumn.AutoFit()


            ' The save and the later Process.Start both use the same full path to report.xls.
            Dim m_strFile As String = Path.GetFullPath("report.xls")
            m_objSheet.SaveAs(m_strFile)


            m_objBooks.Close(System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
            m_objExcel.Quit()

            releaseObject(m_objExcel)
            releaseObject(m_objBooks)
            releaseObject(m_objSheet)

            MsgBox("You can find the file report.xls")

            ' The path is wrapped in quotes so that spaces do not split it into several arguments.
            Process.Start("excel.Exe", """" & m_strFile & """")

        Catch ex As Exception
            ' This inner Try keeps a failing Close or Quit from skipping the releases below.
            ' Close(False) discards the unsaved workbook.
            Try
                If m_objBooks IsNot Nothing Then m_objBooks.Close(False, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
                If m_objExcel IsNot Nothing Then m_objExcel.Quit()
            Catch
            End Try
            If m_objSheet IsNot Nothing Then releaseObject(m_objSheet)
            If m_objBooks IsNot Nothing Then releaseObject(m_objBooks)
            If m_objExcel IsNot Nothing Then releaseObject(m_objExcel)
            MsgBox("  Excel Export Error " + ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Resets the entry controls to zero or empty and binds dg1 to an empty DataSet, which leaves
    ''' the grid blank.
    ''' </summary>
    Sub init()

        rd11.Checked = False
        rd22.Checked = False
        rd33.Checked = False

        crt.Text = 0
        box.Text = 0
        pc.Text = 0
        mrp.Text = 0
        rat.Text = 0
        amt.Text = 0
        dis.Text = 0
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
        Dim d As New DataSet
        dg1.DataSource = d
        bMob.Text = ""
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
    End Sub

    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        ' Runs the rd33 click handler before init, so init's cleared radio buttons and fields win.
        rd33_Click(sender, e)
        init()
        saveMaster.Visible = True
        pur_gb1.Visible = False

        Dim d As New DataSet

        Try

            st = "select distinct Buyer from SaleMaster order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            d = New DataSet
            ' Fill returns the number of rows loaded, and r then bounds the loop below.
            r = adp.Fill(d, "cha")

            bNam.Items.Clear()

            For i As Integer = 0 To r - 1
                bNam.Items.Add(d.Tables("cha").Rows(i).Item(0).ToString)
            Next

            ' Milling and Paddy are left out, and the same list fills both comm and comm1.
            st = "select Commodity from commo where Commodity not in('Milling','Paddy') order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            d = New DataSet
            r = adp.Fill(d, "cha")

            comm.Items.Clear()
            comm1.Items.Clear()

            For i As Integer = 0 To r - 1
                comm.Items.Add(d.Tables("cha").Rows(i).Item(0).ToString)
                comm1.Items.Add(d.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select  Invoice from SaleMaster order by Invoice"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            d = New DataSet
            r = adp.Fill(d, "cha")

            cNo.Items.Clear()

            For i As Integer = 0 To r - 1
                cNo.Items.Add(d.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select max(Invoice) from SaleMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            d = New DataSet
            r = adp.Fill(d, "cha")


            ' On an empty table max returns one NULL row, whose ToString is "", so numbering
            ' starts at 1. Otherwise a maximum of 41 yields 42.
            If d.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else
                Dim num As Integer
                num = d.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = num
            End If


            ' Both grids share one empty DataSet, so each shows no rows.
            d = New DataSet
            dg1.DataSource = d
            dg2.DataSource = d
        Catch ex As Exception
            ' If any query fails, the lists already filled stay as they are, and the error is
            ' shown.
            MsgBox("  Database Read Error " + ex.ToString)
        End Try
    End Sub

End Class
