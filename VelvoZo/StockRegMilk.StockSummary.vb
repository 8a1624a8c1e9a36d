' Builds a milk stock summary for a Windows form. It clears MilkStockTemp and runs a
' caller-supplied query for a site name, then sums the quantity, fat, SNF and litre columns of the
' opening, receipt, flush, return, expiry, leak, transfer, by-milk and processing tables. Inflows
' minus outflows give a closing balance, and every group plus these totals is written as one
' positional row into MilkStockTemp. That row is read back, bound to dg1 and coloured by column
' group. The form fields cn, cmd, adp and st are reused by every step, and the Finally block
' closes cn.
Imports System.Data.OleDb
Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss must be a complete SQL select whose first column of the first row holds the site name; it
    ''' is executed exactly as given.
    ''' </summary>
    Public Sub filterSumm2(ByVal ss As String, ByVal flagin As Integer)
        Dim cha As DataSet
        Dim r3 As Integer
        Dim siteName As String
        Dim n As Integer

        ' Binds the grid to a fresh empty DataSet first, so an early exit below leaves no stale
        ' rows on screen.
        ds1 = New DataSet : dg1.DataSource = ds1
        Try

            ' Opens the shared connection only when it is closed, because opening an already open
            ' OleDbConnection throws.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The temp table is emptied before the caller's query runs, so it is cleared even when
            ' that query returns no rows.
            st = "delete from  MilkStockTemp" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()


            st = ss

            adp = New OleDbDataAdapter(st, cn)

            cha = New DataSet

            r3 = adp.Fill(cha, "cha")
            ' Exit Sub inside the Try still runs the Finally block, so the connection is closed
            ' and the cursor is reset.
            If r3 = 0 Then MsgBox("No Stock Present for the Item.") : Exit Sub

            ' Each flow has four accumulators that follow its query's column order: the bare name
            ' holds column 0, then the 1, 2 and 3 suffixes hold columns 1, 2 and 3.
            Dim valOpen, valOpen1, valOpen2, valOpen3, valRec, valRec1, valRec2, valRec3, valFlush, valFlush1, valFlush2, valFlush3, valReturn, valReturn1, valReturn2, valReturn3 As Double
            Dim valTransIn, valTransIn1, valTransIn2, valTransIn3, valByMilk, valByMilk1, valByMilk2, valByMilk3, valProcess, valProcess1, valProcess2, valProcess3, valTransOut, valTransOut1, valTransOut2, valTransOut3 As Double
            Dim r4, r5, r6, r7, r8, r9, r10, r11, r12 As Integer
            Dim totValQty, totValQty2, totValQty3, totValQty4 As Double
            Dim da, da1, da2, da3, da4, da5, da6, da7, da8 As DataSet

            siteName = ""
            ' Overwriting the row count with 1 makes the loop run once, so only row 0 of the
            ' caller's result is read.
            r3 = 1
            For n = 0 To r3 - 1
                ' A failure here shows siteName with the error and skips the insert. The method then
                ' still reads the table, which may be empty.
                Try
                    siteName = cha.Tables("cha").Rows(n).Item(0).ToString
                    valOpen = 0 : valOpen1 = 0 : valOpen2 = 0 : valOpen3 = 0

                    st = "select Sum(OpeningQty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from CommoMilk"

                    adp = New OleDbDataAdapter(st, cn)

                    da = New DataSet
                    r4 = adp.Fill(da, "cha")

                    ' An aggregate query returns one row even over an empty table, but each Sum is
                    ' then DBNull, which turns into "" here. The values then stay 0. The text is
                    ' converted to Double through the current culture.
                    If r4 <> 0 AndAlso da.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valOpen = da.Tables("cha").Rows(0).Item(0).ToString : valOpen1 = da.Tables("cha").Rows(0).Item(1).ToString : valOpen2 = da.Tables("cha").Rows(0).Item(2).ToString : valOpen3 = da.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf), Sum(StoreQtyLtr) from MilkReceiveItem"

                    adp = New OleDbDataAdapter(st, cn)

                    da1 = New DataSet
                    r5 = adp.Fill(da1, "cha")
                    valRec = 0 : valRec1 = 0 : valRec2 = 0 : valRec3 = 0

                    If da1.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valRec = da1.Tables("cha").Rows(0).Item(0).ToString : valRec1 = da1.Tables("cha").Rows(0).Item(1).ToString : valRec2 = da1.Tables("cha").Rows(0).Item(2).ToString : valRec3 = da1.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreFlush"

                    adp = New OleDbDataAdapter(st, cn)

                    da2 = New DataSet
                    r6 = adp.Fill(da2, "cha")
                    valFlush = 0 : valFlush1 = 0 : valFlush2 = 0 : valFlush3 = 0

                    If da2.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valFlush = da2.Tables("cha").Rows(0).Item(0).ToString : valFlush1 = da2.Tables("cha").Rows(0).Item(1).ToString : valFlush2 = da2.Tables("cha").Rows(0).Item(2).ToString : valFlush3 = da2.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreReturn"

                    adp = New OleDbDataAdapter(st, cn)

                    da3 = New DataSet
                    r7 = adp.Fill(da3, "cha")
                    valReturn = 0 : valReturn1 = 0 : valReturn2 = 0 : valReturn3 = 0

                    If da3.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valReturn = da3.Tables("cha").Rows(0).Item(0).ToString : valReturn1 = da3.Tables("cha").Rows(0).Item(1).ToString : valReturn2 = da3.Tables("cha").Rows(0).Item(2).ToString : valReturn3 = da3.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreExpiry"

                    adp = New OleDbDataAdapter(st, cn)

                    da4 = New DataSet
                    r8 = adp.Fill(da4, "cha")

                    ' Expiry sums are added onto the return accumulators instead of getting their
                    ' own group. Return 5 plus expiry 2 gives 7 in the return columns.
                    If da4.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valReturn += da4.Tables("cha").Rows(0).Item(0).ToString : valReturn1 += da4.Tables("cha").Rows(0).Item(1).ToString : valReturn2 += da4.Tables("cha").Rows(0).Item(2).ToString : valReturn3 += da4.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from ProductionLeakMaster"

                    adp = New OleDbDataAdapter(st, cn)

                    ' da3 and r7 are reused here, and the leak sums are also added into the return
                    ' group.
                    da3 = New DataSet
                    r7 = adp.Fill(da3, "cha")

                    If da3.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valReturn += da3.Tables("cha").Rows(0).Item(0).ToString : valReturn1 += da3.Tables("cha").Rows(0).Item(1).ToString : valReturn2 += da3.Tables("cha").Rows(0).Item(2).ToString : valReturn3 += da3.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer"

                    adp = New OleDbDataAdapter(st, cn)

                    da7 = New DataSet
                    valTransIn = 0 : valTransIn1 = 0 : valTransIn2 = 0 : valTransIn3 = 0

                    r11 = adp.Fill(da7, "cha")
                    If da7.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valTransIn = da7.Tables("cha").Rows(0).Item(0).ToString : valTransIn1 = da7.Tables("cha").Rows(0).Item(1).ToString : valTransIn2 = da7.Tables("cha").Rows(0).Item(2).ToString : valTransIn3 = da7.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from ProductionByMilk"

                    adp = New OleDbDataAdapter(st, cn)

                    da6 = New DataSet
                    valByMilk = 0 : valByMilk1 = 0 : valByMilk2 = 0 : valByMilk3 = 0
                    r12 = adp.Fill(da6, "cha")
                    If da6.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valByMilk = da6.Tables("cha").Rows(0).Item(0).ToString : valByMilk1 = da6.Tables("cha").Rows(0).Item(1).ToString : valByMilk2 = da6.Tables("cha").Rows(0).Item(2).ToString : valByMilk3 = da6.Tables("cha").Rows(0).Item(3).ToString : End If

                    ' Only this query is filtered, to the RAW_MILK commodity. Its first column is
                    ' Qty scaled by 1.032 and its fourth is the raw Qty, so a Qty of 100 gives
                    ' 103.2 and 100.
                    st = "select Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf), Sum(Qty) from ProcessItem  where Commodity='RAW_MILK'"

                    adp = New OleDbDataAdapter(st, cn)

                    da5 = New DataSet
                    valProcess = 0 : valProcess1 = 0 : valProcess2 = 0 : valProcess3 = 0
                    r9 = adp.Fill(da5, "cha")
                    If da5.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valProcess = da5.Tables("cha").Rows(0).Item(0).ToString : valProcess1 = da5.Tables("cha").Rows(0).Item(1).ToString : valProcess2 = da5.Tables("cha").Rows(0).Item(2).ToString : valProcess3 = da5.Tables("cha").Rows(0).Item(3).ToString : End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer"

                    adp = New OleDbDataAdapter(st, cn)

                    da8 = New DataSet
                    valTransOut = 0 : valTransOut1 = 0 : valTransOut2 = 0 : valTransOut3 = 0
                    r10 = adp.Fill(da8, "cha")

                    If da8.Tables("cha").Rows(0).Item(0).ToString <> "" Then : valTransOut = da8.Tables("cha").Rows(0).Item(0).ToString : valTransOut1 = da8.Tables("cha").Rows(0).Item(1).ToString : valTransOut2 = da8.Tables("cha").Rows(0).Item(2).ToString : valTransOut3 = da8.Tables("cha").Rows(0).Item(3).ToString : End If

                    ' The first six flows are added and processing and transfer-out are
                    ' subtracted. Format yields a string that is converted back to Double, rounded
                    ' to two decimals. With opening 100, receipts 50, flush 0, returns 7, transfer
                    ' in 10, by-milk 0, processing 120 and transfer out 10, the result is 37.00.
                    totValQty = Format(valOpen + valRec + valFlush + valReturn + valTransIn + valByMilk - valProcess - valTransOut, "0.00")
                    totValQty2 = Format(valOpen1 + valRec1 + valFlush1 + valReturn1 + valTransIn1 + valByMilk1 - valProcess1 - valTransOut1, "0.00")
                    totValQty3 = Format(valOpen2 + valRec2 + valFlush2 + valReturn2 + valTransIn2 + valByMilk2 - valProcess2 - valTransOut2, "0.00")
                    totValQty4 = Format(valOpen3 + valRec3 + valFlush3 + valReturn3 + valTransIn3 + valByMilk3 - valProcess3 - valTransOut3, "0.00")

                    st = "insert into MilkStockTemp values('" & siteName & "',''," & valOpen3 & "," & valOpen & "," & valOpen1 & "," & valOpen2 & "," & valRec3 & "," & valRec & "," & valRec1 & "," & valRec2 & "," & valFlush3 & "," & valFlush & "," & valFlush1 & "," & valFlush2 & "," & valReturn3 & "," & valReturn & "," & valReturn1 & "," & valReturn2 & "," & valTransIn3 & "," & valTransIn & "," & valTransIn1 & "," & valTransIn2 & "," & valProcess3 & "," & valProcess & "," & valProcess1 & "," & valProcess2 & "," & valTransOut3 & "," & valTransOut & "," & valTransOut1 & "," & valTransOut2 & "," & totValQty4 & "," & totValQty & "," & totValQty2 & "," & totValQty3 & ")"

                    ' The values are positional: two empty text columns, then nine groups of four
                    ' in the order litres, quantity, fat, SNF. The groups run opening, receipt,
                    ' flush, return, transfer in, by-milk, process, transfer out and totals, 38
                    ' columns in all. Each number passes through SqlNum before being joined in.
                    st = "insert into MilkStockTemp values('',''," & SqlNum(valOpen3) & "," & SqlNum(valOpen) & "," & SqlNum(valOpen1) & "," & SqlNum(valOpen2) & "," & SqlNum(valRec3) & "," & SqlNum(valRec) & "," & SqlNum(valRec1) & "," & SqlNum(valRec2) & "," & SqlNum(valFlush3) & "," & SqlNum(valFlush) & "," & SqlNum(valFlush1) & "," & SqlNum(valFlush2) & "," & SqlNum(valReturn3) & "," & SqlNum(valReturn) & "," & SqlNum(valReturn1) & "," & SqlNum(valReturn2) & "," & SqlNum(valTransIn3) & "," & SqlNum(valTransIn) & "," & SqlNum(valTransIn1) & "," & SqlNum(valTransIn2) & "," & SqlNum(valByMilk3) & "," & SqlNum(valByMilk) & "," & SqlNum(valByMilk1) & "," & SqlNum(valByMilk2) & "," & SqlNum(valProcess3) & "," & SqlNum(valProcess) & "," & SqlNum(valProcess1) & "," & SqlNum(valProcess2) & "," & SqlNum(valTransOut3) & "," & SqlNum(valTransOut) & "," & SqlNum(valTransOut1) & "," & SqlNum(valTransOut2) & "," & SqlNum(totValQty4) & "," & SqlNum(totValQty) & "," & SqlNum(totValQty2) & "," & SqlNum(totValQty3) & ")"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failure inside the loop shows the site name with the exception, and
                    ' execution continues to the read-back below.
                    MsgBox(siteName & ex.ToString)
                End Try

            Next
            ' select * returns the columns in table order, so the grid indexes below match the
            ' positional insert.
            st = "select * from MilkStockTemp  order by SiteName"

            adp = New OleDbDataAdapter(st, cn)

            cha = New DataSet

            r3 = adp.Fill(cha, "cha")
            ' r3 now counts rows in the temp table. Zero here means the insert did not run.
            If r3 = 0 Then MsgBox("No Stock Present.") : Exit Sub

            ' DataMember picks the "cha" table, since a DataSet bound alone would show no rows.
            dg1.DataSource = cha
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 80
            ' Width 5, the least a column takes (1 throws), keeps the empty second text column nearly hidden.
            dg1.Columns(1).Width = 5
            ' Columns 6 to 9 are the receipt group, after two text columns and four opening
            ' columns.
            dg1.Columns(6).DefaultCellStyle.BackColor = Color.Aqua
            dg1.Columns(7).DefaultCellStyle.BackColor = Color.Aqua
            dg1.Columns(8).DefaultCellStyle.BackColor = Color.Aqua
            dg1.Columns(9).DefaultCellStyle.BackColor = Color.Aqua
            ' Freezing column 5 also freezes every column to its left, so the text columns and the
            ' opening group stay visible while scrolling.
            dg1.Columns(5).Frozen = True
            ' Columns 14 to 17 hold the return group, which already includes the expiry and leak
            ' sums.
            dg1.Columns(14).DefaultCellStyle.BackColor = Color.YellowGreen
            dg1.Columns(15).DefaultCellStyle.BackColor = Color.YellowGreen
            dg1.Columns(16).DefaultCellStyle.BackColor = Color.YellowGreen
            dg1.Columns(17).DefaultCellStyle.BackColor = Color.YellowGreen
            ' Columns 22 to 25 are the by-milk group.
            dg1.Columns(22).DefaultCellStyle.BackColor = Color.Aquamarine
            dg1.Columns(23).DefaultCellStyle.BackColor = Color.Aquamarine
            dg1.Columns(24).DefaultCellStyle.BackColor = Color.Aquamarine
            dg1.Columns(25).DefaultCellStyle.BackColor = Color.Aquamarine
            ' Columns 30 to 33 are the transfer-out group. The totals in 34 to 37 keep the default
            ' colour.
            dg1.Columns(30).DefaultCellStyle.BackColor = Color.LightGreen
            dg1.Columns(31).DefaultCellStyle.BackColor = Color.LightGreen
            dg1.Columns(32).DefaultCellStyle.BackColor = Color.LightGreen
            dg1.Columns(33).DefaultCellStyle.BackColor = Color.LightGreen
            ' Shows the number of rows read back from the temp table, not the number returned by
            ' the caller's query.
            co2.Text = "No.of Record Found:" & r3
        Catch ex As Exception
            ' This catches errors outside the loop, such as opening the connection, the delete,
            ' either query, or a column index beyond the returned columns. Its message always
            ' begins with the opening balance text.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' The Finally block also runs on each Exit Sub, so the connection is closed and the
            ' default cursor restored on every path that enters the Try.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub
End Class
