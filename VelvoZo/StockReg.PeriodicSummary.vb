' Builds a per-item stock summary for the range between dp1 and dp2 and shows it in the dg1 grid.
' filterSummPeriodic runs the caller's query ss to get the items. For each item it derives an
' opening balance as of dp1 from the Commo master plus every movement dated before dp1, then adds
' the movements inside the range and writes one row to the scratch table Issue_ItemTemp. That
' table is cleared first, pruned of rows with nothing to show, and read back under report-style
' column names. The method shares the connection cn and the members st, cmd, adp and ds1 with the
' rest of StockReg, and replaces their values as it goes.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Partial Public Class StockReg
    Inherits Form

    ''' <summary>
    ''' ss must be a select whose column 0 holds the unit and column 1 the commodity name of each
    ''' item. Every later query is keyed on that name, and the dates come from the text of dp1 and
    ''' dp2.
    ''' </summary>
    Sub filterSummPeriodic(ByVal ss As String, ByVal flagin As Integer)
        ' The outer Try reports anything not caught by the inner blocks. Its Finally closes cn and
        ' resets the cursor, and it also runs after the early Exit Sub calls.
        Try
            Dim ds, ds2, ds3 As DataSet
            Dim ro, ri, ri2, ro3, ri3 As Integer
            Dim unit As String
            ' A fresh empty DataSet is bound first, so the grid is blank while the summary is
            ' rebuilt and stays blank if the method stops early.
            ds1 = New DataSet()
            dg1.DataSource = ds1
            ' The connection is opened only when it is closed, so a connection that is already
            ' open does not raise an error here.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every earlier summary is wiped before this run adds its rows. The clear must come
            ' before the loop, or old rows would mix into the result.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = ss
            ' ss is run exactly as passed, with no parameters, so any filtering of the items must
            ' already be in the caller's query text.
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            ro = adp.Fill(ds, "cha")
            ' With no items the method stops here. The scratch table is already empty and the grid
            ' stays blank.
            If ro = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            Else
                ' Each pass handles one item and ends with at most one insert. Two item rows with
                ' the same commodity therefore give two summary rows.
                For j = 0 To ro - 1
                    Dim opBal, openCases, openCases1 As Integer
                    Dim prod, prod1, retu, retu1, issue1, iss1, tOut1, dam As Integer
                    ' Column 0 of the item row is written out with the summary row as its unit.
                    ' Column 1 is the name that every lookup below matches on.
                    unit = ds.Tables("cha").Rows(j).Item(0).ToString()
                    Dim Comm = ds.Tables("cha").Rows(j).Item(1).ToString()

                    'Begin
                    Dim perCrate, bal As Integer
                    ' A local declared inside a VB loop body with no initializer keeps its value
                    ' from the previous pass. This explicit zeroing is what stops one item's
                    ' totals from carrying into the next.
                    perCrate = 0 : opBal = 0 : openCases1 = 0
                    prod1 = 0 : prod = 0 : retu1 = 0 : retu = 0
                    issue1 = 0 : iss1 = 0 : tOut1 = 0 : dam = 0
                    ' The master row supplies the base opening quantity from column 2 and the
                    ' pieces per crate from column 11. With no matching row, both stay 0 and the
                    ' item is built from its movements alone.
                    st = "select * from Commo where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                    ds1 = New DataSet
                    ro3 = adp.Fill(ds1, "cha")
                    If ro3 <> 0 Then
                        ' This conversion is outside the inner Try. An empty or non-numeric value
                        ' jumps to the outer Catch and ends the whole summary. Rows already
                        ' written stay in the scratch table, but the grid is not refreshed.
                        opBal = ds1.Tables("cha").Rows(0).Item(2).ToString()
                        Try
                            ' An empty or non-numeric column 11 throws before perCrate is set. perCrate then
                            ' stays 0, and every later case division for this item falls back to 0
                            ' through its Catch.
                            perCrate = ds1.Tables("cha").Rows(0).Item(11).ToString()
                            ' With Option Strict off, / gives a Double that is rounded to even
                            ' when stored in an Integer, so 25 / 10 gives 2 and 35 / 10 gives 4. A
                            ' perCrate of 0 gives Infinity or NaN, the conversion throws, and the case
                            ' count falls back to 0.
                            openCases1 = opBal / perCrate
                        Catch ex As Exception
                            openCases1 = 0
                        End Try
                    End If
                    ' CREAM takes its opening from CommoLocation instead, with no case count. perCrate
                    ' still comes from Commo.
                    If Comm = "CREAM" Then
                        ' Only the first CommoLocation row is read, and it replaces the Commo
                        ' opening. If that table has no CREAM row, the Commo figures are kept,
                        ' including the case count.
                        st = "select * from CommoLocation where Commodity='CREAM'"
                        adp = New OleDbDataAdapter(st, cn)
                        ds1 = New DataSet
                        ro3 = adp.Fill(ds1, "cha")
                        If ro3 <> 0 Then
                            opBal = ds1.Tables("cha").Rows(0).Item(2).ToString()
                            openCases1 = 0
                        End If
                    End If

                    ' Any failing query in this block is shown. The item still gets a row,
                    ' holding only the totals gathered before the failure.
                    Try
                        ' Movements dated strictly before dp1 make up the opening, so an entry
                        ' dated on dp1 itself is counted in the period block instead. The dates go
                        ' to Access as text and are converted by its CDate, so dp1.Text must be in
                        ' a form the engine can read as a date.
                        st = "select sum(Pcs-Damage) from ProductionExcSho where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        ' OleDb ignores parameter names and binds by position. The values must be
                        ' added in the order their question marks appear: the commodity first,
                        ' then the date.
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds2 = New DataSet
                        ri2 = adp.Fill(ds2, "cha")
                        ' An aggregate with no matching rows still returns one row holding NULL,
                        ' and NULL's ToString is an empty string. This check skips such totals, so
                        ' the counter keeps 0 instead of failing to convert.
                        If ds2.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            ' Assigning the text to an Integer converts it with rounding, so a sum
                            ' such as 12.5 becomes 12. A sum too large for Integer throws and ends
                            ' up in the block's Catch.
                            prod1 = ds2.Tables("cha").Rows(0).Item(0).ToString()
                            Try
                                prod = prod1 / perCrate
                            Catch ex As Exception
                                prod = 0
                            End Try
                        End If
                        ' Net pieces from ProductionExcSho and gross pieces from Production feed
                        ' one production total. The case count is then recomputed from the
                        ' combined figure: 30 plus 20 pieces at 10 per crate gives 5 cases.
                        st = "select sum(Pcs) from Production where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds2 = New DataSet
                        ri2 = adp.Fill(ds2, "cha")
                        If ds2.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            ' Val returns 0 for text it cannot read as a number, where the plain
                            ' conversion used for the first sum would throw.
                            prod1 = prod1 + Val(ds2.Tables("cha").Rows(0).Item(0).ToString())
                            Try
                                prod = prod1 / perCrate
                            Catch ex As Exception
                                prod = 0
                            End Try
                        End If
                        ' For CREAM, purchases stand in for production. When purchases exist they
                        ' replace the production pieces and the case count is set to 0. Cream
                        ' received in processing batches is then added, on top of the production
                        ' pieces if there were no purchases.
                        If Comm = "CREAM" Then
                            st = "select sum(Qty) from PurchaseItem where Commodity='CREAM' and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                                prod = 0
                            End If
                            st = "select sum(CreamRec) from ProductCream where ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                ' Because the code relies on Option Strict being off, adding an
                                ' Integer and a String converts the string to a number. The result
                                ' is a numeric sum, not joined text.
                                prod1 = prod1 + ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        ' Contains matches anywhere in the name. Any item whose name includes
                        ' PANEER takes its pieces from the PanCutItem total instead of from
                        ' production, as long as that total is not NULL.
                        If Comm.Contains("PANEER") Then
                            st = "select sum(Pcs) from PanCutItem  where Commodity=? and ID in(select ID from PanCutMaster where cdate(CuttingDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If

                        ' The same replacement applies to GHEE, KHOA and CHHANA. A name containing
                        ' more than one of these words ends with the total from the last matching
                        ' block.
                        If Comm.Contains("GHEE") Then
                            st = "select sum(Pcs) from GheeCutItem where Commodity=? and ID in(select ID from GheeCutMaster where cdate(CuttingDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        If Comm.Contains("KHOA") Then
                            st = "select sum(Pcs) from KhoaCutItem where Commodity=? and ID in(select ID from KhoaCutMaster where cdate(CuttingDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        If Comm.Contains("CHHANA") Then
                            st = "select sum(Pcs) from ChhanaCutItem where Commodity=? and ID in(select ID from ChhanaCutMaster where cdate(CuttingDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If

                        ' Sale returns count paid, free, sample and disputed pieces. If any of
                        ' these columns is NULL in a row, that row's sum is NULL, and SUM leaves
                        ' the row out.
                        st = "select sum(PC+FreePC+SamplePC+DisputePC) from SaleItemProRetu where Commodity=? and SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where cdate(Return_Date) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            retu1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            Try
                                retu = retu1 / perCrate
                            Catch ex As Exception
                                retu = 0
                            End Try
                        End If
                        ' Plain returns from SaleItemRetu are added to the same return total. The
                        ' case count is then recomputed from the combined pieces.
                        st = "select sum(PC) from SaleItemRetu where Commodity=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            retu1 = retu1 + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                            Try
                                retu = retu1 / perCrate
                            Catch ex As Exception
                                retu = 0
                            End Try
                        End If
                        ' Sales include freight pieces on top of the four kinds counted for
                        ' returns. The pieces sum goes into the issued total, and the crate sum is
                        ' taken directly as the cases issued.
                        st = "select sum(PC+FreePC+SamplePC+DisputePC+FreightPC), sum(Crate), sum(Box) from SaleItem where Commodity=? and Invoice in(select Invoice from SaleMaster where cdate(Invoice_Date) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            issue1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            ' The empty check tests only the pieces column. If pieces exist but
                            ' the crate sum is NULL, this conversion throws and the block's Catch
                            ' shows it. Every later total for this item then stays at 0.
                            iss1 = ds1.Tables("cha").Rows(0).Item(1).ToString()
                        End If
                        ' Leaked pieces from production batches count as issued stock and are
                        ' added to the sales pieces.
                        st = "select sum(Pcs) from ProductionLeakItem where Commodity=? and ID in(select ID from ProductionLeakMaster where cdate(BatchDate) < cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            ' If the sales query found nothing, issue1 is still 0 from the reset,
                            ' so this amounts to assigning the leak total.
                            issue1 = issue1 + ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        ' Pieces sent back for reprocessing, taken from both transfer tables, form
                        ' the return-to-process total. These tables carry their own TransferDate,
                        ' so no master lookup is needed.
                        st = "select sum(ReProcessPC) from SaleMasterProRetuRec where Commodity=? and  cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            tOut1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        st = "select sum(ReProcessPC) from SaleMasterProExpiRec where Commodity=? and  cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            tOut1 = tOut1 + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                        End If
                        ' Damaged pieces from the same two transfer tables are totalled
                        ' separately, and the total is subtracted from the balance.
                        st = "select sum(DamagePC) from SaleMasterProRetuRec where Commodity=? and cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            dam = ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        st = "select sum(DamagePC) from SaleMasterProExpiRec where Commodity=? and cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        ds1 = New DataSet
                        ri = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            dam = dam + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                        End If
                        ' For CREAM, the quantity used up by processing batches replaces the sales
                        ' and leak pieces as the issue, and no crates are counted against it.
                        If Comm = "CREAM" Then
                            st = "select sum(Qty) from ProcessItem where Commodity='CREAM' And  ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            ds1 = New DataSet
                            ri2 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                issue1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                                iss1 = 0
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                    ' This is the balance as of dp1. For example, an opening of 100 with 50
                    ' produced, 5 returned, 60 issued, 3 sent to reprocess and 2 damaged gives
                    ' 100+50+5-60-3-2 = 90.
                    bal = opBal + prod1 + retu1 - issue1 - tOut1 - dam
                    ' Cases follow the same pattern using crate counts: 10 opening cases plus 5
                    ' produced and 0 returned, less 6 crates sold, gives 9.
                    openCases = openCases1 + prod + retu - iss1
                    ' The balance becomes the opening for the period, and every counter is zeroed.
                    ' The transfer and damage totals in the period block add to their running
                    ' values, so without this reset they would include the earlier figures.
                    opBal = bal
                    openCases1 = openCases
                    prod1 = 0 : prod = 0 : retu1 = 0 : retu = 0 : issue1 = 0 : iss1 = 0 : tOut1 = 0 : dam = 0

                    'For Current Date
                    Try
                        ' Each query from here mirrors the opening block but uses between, which
                        ' includes both end dates, so entries dated on dp1 or dp2 are counted. dp2
                        ' is bound as the third parameter, after the commodity and dp1.
                        st = "select sum(Pcs-Damage) from ProductionExcSho where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds3 = New DataSet
                        ri3 = adp.Fill(ds3, "cha")
                        If ds3.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            prod1 = ds3.Tables("cha").Rows(0).Item(0).ToString()
                            Try
                                prod = prod1 / perCrate
                            Catch ex As Exception
                                prod = 0
                            End Try
                        End If
                        st = "select sum(Pcs) from Production where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds3 = New DataSet
                        ri3 = adp.Fill(ds3, "cha")
                        If ds3.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            prod1 = prod1 + ds3.Tables("cha").Rows(0).Item(0).ToString()
                            Try
                                prod = prod1 / perCrate
                            Catch ex As Exception
                                prod = 0
                            End Try
                        End If
                        ' The CREAM rules are the same as in the opening block, limited to the
                        ' range: purchases replace production and set the case count to 0, and
                        ' received cream is added.
                        If Comm = "CREAM" Then
                            st = "select sum(Qty) from PurchaseItem where Commodity='CREAM' and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                                prod = 0
                            End If
                            st = "select sum(CreamRec) from ProductCream where ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = prod1 + ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        ' The same name-based replacement as before dp1 applies here, using only
                        ' cuts dated within the range.
                        If Comm.Contains("PANEER") Then
                            st = "select sum(Pcs) from PanCutItem  where Commodity=? and ID in(select ID from PanCutMaster where cdate(CuttingDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        If Comm.Contains("GHEE") Then
                            st = "select sum(Pcs) from GheeCutItem where Commodity=? and ID in(select ID from GheeCutMaster where cdate(CuttingDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        If Comm.Contains("KHOA") Then
                            st = "select sum(Pcs) from KhoaCutItem where Commodity=? and ID in(select ID from KhoaCutMaster where cdate(CuttingDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        If Comm.Contains("CHHANA") Then
                            st = "select sum(Pcs) from ChhanaCutItem where Commodity=? and ID in(select ID from ChhanaCutMaster where cdate(CuttingDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                prod1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If

                        ' Sale returns within the range reset the return total. The opening
                        ' block's figure was already folded into the balance and then zeroed.
                        st = "select sum(PC+FreePC+SamplePC+DisputePC) from SaleItemProRetu where Commodity=? and SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where cdate(Return_Date) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            retu1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            Try
                                retu = retu1 / perCrate
                            Catch ex As Exception
                                retu = 0
                            End Try
                        End If
                        st = "select sum(PC) from SaleItemRetu where Commodity=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            retu1 = retu1 + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                            Try
                                retu = retu1 / perCrate
                            Catch ex As Exception
                            End Try
                        End If
                        ' Period sales give the issued pieces and the crates issued. The NULL
                        ' crate case behaves as in the opening block.
                        st = "select sum(PC+FreePC+SamplePC+DisputePC+FreightPC), sum(Crate), sum(Box) from SaleItem where Commodity=? and Invoice in(select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            issue1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            iss1 = ds1.Tables("cha").Rows(0).Item(1).ToString()
                        End If

                        st = "select sum(Pcs) from ProductionLeakItem where Commodity=? and ID in(select ID from ProductionLeakMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            issue1 = issue1 + ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        st = "select sum(ReProcessPC) from SaleMasterProRetuRec where Commodity=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            ' tOut1 is 0 after the reset, so this addition equals assigning the
                            ' first transfer total.
                            tOut1 = tOut1 + ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        st = "select sum(ReProcessPC) from SaleMasterProExpiRec where Commodity=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            tOut1 = tOut1 + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                        End If
                        st = "select sum(DamagePC) from SaleMasterProRetuRec where Commodity=? and cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            dam = dam + ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        st = "select sum(DamagePC) from SaleMasterProExpiRec where Commodity=? and cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Comm)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        ds1 = New DataSet
                        ri3 = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            dam = dam + Val(ds1.Tables("cha").Rows(0).Item(0).ToString())
                        End If
                        ' Within the range, CREAM consumed in processing again replaces the sales
                        ' and leak pieces, and counts no crates.
                        If Comm = "CREAM" Then
                            st = "select sum(Qty) from ProcessItem where Commodity='CREAM' And  ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                            adp = New OleDbDataAdapter(st, cn)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                            ds1 = New DataSet
                            ri3 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                                issue1 = ds1.Tables("cha").Rows(0).Item(0).ToString()
                                iss1 = 0
                            End If
                        End If
                    Catch ex As Exception
                        ' As in the opening block, a failure here is shown. The item is still
                        ' written, with partial period totals.
                        MsgBox(ex.ToString)
                    End Try

                    ' The closing balance is the opening as of dp1 plus the period movements. For
                    ' example, 90 opening with 40 produced, 0 returned, 35 issued, 0 reprocessed
                    ' and 1 damaged gives 94.
                    bal = opBal + prod1 + retu1 - issue1 - tOut1 - dam
                    openCases = openCases1 + prod + retu - iss1

                    Try
                        ' The Integer quantities are joined into the SQL text, while the commodity
                        ' and unit are bound to the two question marks in that order. Values land
                        ' by position in Issue_ItemTemp's column order, so any change to that
                        ' table's columns must be matched here. A failed insert is swallowed, and
                        ' that item is simply missing from the summary.
                        st = "insert into Issue_ItemTemp values(0,?,?,''," & prod1 & "," & retu1 & ",0," & issue1 & ",0," & tOut1 & "," & dam & "," & bal & "," & opBal & ",'')"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", Comm)
                        cmd.Parameters.AddWithValue("?", unit)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
                ' A row is removed only when the columns shown as Opening, Production, Sale and
                ' Balance are all zero. A row whose only activity is returns, transfers or damage
                ' is removed as well.
                st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' The aliases become the grid's column headers, and order by 1 sorts the rows by
                ' commodity name.
                st = "select Commodity, (NewIssueQty) as Opening, (PurchaseQty) as Production, (IssueReturn) as Sale_Return, (IssueQty) as Sale, Transfer_Out as Return_To_Process, DamageQty as Damage_Return, (BalanceQty) as Balance from Issue_ItemTemp  order by 1"
                adp = New OleDbDataAdapter(st, cn)
                ds = New DataSet
                ro = adp.Fill(ds, "cha")
                ' This is reached when every row was pruned. The grid keeps the empty DataSet
                ' bound at the start.
                If ro = 0 Then
                    MsgBox("No Data Present for the Product.")
                    Exit Sub
                End If
                ' DataMember is needed because the DataSet's table is named cha. The grid builds
                ' its columns from the aliases, so the width settings below depend on the select's
                ' column order.
                dg1.DataSource = ds
                dg1.DataMember = "cha"
                dg1.Columns(0).Width = 300
                ' Freezing the first column keeps the commodity name visible while the grid
                ' scrolls sideways.
                dg1.Columns(0).Frozen = True
                dg1.Columns(1).Width = 80
                dg1.Columns(2).Width = 80
                ' The count shown is the number of rows left after pruning, not the number of
                ' items returned by ss.
                co2.Text = "No.of Record Found:" + CStr(ro)

            End If
        Catch ex As Exception
            ' Any exception not caught inside ends up here, such as a bad Commo opening value or a
            ' failure of the item query, the final delete or the final select. All of them show
            ' this same text followed by the exception details.
            MsgBox("Opening Balance not set." + ex.ToString)
        Finally
            ' This runs on every exit, including the early Exit Sub calls, so the method never
            ' leaves cn open behind it.
            cn.Close()
            ' The cursor is set back to the default on every path, including the early exits and
            ' the error messages.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
