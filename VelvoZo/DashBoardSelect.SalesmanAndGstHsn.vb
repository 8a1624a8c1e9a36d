' Builds sales reports in the OleDb database by filling scratch tables (SaleProductReport,
' SalePrint, SalePartyReport) and then either showing them in dg1 or opening RepotPRINT, which
' reads the shared [Type] and stPrint values. The handlers share form-level fields (cn, st, cmd,
' adp, ds1, dsDepo, r), so each one rebuilds what it needs before use and does not rely on state
' left by another. Period limits come from dp1 and dp2 as text and are turned into dates by cdate
' inside the SQL. Buyer or salesman selections gate the reports that need them, and most handlers
' close cn in Finally when they finish.
Imports System.Data
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared

Partial Public Class DashBoardSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summarises the selected buyer's sales by commodity for the period, adds the crate size and
    ''' product type for each commodity from Commo, derives crate and extra pieces, and passes the
    ''' final query to RepotPRINT.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' An empty buyer stops here before any table is touched, and Tamt is only reset once the
        ' check passes.
        If rBuy.Text = "" Then
            MsgBox("Buyer not Selected.")
            Exit Sub
        End If
        Tamt.Text = CStr(0)

        Dim sp As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")

        Try
            ' The shared connection may already be open, so it is opened only when closed; the
            ' Finally below closes it on every path.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Clearing the scratch table first means each run shows only this buyer and period,
            ' with no rows left from earlier reports.
            st = "delete from SaleProductReport"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SaleProductReport(Commodity, Crate_Box, PC, FreePC, SamplePC, DisputePC, FreightPC, SaleAmount) select Commodity, sum(Crate+Box), sum(PC), sum(FreePC), sum(SamplePC), sum(DisputePC), sum(FreightPC), format(sum(AmtAfterTax),'0.00') from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND mm.Invoice=ii.Invoice  group by Commodity"
            ' OleDb parameters are positional, so the three AddWithValue calls must stay in Buyer,
            ' start date, end date order to match the three markers.
            st = "insert into SaleProductReport(Commodity, Crate_Box, PC, FreePC, SamplePC, DisputePC, FreightPC, SaleAmount) select Commodity, sum(Crate+Box), sum(PC), sum(FreePC), sum(SamplePC), sum(DisputePC), sum(FreightPC), format(sum(AmtAfterTax),'0.00') from SaleItem where Invoice in(select Invoice from SaleMaster where  Buyer=? and  cdate(Invoice_Date) between cdate(?) and cdate(?))  group by Commodity"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", rBuy.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Example: PC 40, FreePC 2, SamplePC 1, DisputePC 0 and FreightPC 1 give a Total_PC of
            ' 44.
            st = "update SaleProductReport  set Total_PC = PC+ FreePC+ SamplePC+ DisputePC+ FreightPC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Dim productType As String
            Dim prodCode As String
            Dim itemk As String
            Dim perPC As Long
            st = "select * from SaleProductReport order by Commodity"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            Dim k12 As Integer = adp.Fill(ds1, "cha")
            For k = 0 To k12 - 1
                itemk = ds1.Tables("cha").Rows(k).Item(0).ToString
                productType = ""
                prodCode = ""
                perPC = 0
                ' The first matching branch wins, so a name containing both "_TM" and "_GHEE" is
                ' typed MILK. Names that match none of the branches get an empty type, which sorts
                ' first in the printed order.
                If itemk.Contains("_TM") Or itemk.Contains("_SM") Or itemk.Contains("_DTM") Or itemk.Contains("_CM") Then
                    productType = "MILK"
                ElseIf itemk.Contains("MISTI_DAHI") Then
                    productType = "MISTI_DAHI"
                ElseIf itemk.Contains("_TAK_DAHI") Then
                    productType = "TAK_DAHI"
                ElseIf itemk.Contains("_GHEE") Then
                    productType = "GHEE"
                ElseIf itemk.Contains("_LASSI") Then
                    productType = "LASSI"
                ElseIf itemk.Contains("_PANEER") Then
                    productType = "PANEER"
                ElseIf itemk.Contains("KHOA") Then
                    productType = "KHOA"
                Else
                    productType = ""
                End If

                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", itemk)
                Dim dsItem As DataSet
                dsItem = New DataSet
                Dim k1 As Integer = adp.Fill(dsItem, "cha")
                ' Commo column 9 feeds prodCode and column 11 feeds perPC. With no Commo row,
                ' perPC stays 0. The text-to-Long conversion throws on an empty or non-numeric
                ' value, and the outer Catch then ends the whole report.
                If k1 <> 0 Then
                    prodCode = dsItem.Tables("cha").Rows(0).Item(9).ToString
                    perPC = dsItem.Tables("cha").Rows(0).Item(11).ToString
                End If
                ' Only the commodity is passed as a parameter. perPC and productType are written
                ' into the SQL text.
                st = "update SaleProductReport  set PC_per_CRATE=" & perPC & ", ProductType='" & productType & "' where  Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", itemk)
                cmd.ExecuteNonQuery()

            Next

            ' These two updates run after the loop so that every row already has PC_per_CRATE.
            ' Example: 24 per crate × 3 crates = 72 CRATE_PC, and a Total_PC of 80 then leaves 8
            ' Extra_PC. A commodity with no Commo row gets 0 CRATE_PC, so its Extra_PC equals its
            ' Total_PC.
            st = "update SaleProductReport  set CRATE_PC = PC_per_CRATE * Crate_Box"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "update SaleProductReport  set Extra_PC = Total_PC - CRATE_PC"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Every row gets the same period text, so the report can show it from any row.
            st = "update SaleProductReport  set Period=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' RepotPRINT reads [Type] and stPrint when it is shown, so both must be set before
            ' Show.
            [Type] = "SaleProductType"
            st = "select * from SaleProductReport order by ProductType,Commodity"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()

        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)

        Finally

            cn.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Copies the period's sale lines, joined with their masters, into SalePrint. It then marks the
    ''' period, drops untaxed lines, adds buyer GST and address from Ledger, shows a tax summary in
    ''' dg1 and opens RepotPRINT.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SalePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"

            ' This INSERT has no column list, so, as in Access, mm.* and these expressions fill the
            ' SalePrint columns of the same names. The MRP aliases only fill the four due/receipt
            ' columns.
            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND  mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "update SalePrint  set Remark=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' A line is removed only when all three tax amounts are zero; a line with any non-zero
            ' tax stays.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            Dim dsBuy As DataSet
            ' Ledger column 1 is matched against Buyer, column 6 becomes BuyerAddress and column
            ' 15 becomes BuyerGST. One UPDATE runs per ledger, so ledgers with no sale in the
            ' table simply update zero rows.
            st = "select * from Ledger"
            adp = New OleDbDataAdapter(st, cn)
            dsBuy = New DataSet
            Dim k12 As Integer = adp.Fill(dsBuy, "cha")
            Dim adr As String
            Dim nam As String
            Dim gst As String
            For k = 0 To k12 - 1
                nam = dsBuy.Tables("cha").Rows(k).Item(1).ToString
                adr = dsBuy.Tables("cha").Rows(k).Item(6).ToString
                gst = dsBuy.Tables("cha").Rows(k).Item(15).ToString
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", gst)
                cmd.Parameters.AddWithValue("?", adr)
                cmd.Parameters.AddWithValue("?", nam)
                Dim m As Integer = cmd.ExecuteNonQuery()

            Next


            ' stPrint drives the printed report. The grid query below is separate and only feeds
            ' the on-screen summary.
            [Type] = "BillGstOutComm"
            st = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            stPrint = st

            ' TotalGST adds the three taxes before formatting, e.g. SGST 4.5 + CGST 4.5 + IGST 0
            ' gives "9.00".
            st = "Select Buyer, BuyerGST, Invoice_Date, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = CStr(r)
            ' Setting DataMember selects the "cha" table inside the DataSet, which the earlier
            ' DataSource assignment alone does not do.
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"

            Dim f As New RepotPRINT
            f.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub tno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Builds a pivot with one row per buyer under the selected salesman and one numeric column per
    ''' product sold in the period, holding pieces. It adds a TotalPC column and then a yellow
    ''' totals row in the grid.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Tamt.Text = CStr(0)
        If sMan.Text = "" Then
            MsgBox("Salesman not Selected.")
            Exit Sub
        End If
        ds1 = New DataSet
        dg1.DataSource = ds1
        If cn.State = ConnectionState.Closed Then cn.Open()
        Try
            ' The table is dropped and recreated rather than cleared because its product columns
            ' change with each period. The empty Catch lets the first run continue when no table
            ' exists yet.
            st = "drop table SalePartyReport"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            Dim r As Integer
            Dim pp1 As String = ""
            pp1 = "CREATE TABLE SalePartyReport(Buyer text"

            st = "select Commodity,ProductCode from commo where Commodity in(select Commodity from SaleItem  where Invoice in( select Invoice from SaleMaster where cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))) order by 2"

            ' The columns come from every commodity sold in the period, not only this salesman's
            ' buyers, so some columns can stay at 0 for every row. Empty commodity names are
            ' excluded.
            st = "select distinct Commodity from SaleItem  where Commodity<>'' and   Invoice in( select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?)) order by 1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Exit Sub inside Try still runs Finally, so the connection is closed.
            If r = 0 Then
                MsgBox("No Sale Present.")
                Exit Sub
            End If
            Dim itemk, productCode As String
            For a = 0 To r - 1
                itemk = ds1.Tables("cha").Rows(a).Item(0).ToString
                productCode = ""
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", itemk)
                Dim dsItem As DataSet
                dsItem = New DataSet
                Dim k1 As Integer = adp.Fill(dsItem, "cha")
                If k1 <> 0 Then
                    productCode = dsItem.Tables("cha").Rows(0).Item(9).ToString
                End If
                ' Each sold commodity becomes one column named by its product code from Commo
                ' column 9, or by its own name when it has no Commo row or an empty code. Two
                ' commodities with the same code make CREATE TABLE fail. The outer catch then
                ' stops the report.
                If productCode = "" Then productCode = itemk
                ' QuoteColumn brackets each code so names with spaces or symbols become valid
                ' column identifiers.
                pp1 = pp1 & ", " & QuoteColumn(productCode) & " NUMBER Default 0"
            Next
            ' TotalPC has no default and stays empty until the per-buyer update below sets it.
            pp1 = pp1 & ",TotalPC Number)"
            cmd = New OleDbCommand(pp1, cn)
            r = cmd.ExecuteNonQuery()
            If r = 0 Then MsgBox("Duplicate or Empty Product Code.")

            ' Only ledgers under the salesman that have at least one invoice in the period become
            ' rows, and distinct keeps one row per buyer.
            st = "INSERT INTO SalePartyReport(Buyer) select distinct Buyer from SaleMaster  where Buyer in(select Lname from Ledger where  UnderSalesman=?) and cdate(Invoice_Date) between cdate(?) and cdate(?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", sMan.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            Dim pName As String
            st = "select Buyer from SalePartyReport"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsBuyer As DataSet
            dsBuyer = New DataSet
            Dim k12 As Integer = adp.Fill(dsBuyer, "cha")
            Dim PC As Double
            For k = 0 To k12 - 1
                pName = dsBuyer.Tables("cha").Rows(k).Item(0).ToString
                st = "select Buyer,ii.* from SaleItem ii,SaleMaster mm where Buyer=? and cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", pName)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")

                PC = 0
                For j = 0 To r - 1
                    Try
                        Dim pName1 As String = ds1.Tables("cha").Rows(j).Item(0).ToString
                        Dim itemName As String = ds1.Tables("cha").Rows(j).Item(2).ToString
                        Dim ss1, ss2, ss3, ss4 As Long
                        ' These are the five piece counts, read by position from "Buyer, ii.*", so
                        ' index 6 is the sixth SaleItem column. Reordering SaleItem's columns
                        ' changes what is summed. An empty value fails the Long conversion, and
                        ' the inner Catch skips only that line.
                        ss1 = ds1.Tables("cha").Rows(j).Item(6).ToString
                        ss2 = ds1.Tables("cha").Rows(j).Item(20).ToString
                        ss3 = ds1.Tables("cha").Rows(j).Item(21).ToString
                        ss4 = ds1.Tables("cha").Rows(j).Item(22).ToString
                        Dim ss5 As Long = ds1.Tables("cha").Rows(j).Item(24).ToString
                        Dim tPC As Double = ss1 + ss2 + ss3 + ss4 + ss5
                        ' PC is added before the column update, so a line whose update fails still
                        ' counts toward the buyer's TotalPC.
                        PC = PC + tPC
                        Dim fName As String
                        fName = itemName
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", itemName)
                        Dim ds2 As DataSet
                        ds2 = New DataSet
                        Dim k1 As Integer = adp.Fill(ds2, "cha")
                        If k1 <> 0 Then
                            fName = ds2.Tables("cha").Rows(0).Item(9).ToString
                        End If
                        If fName = "" Then fName = itemName
                        st = "update  SalePartyReport  set " & fName & "=" & tPC & " where Buyer='" & pName1 & "'"
                        ' Adding to the existing value accumulates every invoice line of the same
                        ' product, which relies on the NUMBER Default 0 columns. A commodity with
                        ' no Commo row or an empty code keeps its own name here, as its column does.
                        st = "update  SalePartyReport  set " & QuoteColumn(fName) & "=" & QuoteColumn(fName) & "+" & tPC & " where Buyer=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", pName1)
                        cmd.ExecuteNonQuery()

                    Catch ex As Exception
                        MsgBox(st & ex.ToString)
                    End Try
                Next
                ' Example: lines of 10 and 5 pieces add +10 and +5 to their product columns and
                ' set TotalPC to 15.
                st = "update  SalePartyReport  set TotalPC=" & PC & " where Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", pName)
                cmd.ExecuteNonQuery()
            Next

            st = "select * from SalePartyReport order by Buyer"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = CStr(r)

            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"

            ' Column 0 is Buyer. Columns 1 to 4 keep their default width.
            dg1.Columns(0).Width = 200
            For i = 5 To dg1.ColumnCount - 1
                dg1.Columns(i).Width = 170
            Next

            Dim ss As Integer
            Dim tcrt, qty As Double
            Dim n As DataGridViewRow
            ' A row added above the blank new-row entry is the totals row.
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ss = dg1.Rows.Count - 2
            n = dg1.Rows(ss)
            qty = 0
            tcrt = 0
            n.Cells(0).Value = "  TOTAL ="
            n.DefaultCellStyle.BackColor = Color.Yellow
            n.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Each column from 1 onward is summed over every grid row. Empty cells are skipped,
            ' and Val reads the leading number of the text. The blank new-row line has no value,
            ' so its ToString throws and the empty Catch ignores it. Example: 10 and 5 in one
            ' column give "15".
            For bj = 1 To dg1.ColumnCount - 1
                qty = 0
                For k = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(k).Cells(bj).Value.ToString <> "" Then qty = qty + Val(dg1.Rows(k).Cells(bj).Value.ToString)
                    Catch ex As Exception
                    End Try
                Next
                n.Cells(bj).Value = Format(qty, "0")
            Next


        Catch ex2 As Exception
            MsgBox("" & ex2.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every invoice in the period for buyers under the selected salesman and totals their
    ''' amounts into Tamt.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If sMan.Text = "" Then
            MsgBox("Salesman not Selected.")
            Exit Sub
        End If
        st = "select Lname,Phone from Ledger where  UnderSalesman='" & sMan.Text & "' and Lname in(select Buyer from SaleMaster) order by 1"
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where Buyer='" & rBuy.Text & "' and cdate(Invoice_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(Invoice_Date),Invoice"
        ' The positional parameters below follow this statement's order: salesman, start date, end
        ' date.
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where Buyer in(select Lname from Ledger where  UnderSalesman=?) and cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),Invoice"
        Try
            ' No explicit open is needed here, because Fill opens a closed connection and closes
            ' it again.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", sMan.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds1 As DataSet
            ds1 = New DataSet
            dg1.DataSource = ds1
            Dim r As Integer = adp.Fill(ds1, "cha")
            co.Text = CStr(r)
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(2).Width = 200
            dg1.Columns(3).Width = 300
            Dim f As Double
            f = 0
            For h = 0 To r - 1
                ' Amount is the '0.00' text from the query, which is converted when added to f,
                ' e.g. "120.50" + "79.50" gives 200, shown as "200.00".
                f = f + ds1.Tables("cha").Rows(h).Item(4).ToString
            Next
            Tamt.Text = Format(f, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets for use as an Access column identifier, e.g. "A B" becomes
    ''' "[A B]".
    ''' </summary>
    Private Shared Function QuoteColumn(name As String) As String
        Using cb As New OleDbCommandBuilder()
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            Return cb.QuoteIdentifier(name)
        End Using
    End Function
End Class
