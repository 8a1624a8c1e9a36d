' Code-behind for a sale form that loads the selected product's rate, HSN code and GST rates into
' the entry fields and then works out how much stock of it was on hand before the date in cdat.
' The commodity list's change handler fills the pricing fields from the Commo table, and from
' CommoSaleSet when cb1 is ticked. It then passes a Unit/Commodity query to filterSummPeriodic,
' which adds up opening stock, production, purchases, returns, sales, leakage, reprocessing and
' damage, and writes closing piece and crate counts into Spc and Scrt. Both methods share the
' form-level st, adp, ds1, cmd and cn, so each call overwrites the query text and dataset left by
' the one before.
Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every commodity change, so each entry field is reset before the new product's values
    ''' are read. The pricing fields are set before the stock count is taken.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        Try
            ' Zeroing first means a product with no Commo row, or a failure partway through,
            ' leaves zeros on screen instead of the previous product's figures.
            Epc.Text = 0
            CBpc.Text = 0
            proP.Text = 0
            pcFrei.Text = 0
            pcFreiAmt.Text = 0
            comRat = 0
            crateRat = 0
            hsn.Text = ""
            crt.Text = 0
            box.Text = 0
            pc.Text = 0
            mrp.Text = 0
            rat.Text = 0
            amt.Text = 0
            leaAmt.Text = 0
            bas.Text = 0
            CGSTrat.Text = 0
            CGSTamt.Text = 0
            SGSTrat.Text = 0
            SGSTamt.Text = 0
            IGSTrat.Text = 0
            IGSTamt.Text = 0
            ttax.Text = 0
            gtot.Text = 0
            pcFre.Text = 0
            pcSam.Text = 0
            pcLea.Text = 0
            proAmt.Text = 0
            pcFrei.Text = 0
            pcFreiAmt.Text = 0
            ' Single quotes in the name are doubled so the name stays a literal inside the SQL
            ' string.
            st = "select * from Commo where Commodity='" & comm.Text.Replace("'", "''") & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Fill returns the number of rows loaded. Only the first matching row is read, by
            ' column position: 1 rate, 4 HSN, 5 to 7 CGST/SGST/IGST, 10 MRP, 11 pieces per crate.
            If r <> 0 Then
                comRat = ds1.Tables("cha").Rows(0).Item(1).ToString
                rat.Text = comRat
                hsn.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                CGSTrat.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                SGSTrat.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                IGSTrat.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                ' Only one tax scheme keeps its rate. When code is exactly "19", IGST is cleared
                ' and CGST/SGST stay. Any other code clears CGST and SGST and keeps IGST.
                If code.Text = "19" Then
                    IGSTrat.Text = 0
                Else
                    SGSTrat.Text = 0
                    CGSTrat.Text = 0
                End If
                mrp.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
                perC.Text = ds1.Tables("cha").Rows(0).Item(11).ToString
                ' The crate rate is the piece rate times the pieces per crate. For example, a rate
                ' of 12 with 24 in perC gives 288. Non-numeric text here raises an exception,
                ' which goes to the Catch below.
                crateRat = comRat * perC.Text
                proAmt.Text = 0
                leaAmt.Text = 0

            Else
                ' Exit Sub here skips the stock count, so Spc and Scrt keep their earlier values.
                MsgBox("Invalid Product. Create New Commo..")
                Exit Sub
            End If
            rat.Text = comRat

            ' With cb1 ticked, a buyer-specific row for this buyer and commodity replaces the
            ' catalogue rates. It also supplies the leakage, free, sample and pro figures.
            If cb1.Checked = True Then

                ds1 = New DataSet
                st = "select * from CommoSaleSet where Buyer='" & bNam.Text.Replace("'", "''") & "' and Commodity='" & comm.Text.Replace("'", "''") & "'"
                adp = New OleDb.OleDbDataAdapter(st, cn)

                r = adp.Fill(ds1, "cha")
                If r <> 0 Then
                    ' The crate rate comes straight from the buyer row here and is not recomputed
                    ' from perC.
                    crateRat = ds1.Tables("cha").Rows(0).Item(2).ToString
                    rat.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                    comRat = rat.Text
                    lea.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                    pcFre.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                    pcSam.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                    pro.Text = ds1.Tables("cha").Rows(0).Item(8).ToString

                Else
                    ' With no buyer-specific row, the allowance fields fall back to zero, the same
                    ' as when cb1 is unticked.
                    lea.Text = 0
                    pcFre.Text = 0
                    pcSam.Text = 0
                    pcLea.Text = 0
                    pro.Text = 0
                End If
            Else
                lea.Text = 0
                pcFre.Text = 0
                pcSam.Text = 0
                pcLea.Text = 0
                pro.Text = 0
            End If

            ' The second column, Commodity, is the one filterSummPeriodic uses to identify the
            ' product.
            st = "select  Unit,Commodity from Commo where Commodity='" & comm.Text.Replace("'", "''") & "'"

            ' filterSummPeriodic handles its own errors and shows its own messages, so a failure
            ' while counting stock does not reach the Catch below.
            filterSummPeriodic(st, 0)

        Catch ex As Exception
            ' Covers database or conversion failures while loading the pricing fields. Fields
            ' reset above and not yet refilled stay at zero.
            MsgBox("Opening Balance not set.")
        End Try
    End Sub
    ''' <summary>
    ''' Starts from the product's stored opening pieces, adds stock received before cdat, and
    ''' subtracts stock issued before it. Every dated query uses a strict less-than, so transactions
    ''' dated on cdat itself are left out. The ss query must return at least one row with the
    ''' commodity name in its second column.
    ''' </summary>
    Sub filterSummPeriodic(ByVal ss As String, ByVal flagin As Integer) ' For Summary Periodic Date
        Dim st1, commName As String
        Try
            Dim clos1, clos2 As Integer
            Dim ds As New DataSet
            Dim ds2 As DataSet
            Dim r As Integer

            ' The adapters open and close a closed connection themselves, but the DELETE command
            ' below needs it open.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Empties Issue_ItemTemp on every call, before anything else is read.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            r = adp.Fill(ds2, "cha")
            ' Exit Sub still runs the Finally block, so the connection is closed and the cursor
            ' reset.
            If r = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            st1 = ds2.Tables("cha").Rows(0).Item(0).ToString
            commName = ds2.Tables("cha").Rows(0).Item(1).ToString
            Dim openCrate, openPc, boxQu, rea, retuPc, refa, pch, retuCrate, prod, saleCrt, damPc As Integer

            openCrate = 0 : openPc = 0 : boxQu = 0 : refa = 0 : rea = 0 : retuPc = 0 : pch = 0 : retuCrate = 0 : prod = 0 : saleCrt = 0 : damPc = 0
            st = "select * from Commo where Commodity='" & commName.Replace("'", "''") & "'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")

            If r <> 0 Then

                ' openPc holds a piece count and openCrate a crate count throughout this
                ' method.
                openPc = ds.Tables("cha").Rows(0).Item(2).ToString
                Try
                    boxQu = ds.Tables("cha").Rows(0).Item(11).ToString
                    ' A Double divided and stored in an Integer rounds to the nearest even number.
                    ' 250 pieces at 24 per crate gives 10, and 36 gives 2. A zero boxQu gives
                    ' Infinity or NaN, the conversion overflows, and the Catch sets the crate
                    ' count to 0.
                    openCrate = openPc / boxQu

                Catch ex As Exception

                    openCrate = 0
                End Try
            End If


            ' The CREAM opening figure comes from CommoLocation, and it carries no crate count.
            If commName = "CREAM" Then
                st = "select * from CommoLocation where Commodity='CREAM'"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds = New DataSet
                r = adp.Fill(ds, "cha")

                If r <> 0 Then


                    openPc = ds.Tables("cha").Rows(0).Item(2).ToString


                    openCrate = 0
                End If

            End If
            ' A failing query in this block is reported. The closing figures below are then built
            ' from whatever totals were gathered before the failure.
            Try

                ' A SUM over no rows comes back as DBNull, whose text is empty, so the If check
                ' leaves prod at 0. Damaged pieces are taken off production here.
                st = "select sum(Pcs-Damage) from ProductionExcSho where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate('" & cdat.Text & "'))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim ds11 As New DataSet
                r = adp.Fill(ds11, "cha")
                If Not ds11.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    prod = ds11.Tables("cha").Rows(0).Item(0).ToString
                    Try
                        ' The crate figure is the rounded piece total divided by pieces per crate.
                        ' A zero divisor again gives 0.
                        pch = prod / boxQu
                    Catch ex As Exception
                        pch = 0
                    End Try
                End If

                st = "select sum(Pcs) from Production where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate('" & cdat.Text & "'))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds11 = New DataSet
                r = adp.Fill(ds11, "cha")
                If Not ds11.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    ' Val adds this total to the net production above, and the crate figure is
                    ' recomputed from the combined sum.
                    prod += Val(ds11.Tables("cha").Rows(0).Item(0).ToString)
                    Try
                        pch = prod / boxQu
                    Catch ex As Exception
                        pch = 0
                    End Try
                End If

                ' For CREAM, purchased quantity replaces the production total and cream received
                ' from processing is added to it. pch is set to 0 only when purchases exist.
                If commName = "CREAM" Then
                    st = "select sum(Qty) from PurchaseItem where Commodity='CREAM' and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds = New DataSet
                    r = adp.Fill(ds, "cha")
                    If Not ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod = ds.Tables("cha").Rows(0).Item(0).ToString
                        pch = 0
                    End If
                    st = "select sum(CreamRec) from ProductCream where ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds = New DataSet
                    r = adp.Fill(ds, "cha")
                    If Not ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod += ds.Tables("cha").Rows(0).Item(0).ToString
                    End If
                End If


                ' Each of these name checks replaces prod with the cutting-sheet total instead of
                ' adding to it, while pch keeps the crate figure from the production queries. If a
                ' name contains several of these words, the later block wins.
                If commName.Contains("PANEER") = True Then
                    st = "select sum(Pcs) from PanCutItem  where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from PanCutMaster where cdate(CuttingDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds = New DataSet
                    r = adp.Fill(ds, "cha")
                    If Not ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod = ds.Tables("cha").Rows(0).Item(0).ToString
                    End If

                End If

                If commName.Contains("GHEE") = True Then
                    st = "select sum(Pcs) from GheeCutItem where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from GheeCutMaster where cdate(CuttingDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds = New DataSet
                    r = adp.Fill(ds, "cha")
                    If Not ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod = ds.Tables("cha").Rows(0).Item(0).ToString
                    End If
                End If


                If commName.Contains("KHOA") = True Then
                    st = "select sum(Pcs) from KhoaCutItem where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from KhoaCutMaster where cdate(CuttingDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds1 = New DataSet
                    r = adp.Fill(ds1, "cha")
                    If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod = ds1.Tables("cha").Rows(0).Item(0).ToString
                    End If

                End If


                If commName.Contains("CHHANA") = True Then
                    st = "select sum(Pcs) from ChhanaCutItem where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from ChhanaCutMaster where cdate(CuttingDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds1 = New DataSet
                    r = adp.Fill(ds1, "cha")
                    If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        prod = ds1.Tables("cha").Rows(0).Item(0).ToString
                    End If

                End If

                ' Returned pieces include free, sample and disputed pieces, plus plain sale
                ' returns from SaleItemRetu. The crate count is derived from the combined piece
                ' total.
                st = "select sum(PC+FreePC+SamplePC+DisputePC) from SaleItemProRetu where Commodity='" & commName.Replace("'", "''") & "' and SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where cdate(Return_Date) < cdate('" & cdat.Text & "'))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    retuPc = ds1.Tables("cha").Rows(0).Item(0).ToString
                    Try
                        retuCrate = retuPc / boxQu
                    Catch ex As Exception
                        retuCrate = 0
                    End Try
                End If

                st = "select sum(PC) from SaleItemRetu where Commodity='" & commName.Replace("'", "''") & "' and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date) < cdate('" & cdat.Text & "'))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    retuPc += Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
                    Try
                        retuCrate = retuPc / boxQu
                    Catch ex As Exception
                        retuCrate = 0
                    End Try
                End If
                ' Sold pieces include free, sample, disputed and freight pieces. Crates sold are
                ' read from the invoice's own Crate column and not derived from pieces.
                st = "select sum(PC+FreePC+SamplePC+DisputePC+FreightPC), sum(Crate), sum(Box) from SaleItem where Commodity='" & commName.Replace("'", "''") & "' and Invoice in(select Invoice from SaleMaster where cdate(Invoice_Date) < cdate('" & cdat.Text & "'))"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    rea = ds1.Tables("cha").Rows(0).Item(0).ToString
                    saleCrt = ds1.Tables("cha").Rows(0).Item(1).ToString
                End If

                ' Leaked production counts as stock going out, along with sales.
                st = "select sum(Pcs) from ProductionLeakItem where Commodity='" & commName.Replace("'", "''") & "' and ID in(select ID from ProductionLeakMaster where cdate(BatchDate) < cdate('" & cdat.Text & "'))"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    rea += ds1.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' Pieces sent back for reprocessing from both the return and the expiry transfer
                ' tables are taken off stock.
                st = "select sum(ReProcessPC) from SaleMasterProRetuRec where Commodity='" & commName.Replace("'", "''") & "' and  cdate(TransferDate) < cdate('" & cdat.Text & "')"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    refa = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If


                st = "select sum(ReProcessPC) from SaleMasterProExpiRec where Commodity='" & commName.Replace("'", "''") & "' and  cdate(TransferDate) < cdate('" & cdat.Text & "')"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    refa += Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
                End If

                ' Damaged pieces from the same two transfer tables are summed separately and also
                ' subtracted.
                st = "select sum(DamagePC) from SaleMasterProRetuRec where Commodity='" & commName.Replace("'", "''") & "' and cdate(TransferDate) < cdate('" & cdat.Text & "')"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    damPc = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select sum(DamagePC) from SaleMasterProExpiRec where Commodity='" & commName.Replace("'", "''") & "' and cdate(TransferDate) < cdate('" & cdat.Text & "')"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    damPc += Val(ds1.Tables("cha").Rows(0).Item(0).ToString)

                End If

                ' For CREAM, the quantity consumed in processing replaces the sales and leakage
                ' total, and crates sold are zeroed.
                If commName = "CREAM" Then
                    st = "select sum(Qty) from ProcessItem where Commodity='CREAM' And  ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate('" & cdat.Text & "'))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    ds1 = New DataSet
                    r = adp.Fill(ds1, "cha")
                    If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        rea = ds1.Tables("cha").Rows(0).Item(0).ToString
                        saleCrt = 0
                    End If
                End If
            Catch ex As Exception
                MsgBox("Opening Balance may be incomplete." & ex.ToString)
            End Try
            ' For example, an opening of 100, production of 480 and returns of 20, less sales of
            ' 300, reprocessing of 10 and damage of 5, gives 285 pieces.
            clos1 = openPc + prod + retuPc - rea - refa - damPc
            ' Crates are totalled on their own and are not clos1 divided by pieces per crate. An
            ' opening of 4, production of 20 and returns of 1, less 12 crates sold, gives 13.
            clos2 = openCrate + pch + retuCrate - saleCrt
            openPc = clos1
            openCrate = clos2
            ' These two boxes are the only place the result is shown.
            Spc.Text = clos1
            Scrt.Text = clos2

        Catch ex As Exception
            ' Reached when the ss query or the Commo lookup fails. The closing figures are then
            ' left unchanged.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' The connection is closed here even if it was already open when the method was
            ' called.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
