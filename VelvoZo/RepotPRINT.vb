Imports System.Data.OleDb
''' <summary>
''' Shows or prints reports chosen by the shared Type value. Amounts are written in words through
''' nct and fun.
''' </summary>
Public Class RepotPRINT
    ''' <summary>
    ''' Runs once when the form loads and picks its work by comparing Type with a chain of string
    ''' literals, where the first matching ElseIf wins and the rest are skipped. Type, stPrint, arr,
    ''' w, cn, st, adp, pds, ds1, cmd and r are not declared in this class, so their values come
    ''' from outside and several are overwritten here. Most branches show a report in CRV1, while
    ''' the two batch branches print straight to the printer and leave the viewer empty.
    ''' </summary>
    Private Sub RepotPRINT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Called before the Type check, so it runs for every Type, including those whose
            ' branch is empty or prints in a batch.
            CRV1.Refresh()
            ' The branch is chosen by Type, and most branches run stPrint and bind the rows to a
            ' report class. A Type that matches no branch, or an empty branch, leaves the viewer
            ' blank.
            If Type = "PL" Then
                ' stPrint is read here and never assigned in this class, so the query for each
                ' view branch must already be in it when the form loads. st only takes the text.
                st = stPrint
                ' The adapter runs on the shared connection cn. Fill opens cn if it is closed and
                ' closes it again afterwards, so the view branches work whether or not cn was left
                ' open.
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                ' r receives the number of rows added. No view branch checks it, so a query that
                ' returns no rows still binds and shows an empty report instead of a message.
                r = adp.Fill(pds, "INV")
                ' cr6 is scoped to its own ElseIf block, so each branch can reuse the name for a
                ' different report class.
                Dim cr6 As New PL
                ' The report reads the single table named INV, so the columns selected by stPrint
                ' are what its fields are bound to.
                cr6.SetDataSource(pds.Tables("INV"))

                ' Assigning ReportSource is what makes the viewer render. A branch that stops
                ' before this step shows nothing.
                CRV1.ReportSource = cr6
            ElseIf Type = "itemLedger" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The ledger branches follow the PL steps exactly. Only the report class bound to
                ' INV changes.
                Dim cr6 As New LedgerItem
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "crateLedger" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerCrate
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "itemLedgerBMC" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerItemBMC
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillGstOutComm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' BillGstOutComm and BillGstOutCommRetu take the same query path and differ only
                ' in the report class, so the SQL in stPrint decides which rows either report
                ' shows.
                Dim cr6 As New SaleGstPrintCom
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillGstOutCommRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleGstPrintComRetu
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "OrderSumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleOthersAttaGSTPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "SaleProductType" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SalePTypeBase
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "driverslip" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The driver slip variants share the query path. The layout printed depends only
                ' on the report class chosen here.
                Dim cr6 As New SaleDeliverySlip
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "driverslipMilk" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleDeliverySlipMilk
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "driverslipNew" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleDeliverySlipNew
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "CANdriverslip" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New MilkEmptyCanPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "CashMemoAllPrint" Then
                Try
                    ' The wait cursor covers the whole batch and is restored in Finally, even when
                    ' opening the connection throws.
                    Cursor = Cursors.WaitCursor

                    ' The connection is opened once for the whole batch, and each command and Fill
                    ' reuses it.
                    If cn.State = ConnectionState.Closed Then
                        ' Opening cn here keeps it open across every delete, insert, update and
                        ' Fill in the loop. Fill leaves an already open connection open, so the
                        ' batch does not reopen it per statement.
                        cn.Open()
                    End If

                    Dim i As Integer
                    ' The loop stops at Length - 2, so the last element of arr is never printed.
                    ' An arr with one element prints nothing.
                    For i = 0 To arr.Length - 2
                        Dim invoice As String

                        ' Each invoice has its own Try, so one failure shows a message and the
                        ' loop moves to the next invoice.
                        Try
                            ' Each element of arr is taken as an invoice number and bound as a
                            ' parameter below, not concatenated into the SQL.
                            invoice = arr(i)
                            ' SalePrint is a scratch table that holds one invoice at a time. Every
                            ' later UPDATE in this loop has no WHERE clause and relies on this
                            ' delete, so it only touches the current invoice's rows. Keep the
                            ' delete before the insert.
                            st = "delete from SalePrint"
                            cmd = New OleDbCommand(st, cn)
                            ' The count of deleted rows is ignored, so an already empty SalePrint
                            ' is fine.
                            cmd.ExecuteNonQuery()

                            ' An INSERT ... SELECT without a column list fills, as in Access, the
                            ' SalePrint columns of the same names.
                            ' The four MRP aliases only fill the PreDue/Rece columns. PreDueCrt
                            ' and PreDueAmt are overwritten below, while ReceCrt and ReceAmt keep
                            ' MRP.
                            st = "insert into SalePrint select mm.*, Commodity, HSN, CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
                            st = "insert into SalePrint select mm.*, Commodity, HSN, (CRATE+Box) as CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
                            st = "insert into SalePrint select mm.*, Commodity, HSN,  CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, FreightPC, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
                            ' OleDb binds parameters by position, not by name, so the one value
                            ' added here fills the single "?" in the WHERE clause. The name given
                            ' to AddWithValue plays no part in the match.
                            cmd = New OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("?", invoice)
                            ' Because of the inner join on Invoice, an invoice with no SaleItem
                            ' rows inserts nothing, and every later step then works on an empty
                            ' SalePrint.
                            cmd.ExecuteNonQuery()


                            Dim nm As String = ""
                            ' amt starts at 0, so an invoice whose SalePrint is empty takes the
                            ' empty-words path below.
                            Dim amt As Double = 0
                            ' The master columns from mm.* are repeated on every item row, so the
                            ' first row's NetAmt and Buyer belong to the invoice whichever row
                            ' comes first.
                            st = "select NetAmt,Buyer from SalePrint"
                            adp = New OleDbDataAdapter(st, cn)
                            ds1 = New DataSet()
                            r = adp.Fill(ds1, "com")
                            ' r is 0 when the insert added nothing. amt then stays 0 and the words
                            ' are skipped.
                            If r <> 0 Then
                                ' A null NetAmt gives an empty string, and converting that to
                                ' Double throws. That invoice is then reported and skipped.
                                amt = ds1.Tables("com").Rows(0).Item(0).ToString
                                nm = ds1.Tables("com").Rows(0).Item(1).ToString
                            End If
                            ' w is shared with nct and fun, which only append to it. It must be
                            ' cleared before each amount.
                            w = ""


                            ' A zero or missing amount leaves w empty, and the note reads "INR
                            ' Only.".
                            If amt <> 0 Then
                                ' Math.Round rounds halves to even, so 1234.5 is written as 1234
                                ' and 1235.5 as 1236. The Double result is narrowed to Integer,
                                ' and amounts past Integer range throw, which skips this invoice.
                                nct(System.Math.Round(amt))

                            End If
                            Dim amtwrd As String = "INR " + w + " Only."

                            st = "update SalePrint  set Note1='" & amtwrd & "'"
                            cmd = New OleDbCommand(st, cn)
                            ' Every SalePrint row receives the same Note1 text, because the table
                            ' holds only this invoice's rows.
                            cmd.ExecuteNonQuery()
                            ' If copying DueCrate throws, PreDueCrt is zeroed instead so the
                            ' invoice still prints.
                            Try
                                ' DueCrate is read from the same row being updated, so each row's
                                ' PreDueCrt takes that row's own DueCrate value.
                                st = "update SalePrint  set PreDueCrt=DueCrate"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception

                                ' This fallback runs on the same open connection. If it also
                                ' throws, the per-invoice Catch reports the invoice and it is not
                                ' printed.
                                st = "update SalePrint  set PreDueCrt=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End Try
                            ' Same fallback for the amount: PreDueAmt becomes 0 when copying
                            ' DueAmount throws.
                            Try
                                st = "update SalePrint  set PreDueAmt=DueAmount"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception

                                st = "update SalePrint  set PreDueAmt=0"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()
                            End Try

                            ' The ordering only fixes the order of the updates. The final Amount
                            ' values are the same in any order because each update is keyed by
                            ' Commodity.
                            st = "select Commodity from SalePrint order by Commodity"
                            adp = New OleDbDataAdapter(st, cn)
                            ds1 = New DataSet()
                            ' cnt is the number of item rows for this invoice. Zero skips the loop
                            ' and leaves Amount as copied from SaleItem.
                            Dim cnt As Integer = adp.Fill(ds1, "cha")
                            Dim productCode As String = ""
                            ' productCode and PerPC are declared outside the loop. A commodity
                            ' missing from Commo reuses the previous row's productCode, and its
                            ' PerPC is 0.
                            Dim PerPC As Integer = 0
                            Dim j As Integer
                            ' The loop runs once per item row, so a commodity on several rows
                            ' repeats the same update. That is harmless because the new Amount
                            ' depends only on PC and Crate.
                            For j = 0 To cnt - 1


                                ' ToString turns a null Commodity into an empty string, and both
                                ' the Commo lookup and the update then compare against that empty
                                ' text.
                                Dim com1 As String = ds1.Tables("cha").Rows(j).Item(0).ToString


                                st = "select * from Commo where Commodity=?"
                                adp = New OleDbDataAdapter(st, cn)
                                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                                Dim ds2 As New DataSet()
                                ' ds2 is new for each row, so a lookup never sees the previous
                                ' row's result. r1 counts the matching Commo rows, and only the
                                ' first is read.
                                Dim r1 As Integer = adp.Fill(ds2, "cha")
                                If r1 <> 0 Then
                                    ' Commo is read by column position (9 and 11), so these
                                    ' indexes depend on that table's column order.
                                    productCode = ds2.Tables("cha").Rows(0).Item(9).ToString
                                    ' The text is converted to Integer on assignment. "12.5"
                                    ' becomes 12 because halves round to even, and text that is
                                    ' not numeric throws, which skips the whole invoice.
                                    PerPC = ds2.Tables("cha").Rows(0).Item(11).ToString
                                Else
                                    ' With PerPC at 0 the update below sets Amount to PC, so PC=50
                                    ' gives Amount 50.
                                    PerPC = 0
                                End If

                                ' Multiplication binds before subtraction. With PC=50, PerPC=12
                                ' and Crate=3, Amount becomes 50 - 36 = 14. Only the SalePrint
                                ' copy changes; SaleItem is untouched.
                                st = "update SalePrint  set Amount=PC-" & PerPC & "*Crate where  Commodity=?"
                                cmd = New OleDbCommand(st, cn)
                                ' The parameter limits the update to rows of this commodity. PerPC
                                ' goes into the SQL text as a number, so only the commodity is
                                ' bound.
                                cmd.Parameters.AddWithValue("?", com1)
                                cmd.ExecuteNonQuery()

                            Next
                            ' SalePrint is reread after all updates so the report sees Note1,
                            ' PreDueCrt, PreDueAmt and Amount as changed.
                            st = "select * from SalePrint"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            r = adp.Fill(pds, "INV")
                            ' A new report object is built for each invoice, so each print reads
                            ' only the freshly filled INV table.
                            Dim cr As New SaleBillInvoiceMnew
                            ' r is not checked here, so an invoice with an empty SalePrint still
                            ' reaches PrintToPrinter.
                            cr.SetDataSource(pds.Tables("INV"))

                            ' Prints two copies, uncollated, straight to the default printer with
                            ' no dialog. Start and end page 0 mean all pages.
                            cr.PrintToPrinter(2, False, 0, 0)

                        Catch ex As Exception
                            ' ex.ToString shows the exception type and stack trace, not only the
                            ' message. The loop then goes on with the next element of arr.
                            MsgBox(ex.ToString)

                        End Try


                    Next

                    ' After the loop i equals arr.Length - 1, the number of entries attempted.
                    ' Entries whose print failed are counted too.
                    MsgBox(i & " Print Completed.")

                Catch ex As Exception
                    ' Reached when a step outside the per-invoice Try fails, for example opening
                    ' cn. No invoice is printed then, and the completion message is skipped.
                    MsgBox(ex.ToString)

                Finally

                    ' The connection is closed when the batch ends, whatever its state on entry.
                    cn.Close()
                    ' The cursor is reset here in all cases, so a failed batch does not leave the
                    ' wait cursor showing.
                    Cursor = Cursors.Default
                End Try

            ElseIf Type = "BS" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New BSIncExpStatement
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "billrec" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The due receipt and due payment branches each have a detail and a summary report
                ' class. All four read the same INV table name, so only stPrint and the class
                ' decide the output.
                Dim cr6 As New DueRecPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "billrecSumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DueRecPrintSumm
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "billpay" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DuePayPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "billpaySumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DuePayPrintSumm
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "millRepo" Then
            ElseIf Type = "expRepo" Then
                ' Only expRepo runs this body. millRepo matches the empty ElseIf just above it and
                ' leaves the viewer blank.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New ExpenseReportPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "daily" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DailySheetPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "CashMemoAllPrint" Then
            ElseIf Type = "MemoAllPrint" Then
                Try
                    ' As in the cash memo batch, the wait cursor spans every challan and is reset
                    ' in Finally.
                    Cursor = Cursors.WaitCursor

                    If cn.State = ConnectionState.Closed Then
                        ' The connection is held open for the whole loop for the same reason as in
                        ' the cash memo batch.
                        cn.Open()
                    End If

                    Dim i As Integer
                    ' This uses the same upper bound as the cash memo loop, so the last element of
                    ' arr is not used here either.
                    For i = 0 To arr.Length - 2

                        Try
                            CH = arr(i)
                            st = "delete from SalePrint"
                            cmd = New OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()

                            ' Memos are joined and selected by Challan, while cash memos use
                            ' Invoice.
                            st = "insert into SalePrint SELECT m.*,i.Commodity,i.Bags,i.KgPerBag,i.Qty,i.Rate,i.Amount,i.GSTRate,i.LessRate,i.GSTAmt,i.LessAmt,i.NetAmt,i.BrandName from SaleMaster m, SaleItem i where m.Challan=i.Challan and m.Challan=?"
                            cmd = New OleDbCommand(st, cn)
                            ' The value is bound by position to the one placeholder in the WHERE
                            ' clause.
                            cmd.Parameters.AddWithValue("?", CH)
                            cmd.ExecuteNonQuery()
                            st = "select  * from SalePrint"
                            adp = New OleDbDataAdapter(st, cn)
                            Dim ds As New DataSet
                            ' r is not checked. The Rows(0) read below is the step that fails on
                            ' an empty result.
                            r = adp.Fill(ds, "cha")
                            ' Item(8) is the ninth column of the row, which comes from m.* because
                            ' master columns come first. An invoice with no rows throws on
                            ' Rows(0), and that challan is reported and skipped.
                            Dim nm As String = ds.Tables("cha").Rows(0).Item(8).ToString
                            ' w is cleared because nct and fun append to it. Without this, the
                            ' previous challan's words would come before these.
                            w = ""
                            ' Val reads the leading numeric part of the text and stops at the
                            ' first other character. "1234.50" gives 1234.5, "1,234" gives 1, and
                            ' "abc" or an empty string gives 0, which skips the words.
                            If Val(nm) <> 0 Then
                                ' Math.Round on a Double rounds halves to even, so 1234.5 reaches
                                ' nct as 1234.
                                nct(Math.Round(Val(nm)))
                            End If
                            ' " Only." is appended even when w is empty.
                            w += " Only."

                            ' Every SalePrint row gets the words in BrandName, replacing the item
                            ' brand for this print.
                            st = "update SalePrint set BrandName='" & w & "'"
                            cmd = New OleDbCommand(st, cn)
                            ' All SalePrint rows get the same text, because the table holds only
                            ' this challan's rows.
                            cmd.ExecuteNonQuery()
                            st = "select * from SalePrint"
                            adp = New OleDbDataAdapter(st, cn)
                            pds = New DataSet
                            ' The reread picks up the BrandName update, so the report sees the
                            ' words.
                            r = adp.Fill(pds, "INV")
                            Dim cr As New SaleBillPrint
                            cr.SetDataSource(pds.Tables("INV"))

                            ' Memos print a single copy, all pages.
                            cr.PrintToPrinter(1, False, 0, 0)
                        Catch ex As Exception
                            ' A failing challan is reported and the loop moves on, and the final
                            ' message still counts it.
                            MsgBox(ex.ToString)

                        End Try


                    Next

                    ' i equals arr.Length - 1 here, as in the cash memo batch, whether or not each
                    ' print succeeded.
                    MsgBox(i & " Memo Print Completed.")
                Catch ex As Exception
                    MsgBox(ex.ToString)
                Finally

                    ' cn is closed whatever its state on entry. Later view branches still work
                    ' because Fill reopens a closed connection.
                    cn.Close()
                    Cursor = Cursors.Default

                End Try

            ElseIf Type = "MillWork" Then
            ElseIf Type = "MillWorkRate" Then
            ElseIf Type = "MillWorkSumm" Then
            ElseIf Type = "MillWorkOpen" Then
                ' Only MillWorkOpen reaches this body. MillWork, MillWorkRate and MillWorkSumm
                ' each stop at their own empty ElseIf above it.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New MillWorkOpen
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "summ" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockSumm_Print
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PurchDetail-3" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurchDetail3
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "week" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The week family, both plain and dated, differs only in the report class.
                ' Filtering and grouping come from the text in stPrint.
                Dim cr6 As New StockALL
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "weekBag" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLBag
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "weekALL" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLNew
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "weekALLDateWHEAT" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLWheat
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "weekALLDateATTA" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLAtta
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6

            ElseIf Type = "weekALLDateBag" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLNewDateBag
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "gatepass" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New Gatepass
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "challan" Then
            ElseIf Type = "salebill" Then
                ' Only salebill runs this body. challan stops at its empty ElseIf and shows
                ' nothing.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleBillInvoiceMulti
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "BillGst" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleGstPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillGstRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleGstPrintRetu
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillDet" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleRegistDetail
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillDetRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleRegistDetailRetu
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillSumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleRegistSumm
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "BillDue" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New SaleBillDuePrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "DrCr" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The three DrCr branches bind the same INV table to three report classes. Which
                ' one appears depends only on the Type string.
                Dim cr6 As New DebitCreditPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "DrCr1st" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DebitCreditPrint1st
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "DrCr2nd" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DebitCreditPrint2nd
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PurDue" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurchaseDuePrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PaddySumm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurchasePaddyPay
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PurchaseReg" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurRegDetailWheat
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PurchaseRegRetu" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurRegDetailWheatRetu
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PaddyPurchaseDate" Then
            ElseIf Type = "CMRPaddyPurchase" Then
            ElseIf Type = "CMRSale" Then
            ElseIf Type = "Ledger" Then
                ' Only Ledger runs this body. PaddyPurchaseDate, CMRPaddyPurchase and CMRSale each
                ' match an empty ElseIf above it.
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "LedgerNew" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerPrintNew
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "LedgerNew2" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerPrintNew2
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "WheatPartyLedger" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerPrintWheat
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "AttaPartyLedger" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New LedgerPrintAtta
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "daybook" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New DayBookPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "Salary" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The hidden grid is bound to the same DataSet as the salary report.
                dg1.DataSource = pds
                ' DataMember selects the INV table inside pds, because a DataSet source alone does
                ' not name the table to show.
                dg1.DataMember = "INV"

                ' SalaryPrint reads the same INV table that the grid shows.
                Dim cr6 As New SalaryPrint
                cr6.SetDataSource(pds.Tables("INV"))

                CRV1.ReportSource = cr6
            ElseIf Type = "PurchDetail-2" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PurchDetail2
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "BillGstIn" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The report class here has the same name as the Type string. The class, not the
                ' string, decides the layout.
                Dim cr6 As New BillGstIn
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "BillGstInComm" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New BillGstInComm
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "weekALLDate" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockALLNewDate
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "weekALLSite" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                ' The stock summary and stock value branches that follow also take their rows from
                ' stPrint, with no filter added here.
                Dim cr6 As New StockALLSummSite
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "StockValue" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New StockValue
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "PaddyPurchase" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)
                pds = New DataSet
                r = adp.Fill(pds, "INV")
                Dim cr6 As New PaddyPurchase
                cr6.SetDataSource(pds.Tables("INV"))
                CRV1.ReportSource = cr6
            ElseIf Type = "capital" Then
                st = stPrint
                adp = New OleDbDataAdapter(st, cn)

                pds = New DataSet
                r = adp.Fill(pds, "INV")
            End If

        Catch ex As Exception

            ' This catches failures from any branch, including report construction. The form stays
            ' open without a report.
            MsgBox(" Database error:" + ex.ToString)

        Finally
        End Try
    End Sub
End Class
