' Builds a per-item stock summary in a scratch table and shows it in the grid. filterSumm2 runs a
' caller-supplied query that lists a unit and an item name. For each item it gathers opening stock
' from Commo, a production or cut-item total, sale returns, and sales plus leakage, works out a
' balance and inserts a row into Issue_ItemTemp. It then drops rows that are all zero, reads the
' table back in commodity order and binds it to dg1. The form's shared cn, cmd, adp, ds1 and st
' fields are reused for every query, and cn is closed in Finally whatever happens.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

#Region "PRINT STOCKREG SUMMARY"


    Public Sub filterSumm2(ByVal ss As String, ByVal flagin As Integer)
        ' The grid is pointed at an empty DataSet first, so an early exit or an error leaves it
        ' blank rather than showing the previous summary.
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            Dim cnt, m2 As Integer
            Dim p As Integer
            Dim dscha, dsPro As DataSet
            Dim ro As Integer
            Dim aa As Integer
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Issue_ItemTemp is a scratch table that is emptied on every call. It is emptied
            ' before the item query runs, so it stays empty even when that query returns nothing.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()

            st = ss
            adp = New OleDbDataAdapter(st, cn)
            dscha = New DataSet
            ' The query passed in as ss must return the unit in column 0 and the item name in
            ' column 1; the loop reads them by position.
            cnt = adp.Fill(dscha, "cha")
            If cnt = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            For ro = 0 To cnt - 1
                Dim unit As String = dscha.Tables("cha").Rows(ro).Item(0).ToString


                Dim sItem As String = dscha.Tables("cha").Rows(ro).Item(1).ToString


                Dim ss1, ss2 As Integer
                Dim v As Integer
                Dim to1 As Integer
                Dim ss3, ss4 As Integer
                Dim t3 As Integer
                Dim ss5, ss6 As Integer
                Dim retPcs As Integer
                Dim retCrates As Integer

                ' VB locals declared inside a loop body without an initializer keep their value
                ' from the previous iteration. These resets stop one item's totals from leaking
                ' into the next. ss3 and t3 are always assigned before they are read.
                ss1 = 0
                ss2 = 0
                v = 0
                ss4 = 0
                to1 = 0
                ss6 = 0
                ss5 = 0
                retPcs = 0
                retCrates = 0

                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : aa = adp.Fill(ds1, "cha")
                ' When the item has no Commo row, ss2, ss1 and v all stay 0. Because ss1 is 0,
                ' every later division by ss1 also falls back to 0.
                If aa <> 0 Then
                    ss2 = CInt(ds1.Tables("cha").Rows(0).Item(2).ToString)
                    Try
                        ' If column 11 is zero or not numeric, the division or CInt throws and v
                        ' becomes 0. ss1 then stays 0, so to1 and retCrates also fall back to 0. CInt
                        ' rounds half to even, e.g. 25 / 10 = 2.5 gives 2.
                        ss1 = CInt(ds1.Tables("cha").Rows(0).Item(11).ToString)
                        v = CInt(ss2 / ss1)
                    Catch ex As Exception
                        v = 0
                    End Try
                End If
                ' This test needs an exact match, while the PANEER/GHEE/KHOA/CHHANA tests below
                ' match any name containing the word. For CREAM, the opening pieces come from
                ' CommoLocation instead and no crate figure is kept.
                If sItem = "CREAM" Then
                    st = "select * from CommoLocation where Commodity='CREAM'"
                    adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : aa = adp.Fill(ds1, "cha")
                    If aa <> 0 Then
                        ss2 = CInt(ds1.Tables("cha").Rows(0).Item(2).ToString)
                        v = 0
                    End If
                End If


                st = "select sum(Pcs) from Production where Commodity=?"
                adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : dsPro = New DataSet : m2 = adp.Fill(dsPro, "cha")
                ' SUM over no matching rows still returns one row holding DBNull, whose ToString
                ' is "", so this check keeps CInt from failing on it.
                If dsPro.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ss4 = CInt(dsPro.Tables("cha").Rows(0).Item(0).ToString)
                    Try
                        ' If ss1 is 0, dividing by it gives Infinity or NaN, and CInt then throws
                        ' OverflowException, which leaves to1 at 0.
                        to1 = CInt(ss4 / ss1)
                    Catch ex As Exception
                        to1 = 0
                    End Try
                End If

                If sItem = "CREAM" Then
                    st = "select sum(Qty) from PurchaseItem where Commodity='CREAM'"
                    adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ' For CREAM, the purchase quantity replaces the production sum, and
                        ' ProductCream receipts are added on top of it.
                        ss4 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                        to1 = 0
                    End If

                    st = "select sum(CreamRec) from ProductCream"
                    adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    ' The Double sum is narrowed back into the Integer ss4 by an implicit
                    ' conversion, which rounds half to even.
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then ss4 += CDbl(ds1.Tables("cha").Rows(0).Item(0).ToString)

                End If

                ' A matching cut-item total replaces ss4 outright. to1 keeps the value computed
                ' from Production.
                If sItem.Contains("PANEER") Then
                    st = "select sum(Pcs) from PanCutItem  where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ss4 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    End If
                End If
                If sItem.Contains("GHEE") Then
                    st = "select sum(Pcs) from GheeCutItem where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ss4 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    End If
                End If
                If sItem.Contains("KHOA") Then
                    st = "select sum(Pcs) from KhoaCutItem where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ss4 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    End If
                End If
                If sItem.Contains("CHHANA") Then
                    st = "select sum(Pcs) from ChhanaCutItem where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ss4 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    End If
                End If
                st = "select sum(PC) from SaleItemProRetu where Commodity=?"
                adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : p = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    retPcs = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    Try
                        retCrates = CInt(retPcs / ss1)
                    Catch ex As Exception
                        retCrates = 0
                    End Try
                End If

                ' ss6 counts every kind of piece issued on sale, and ss5 takes the summed Crate
                ' column.
                st = "select sum(PC+FreePC+SamplePC+DisputePC+FreightPC), sum(Crate), sum(Box) from SaleItem where Commodity=?"
                adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ss6 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    ss5 = CInt(ds1.Tables("cha").Rows(0).Item(1).ToString)

                End If
                st = "select sum(Pcs) from ProductionLeakItem where Commodity=?"
                adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("?", sItem) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                ' Leaked production pieces count as outgoing stock, just like sales.
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then ss6 += CDbl(ds1.Tables("cha").Rows(0).Item(0).ToString)
                If sItem = "CREAM" Then
                    st = "select sum(Qty) from ProcessItem where Commodity='CREAM'"
                    adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : m2 = adp.Fill(ds1, "cha")
                    ' For CREAM, the processed quantity replaces sales and leakage entirely, and
                    ' no crate figure is kept.
                    If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        ss6 = CInt(ds1.Tables("cha").Rows(0).Item(0).ToString)
                        ss5 = 0
                    End If
                End If
                ' The balance is opening plus production plus returns minus outgoing. For example,
                ' 100 + 50 + 5 - 30 = 125. t3 applies the same formula to crate-level figures.
                ss3 = ss2 + ss4 + retPcs - ss6
                t3 = v + to1 + retCrates - ss5
                Try
                    ' Numeric totals are concatenated into the SQL text, and only the item and
                    ' unit are bound. The values go in by table column order, so they must match
                    ' how the table's columns are laid out.
                    st = "insert into Issue_ItemTemp values(0,?,?,'',"
                    st += ss4 & "," & retPcs & ",0," & ss6 & ",0,0,0,"
                    st += ss3 & "," & ss2 & ",'')"
                    cmd = New OleDbCommand(st, cn)
                    ' OLE DB binds "?" markers by order, so sItem must be added before unit.
                    cmd.Parameters.AddWithValue("?", sItem) : cmd.Parameters.AddWithValue("?", unit)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            ' Items with no movement and no balance are removed before display.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            st = "select Commodity, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Production, sum(IssueReturn) as Sale_Return, sum(IssueQty) as Sale, sum(BalanceQty) as Balance from Issue_ItemTemp  group by Commodity order by 1"

            ' This reads one row per item, sorted by the first column, Commodity.
            st = "select Commodity, (NewIssueQty) as Opening, (PurchaseQty) as Production, (IssueReturn) as Sale_Return, (IssueQty) as Sale, (BalanceQty) as Balance from Issue_ItemTemp  order by 1"
            adp = New OleDbDataAdapter(st, cn)
            dscha = New DataSet
            cnt = adp.Fill(dscha, "cha")
            ' If every item was filtered out as all zero, the user sees this message. Finally
            ' still closes cn and resets the cursor.
            If cnt = 0 Then
                MsgBox("No Data Present for the Product.")
                Exit Sub
            End If
            dg1.DataSource = dscha : dg1.DataMember = "cha"
            ' Freezing the first column keeps the commodity names visible while the user scrolls
            ' sideways.
            dg1.Columns(0).Width = 300 : dg1.Columns(0).Frozen = True
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            co2.Text = "No.of Record Found:" & cnt


        Catch ex As Exception
            ' Any database or conversion error outside the per-item insert lands here and aborts
            ' the whole summary. The message shows the exception details.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' cn is opened only when it was closed, but it is always closed here, including after
            ' each Exit Sub.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region


End Class
