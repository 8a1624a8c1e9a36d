' Computes a buyer's outstanding crates and amount up to a date, builds a per-buyer crate despatch
' and return summary, builds a buyer-by-commodity report of allowed returns, and totals selected
' grid cells. Every query goes through connection cn and the class-wide fields st, adp, cmd, ds1,
' r and dsDepo, so each handler overwrites what the previous one left there. Clicking rou fills
' the route list for the date in cdat, and picking a route fills tno1 with vehicles, which the
' crate summary then reads for returns. Both grid reports finish by writing column totals into an
' extra row.
Imports System.Data.OleDb
Imports System.Math
Imports System.Text
Imports Microsoft.Office.Interop
Imports System.Data.OleDb.OleDbConnection
Partial Public Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

    Private Sub dueCalc_Click(sender As System.Object, e As System.EventArgs) Handles dueCalc.Click
        ' The buyer must exist in Ledger; without a matching row the handler stops before any
        ' balance or crate query runs.
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            MsgBox(" Invalid Party Data.")
            bAdd.Text = ""
            Exit Sub
        End If
        Dim prviousOBal, PreviousOBalCratevalue As Double
        ' Both balance figures come from fixed column positions in the Ledger row; Val turns an
        ' empty or non-numeric cell into 0.
        prviousOBal = Val(ds1.Tables("cha").Rows(0).Item(8).ToString)
        PreviousOBalCratevalue = Val(ds1.Tables("cha").Rows(0).Item(9).ToString)
        Dim totdueCrate, dueCrate, openCrate, salecrate As Long
        openCrate = CInt(ds1.Tables("cha").Rows(0).Item(18).ToString)
        ' A SUM over no matching rows still returns one row whose value is DBNull, which ToString
        ' turns into "", so the checks below leave the total at 0 instead of failing.
        st = "select sum(Crate) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice and Buyer=? and cdate(Invoice_Date)<= cdate(?)"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        salecrate = 0
        ' Format with "0" rounds to a whole number, and the string is then converted back into the
        ' Long total.
        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then salecrate = Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
        st = "select sum(ExtraCrate) from SaleMaster mm where Buyer=? and cdate(Invoice_Date)<= cdate(?)"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' Extra crates on the invoice headers are added to the per-item crates, so salecrate
        ' covers both sources.
        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then salecrate += Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")

        Dim retuCrate As Long = 0
        ' Returns are filtered by buyer on the item rows and by date through the return headers in
        ' the subquery.
        st = "select sum(RecCrate) from SaleItemRetu where Buyer=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date)<= cdate(?))"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then retuCrate = CLng(Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0"))

        Dim lid As Integer
        Dim buyerName As String
        buyerName = bNam.Text
        lid = LedgerId(buyerName)
        Dim ds As DataSet = New DataSet
        Dim dueamt As Double
        Dim i As Integer
        ' Each ledger has its own table, named "L" plus the id that LedgerId returns, so the table
        ' name is built into the SQL and only the date is a parameter.
        st = "SELECT * from L" & lid & " where cdate(vDate)<= cdate(?)"
        Dim a, b As Double
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        r = adp.Fill(ds, "INV")
        a = 0
        b = 0
        ' Columns 5 and 6 of every ledger entry up to the date are summed separately into a and b.
        For i = 0 To r - 1
            a = a + Val(ds.Tables("INV").Rows(i).Item(5).ToString)
            b = b + Val(ds.Tables("INV").Rows(i).Item(6).ToString)
        Next
        ' For example, 10 opening crates, 50 sold plus 5 extra and 20 returned give 10 + 55 - 20 =
        ' 45 crates due.
        totdueCrate = openCrate + salecrate - retuCrate
        ' For example, a previous balance of 1000, entries of 500 in a and 300 in b, and a crate
        ' value of 200 give 1000 + 500 - 300 - 200 = 1000.
        dueamt = prviousOBal + a - b - PreviousOBalCratevalue
        dCrt.Text = totdueCrate
        dAmt.Text = dueamt
    End Sub
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' SalePrint is a scratch table that is emptied on every run, so earlier reports never
            ' mix into this one.
            st = "delete from SalePrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Despatched crates come from deliveries matching the date in deliDate and the vehicle
            ' in tno, and they fill only the Crate column.
            st = "insert into SalePrint(Buyer,Crate) select Buyer, sum(Crate)  from SaleDeliveryItem where DeliveryNo in(Select DeliveryNo from SaleDeliveryMaster where DeliveryDate=? and Vehicle=?) group by Buyer"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", deliDate.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.ExecuteNonQuery()
            ' Received crates use a different date and vehicle, cdat and tno1, and fill only the
            ' Box column, so one buyer can have rows of both kinds.
            st = "insert into SalePrint(Buyer,Box) select Buyer, sum(RecCrate) from SaleItemRetu where ReturnID in(Select ReturnID from SaleMasterRetu where Return_Date=? and Vehicle=?) group by Buyer"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno1.Text)
            cmd.ExecuteNonQuery()
            ' Grouping again by buyer merges the despatch and return rows, giving despatched,
            ' received and their difference on one line per buyer.
            st = "select Buyer, sum(Crate) as DespatchCrate, sum(Box) as ReceiveCrate,sum(Crate)-sum(Box) as DueCrate   from SalePrint group by Buyer order by 1"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            Dim r As Integer = adp.Fill(dsDepo, "cha")
            If r = 0 Then
                MsgBox("No Data Found.")
                Exit Sub
            End If
            ' The count shown is the number of buyers, taken before the totals row is added.
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 180

            'Calculating the Sums
            Dim sum As Double
            Dim rowIndex As Integer
            Dim colIndex As Integer

            ' The totals are written into a row added for them.
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' When the grid shows its new-row line as the last row, the data row just added is the
            ' second from the end.
            rowIndex = dg1.Rows.Count - 2

            Dim row As DataGridViewRow
            Dim ddg As Double
            Dim gg As Double
            row = dg1.Rows(rowIndex)
            ddg = 0 : gg = 0
            row.Cells(0).Value = "  TOTAL =" : row.DefaultCellStyle.BackColor = Color.Yellow
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)

            ' Column 0 holds buyer names, so totals start at column 1.
            For colIndex = 1 To dg1.ColumnCount - 1
                sum = 0

                ' The totals row is still empty in each column while that column is summed, so it
                ' adds nothing to its own total.
                For p = 0 To dg1.RowCount - 1
                    Try

                        ' A cell whose Value is Nothing throws on ToString, and the empty Catch
                        ' then skips that cell.
                        If dg1.Rows(p).Cells(colIndex).Value.ToString <> "" Then
                            sum = sum + Val(dg1.Rows(p).Cells(colIndex).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next
                row.Cells(colIndex).Value = Format(sum, "0.000")


            Next

            ' The Finally block still runs after Exit Sub, so the connection is closed on every
            ' path.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub cdat_ValueChanged(sender As System.Object, e As System.EventArgs) Handles cdat.ValueChanged

    End Sub
    Private Sub rou_Click(sender As System.Object, e As System.EventArgs) Handles rou.Click
        st = "select distinct Route from SaleMaster where Invoice_Date=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        Dim ds As DataSet = New DataSet
        Dim r As Integer = adp.Fill(ds, "cha")
        rou.Items.Clear()
        For i As Integer = 0 To r - 1
            rou.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub rou_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles rou.SelectedIndexChanged
        st = "select distinct Vehicle from SaleMaster where Invoice_Date=? and Route=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", rou.Text)
        Dim ds As DataSet = New DataSet
        Dim r As Integer = adp.Fill(ds, "cha")
        tno1.Items.Clear()
        For i As Integer = 0 To r - 1
            tno1.Items.Add(ds.Tables("cha").Rows(i).Item(0).ToString)
        Next
        tno1.Text = ""
    End Sub
    Private Sub tno1_Click(sender As System.Object, e As System.EventArgs) Handles tno1.Click

    End Sub
    Private Sub tno1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tno1.SelectedIndexChanged

    End Sub
    Private Sub Panel3_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ds1 = New DataSet
        dg1.DataSource = ds1
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Try
            ' The report table is dropped first so that its columns can be rebuilt; the error
            ' raised when it does not exist yet is ignored.
            st = "drop table SalePartyReport"
            cmd = New OleDb.OleDbCommand(st, cn)
            Dim r As Integer
            r = cmd.ExecuteNonQuery
        Catch ex As Exception
        End Try
        Try

            Dim J, i, r As Integer
            Dim s As String = ""
            Dim pcode As String = ""
            s = "CREATE TABLE SalePartyReport(Buyer text"
            ' Each distinct commodity with an allowed return between dp1 and dp2 becomes one
            ' column of the report table.
            st = "select distinct Commodity from SaleItemRetu  where Commodity<>'' and Action='Allowed' and  ReturnID in( select ReturnID from SaleMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?)) order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("No Allowed Return-Sale Present.")
                Exit Sub
            End If

            For i = 0 To r - 1
                Dim prod As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                pcode = ""
                st = "select * from Commo where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", prod)
                Dim dscmo As DataSet = New DataSet
                Dim rc As Integer = adp.Fill(dscmo, "cha")
                If rc <> 0 Then
                    ' The column name is the code held in column 9 of the commodity's Commo row.
                    pcode = dscmo.Tables("cha").Rows(0).Item(9).ToString
                    ' The search for ", code NUMBER " in the DDL built so far catches a code
                    ' already used by an earlier commodity, and that commodity gets no column.
                    If s.Contains(", " & pcode & " NUMBER ") Then MsgBox(prod & " has duplicate Code.") : Continue For
                Else
                    MsgBox(prod & " not found")
                End If
                ' Without a code, the column is named after the product, as the updates below do.
                If pcode = "" Then pcode = prod

                s = s & ", " & pcode & " NUMBER Default 0"
            Next
            ' TotalPC has no default, unlike the commodity columns, which start at 0.
            s = s & ",TotalPC Number)"
            cmd = New OleDb.OleDbCommand(s, cn)
            r = cmd.ExecuteNonQuery
            ' One row per buyer with an allowed return in the range is inserted; the two label
            ' rows that follow later receive the column totals.
            st = "INSERT INTO SalePartyReport(Buyer) select distinct Buyer from SaleItemRetu  where Commodity<>'' and Action='Allowed' and ReturnID in (select ReturnID from SaleMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?))"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            r = cmd.ExecuteNonQuery
            st = "INSERT INTO SalePartyReport(Buyer) values('Total PCs =')"
            cmd = New OleDb.OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery

            st = "INSERT INTO SalePartyReport(Buyer) values('Total Wt.(In GM/ML) =')"
            cmd = New OleDb.OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery

            ' The label rows are read along with the buyers; they match no return rows, so their
            ' TotalPC becomes 0.
            st = "select Buyer from SalePartyReport order by Buyer"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As DataSet = New DataSet
            Dim r1 As Integer = adp.Fill(ds, "cha")
            Dim tPC As Long = 0

            For J = 0 To r1 - 1
                Dim pName As String = ds.Tables("cha").Rows(J).Item(0).ToString
                st = "select * from SaleItemRetu where Buyer=? and Commodity<>'' and Action='Allowed' and ReturnID in (select ReturnID from SaleMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", pName)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                Dim ds3 As DataSet = New DataSet
                Dim r2 As Integer = adp.Fill(ds3, "cha")
                Dim partyTotalPc As Long = 0
                For i = 0 To r2 - 1
                    Try

                        Dim pName1 As String = pName
                        Dim pcat As String = ds3.Tables("cha").Rows(i).Item(5).ToString
                        ' Column 6 of a return row is its quantity, and a value that will not
                        ' convert is caught, showing the SQL text with the error.
                        Dim qty As Long = CLng(ds3.Tables("cha").Rows(i).Item(6).ToString)
                        Dim qty1 As Long = qty
                        partyTotalPc += qty1
                        Dim prod As String = pcat
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", pcat)
                        Dim ds9 As DataSet = New DataSet
                        Dim r5 As Integer = adp.Fill(ds9, "cha")
                        If r5 <> 0 Then
                            prod = ds9.Tables("cha").Rows(0).Item(9).ToString
                        End If
                        ' The column is found the same way it was created: the Commo code when
                        ' present, otherwise the commodity name.
                        If prod = "" Then prod = pcat
                        If r5 = 0 Then
                            MsgBox(pcat & "," & prod)
                        End If

                        ' The quantity is added to the column instead of assigned, so several
                        ' returns of one commodity accumulate; returns of 3 and 4 give 7.
                        st = "update  SalePartyReport  set " & prod & "=" & prod & "+" & qty1 & " where Buyer=?"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", pName1)
                        r5 = cmd.ExecuteNonQuery
                    Catch ex As Exception
                        MsgBox(st & ex.ToString)

                    End Try
                Next
                ' The buyer's piece count over all commodities goes into TotalPC and is added to
                ' the grand total shown in Tpc.
                st = "update  SalePartyReport  set TotalPC=" & partyTotalPc & " where Buyer=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", pName)
                r = cmd.ExecuteNonQuery
                tPC = tPC + partyTotalPc
            Next
            Me.Tpc.Text = tPC

            ' The table is reloaded so that the totals are computed from the values just written.
            st = "select * from SalePartyReport"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            Dim rr As Integer = adp.Fill(dsDepo, "cha")
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"


            Dim sum As Double

            ' Every column after Buyer is summed, including TotalPC; label rows hold 0 or empty at
            ' this point and so do not change the sums.
            For i = 1 To dg1.ColumnCount - 1
                sum = 0

                For J = 0 To dg1.RowCount - 1
                    Try

                        If dg1.Rows(J).Cells(i).Value.ToString <> "" Then
                            sum = sum + Val(dg1.Rows(J).Cells(i).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try

                Next

                Dim pcat As String = dg1.Columns(i).HeaderText
                ' The column header is the column name, so the total is written back into the same
                ' column of the label row.
                st = "update  SalePartyReport  set " & pcat & "=" & sum & " where Buyer='Total PCs ='"
                cmd = New OleDb.OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery

                Dim unitWt As Double = 0
                ' The unit weight is looked up by ProductCode using the column name; when no row
                ' matches, unitWt stays 0 and the weight cell becomes 0.
                st = "select * from Commo where ProductCode=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", pcat)
                Dim ds9 As DataSet = New DataSet
                Dim r5 As Integer = adp.Fill(ds9, "cha")
                If r5 <> 0 Then
                    unitWt = CDbl(ds9.Tables("cha").Rows(0).Item(13).ToString)
                End If

                ' The weight is pieces times unit weight, rounded to a whole number; 12 pieces at
                ' 250 give 3000.
                st = "update  SalePartyReport  set " & pcat & "=" & Format((sum * unitWt), "0") & " where Buyer='Total Wt.(In GM/ML) ='"
                cmd = New OleDb.OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery

            Next

            ' A final reload shows the table with both total rows filled in.
            st = "select * from SalePartyReport"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            rr = adp.Fill(dsDepo, "cha")
            co.Text = rr
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 200
        Catch ex As Exception
            MsgBox("" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub Panel11_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel11.Paint

    End Sub
    Private Sub dgSum_Click(sender As Object, e As EventArgs) Handles dgSum.Click
        ' Only selected cells are counted, and nothing happens when none are selected.
        Dim cellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cellCount > 0 Then


            MessageBox.Show("No of cells selected=" & cellCount)
            ' Selecting the whole grid is refused before any values are read.
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & cellCount, "Selected Cells")
                Return
            End If


            Dim sum As Double
            Try
                Dim sb As New StringBuilder()

                sum = 0.0
                For i As Integer = 0 To cellCount - 1
                    sb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                    ' Any cell that CDbl cannot convert sends control to the Catch, so nothing is
                    ' displayed for that selection.
                    sum = sum + 0.0 + CDbl(dg1.SelectedCells(i).Value.ToString)

                    sb.Append(Environment.NewLine)

                Next

                ' Display results
                sum = Format(sum, "0.00000")
                sb.Append("Total:(" & cellCount & ") = " & sum)

                ' The list of values and the total are shown in a new Sum_Display form instead of
                ' a message box.
                Dim fdg As New Sum_Display
                fdg.t1.Text = sb.ToString
                fdg.Text = "Selected Cells Values."
                fdg.Show()

                fdg.Show()

            Catch
                MsgBox("Invalid Data.")
            End Try
        End If
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' ReleaseComObject drops this reference to a COM object, and errors from objects that
            ' are not COM objects are swallowed.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' A garbage collection is forced after every call, whether or not the release
            ' succeeded.
            GC.Collect()
        End Try
    End Sub
End Class
