' Builds a stock ledger for the item named in cnam and hands it to a report form. The click
' handler turns away blank items and four items that are viewed on production screens. Otherwise
' it rebuilds the PurchaseTemp table from scratch with one opening-balance row from CommoLocation,
' receipt rows from purchases, milk collection returns and expiries, and issue rows from process
' batches and purchase returns. It reads the rows back in date order, computes running receipt,
' issue and balance totals in memory, rewrites the table with them and stamps every row with the
' item and period. Last, it stores a date-filtered query in stPrint, sets Type to "itemLedger" and
' shows RepotPRINT.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A blank or "NA" item stops here before any database work.
        If cnam.Text = "" Or cnam.Text = "NA" Then
            MsgBox("Empty Item.")
        Else
            If cnam.Text = "SKIM MILK" Then
                MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
            Else
                If cnam.Text = "LOOSE KHOA" Then
                    MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
                Else
                    If cnam.Text = "LOOSE GHEE" Then
                        MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
                    Else
                        If cnam.Text = "LOOSE PANEER" Then
                            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
                        Else


                            Dim ds As New DataSet
                            Try
                                ' The Finally block closes cn after every run, so it has to be
                                ' reopened here each time.
                                If cn.State = ConnectionState.Closed Then cn.Open()
                                ' Clearing the table first means it holds only this item's ledger,
                                ' and anything left from an earlier run is lost.
                                st = "delete from PurchaseTemp"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()

                                st = "select * from CommoLocation where Commodity=?"
                                adp = New OleDbDataAdapter(st, cn)
                                adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
                                Dim dsA As New DataSet
                                ' rc is the number of location rows. With zero rows the loop is
                                ' skipped and the opening row is still inserted with quantity 0,
                                ' an empty site list and unit, and startDat keeping whatever value
                                ' it already had, since nothing else here sets it.
                                Dim rc As Integer = adp.Fill(dsA, "cha")
                                Dim i As Integer
                                Dim siteList As String = ""
                                Dim unit As String = ""
                                Dim opnQty As Double = 0
                                For i = 0 To rc - 1
                                    ' Each site name is appended with ", ", so sites A and B give
                                    ' "A, B, " with the trailing separator kept.
                                    siteList = siteList & dsA.Tables("cha").Rows(i).Item(0).ToString & ", "
                                    opnQty = opnQty + Val(dsA.Tables("cha").Rows(i).Item(2).ToString)

                                    ' startDat and unit are overwritten on every row, so the
                                    ' opening row takes the last row's date and unit. Quantities
                                    ' from all rows are summed, so 40 and 60 give 100.
                                    startDat = dsA.Tables("cha").Rows(i).Item(3).ToString
                                    unit = dsA.Tables("cha").Rows(i).Item(4).ToString

                                Next

                                ' The opening row goes in before all transactions, with an empty
                                ' reference number and the summed quantity on the receipt side.
                                st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                                  & " values(?,?,'',?,?)"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@SDate", startDat)
                                cmd.Parameters.AddWithValue("@Rece_Desc", "O/B::" & siteList)
                                cmd.Parameters.AddWithValue("@Unit", unit)
                                cmd.Parameters.AddWithValue("@Rece_Qty", opnQty)
                                cmd.ExecuteNonQuery()

                                ' Each purchase gives one receipt row per date, buyer, voucher,
                                ' unit and purchase id, with its lines for this item summed and
                                ' the id prefixed "Pur.No-". OleDb binds ? placeholders by
                                ' position, so the parameter name has no effect.
                                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                                  & " select Purchase_Date, 'Pur.No-'&m.PurchaseId, Buyer, VNo, Unit, sum(Qty) " _
                                  & " from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId and Commodity=?" _
                                  & " group by Purchase_Date, Buyer, VNo, Unit, m.PurchaseId " _
                                  & " order by cdate(Purchase_Date),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()


                                ' Milk collection returns are counted as receipts, with SiteName
                                ' as the description and the commodity as the reference.
                                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                                   & " select TransferDate, 'TransferNo-'&m.TransferNo, SiteName, Commodity, Unit, sum(Qty) " _
                                   & " from MilkCollectReturn m where Commodity=?" _
                                   & " group by TransferDate, SiteName, Commodity, Unit, m.TransferNo " _
                                   & " order by cdate(TransferDate),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()

                                ' Expiry entries also go on the receipt side with the same
                                ' grouping. Only the "Expiry-Tran.No.-" prefix tells them apart
                                ' from returns.
                                st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " _
                                   & " select TransferDate, 'Expiry-Tran.No.-'&m.TransferNo, SiteName, Commodity, Unit, sum(Qty) " _
                                   & " from MilkCollectExpiry m where Commodity=?" _
                                   & " group by TransferDate, SiteName, Commodity, Unit, m.TransferNo " _
                                   & " order by cdate(TransferDate),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()


                                ' Batch consumption fills the issue columns, with the batch Type
                                ' as the description and Shift as the reference.
                                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                                  & " select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " _
                                  & " from ProcessMaster m, ProcessItem i where m.Id=i.Id and Commodity=?" _
                                  & " group by BatchDate, Type, Shift, Unit, m.Id " _
                                  & " order by cdate(BatchDate),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()


                                ' The same query runs against ProcessItemOther, so a batch that
                                ' uses the item in both item tables yields two issue rows.
                                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                                  & " select BatchDate, 'Batch.No-'&m.ID, Type, Shift, Unit, sum(Qty) " _
                                  & " from ProcessMaster m, ProcessItemOther i where m.Id=i.Id and Commodity=?" _
                                  & " group by BatchDate, Type, Shift, Unit, m.Id " _
                                  & " order by cdate(BatchDate),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()


                                ' Purchase returns are written as issues rather than as negative
                                ' receipts.
                                st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " _
                                  & " select Return_Date, 'Pur.Return.No-'&m.ReturnId, Buyer, VNo, Unit, sum(Qty) " _
                                  & " from PurchaseMasterRetu m, PurchaseItemRetu i where m.ReturnId=i.ReturnId and Commodity=?" _
                                  & " group by Return_Date, Buyer, VNo, Unit, m.ReturnId " _
                                  & " order by cdate(Return_Date),6"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                                cmd.ExecuteNonQuery()


                                ' Ordering by the cdate-converted date and then SLNO fixes the
                                ' order in which the running totals below accumulate.
                                st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
                                adp = New OleDbDataAdapter(st, cn)
                                Dim ds2 As New DataSet
                                Dim r2 As Integer = adp.Fill(ds2, "cha")
                                ' A VB array bound is the upper index, so this makes r2+1
                                ' elements. The last element is never filled or written back.
                                Dim ledger(r2) As ledg
                                Dim j As Integer
                                Dim I1, K As Integer

                                For j = 0 To r2 - 1
                                    ' Each element is reset before its fields are copied from the
                                    ' row.
                                    ledger(j) = Nothing
                                    ledger(j).fd0 = ds2.Tables("cha").Rows(j).Item(0).ToString
                                    ledger(j).fd1 = ds2.Tables("cha").Rows(j).Item(1).ToString
                                    ledger(j).fd2 = ds2.Tables("cha").Rows(j).Item(2).ToString
                                    ledger(j).fd3 = ds2.Tables("cha").Rows(j).Item(3).ToString
                                    ledger(j).fd4 = ds2.Tables("cha").Rows(j).Item(4).ToString
                                    ' Columns 5 and 10 go through Val and Format, so a blank
                                    ' quantity becomes "0.000" and every quantity shows three
                                    ' decimals.
                                    ledger(j).fd5 = Format(Val(ds2.Tables("cha").Rows(j).Item(5).ToString), "0.000")
                                    ledger(j).fd6 = ds2.Tables("cha").Rows(j).Item(6).ToString
                                    ledger(j).fd7 = ds2.Tables("cha").Rows(j).Item(7).ToString
                                    ledger(j).fd8 = ds2.Tables("cha").Rows(j).Item(8).ToString
                                    ledger(j).fd9 = ds2.Tables("cha").Rows(j).Item(9).ToString
                                    ledger(j).fd10 = Format(Val(ds2.Tables("cha").Rows(j).Item(10).ToString), "0.000")
                                    ledger(j).fd11 = ds2.Tables("cha").Rows(j).Item(11).ToString
                                    ledger(j).fd12 = ds2.Tables("cha").Rows(j).Item(12).ToString
                                    ledger(j).fd13 = ds2.Tables("cha").Rows(j).Item(13).ToString

                                Next

                                ' Each row's column 6 becomes the previous row's column 6 plus its
                                ' own column 5, column 11 builds the same way from column 10, and
                                ' column 12 is their difference. For example, receipts 100 then 0
                                ' and issues 0 then 30, starting from zero, give column 6 values
                                ' 100 and 100, column 11 values 0 and 30, and balances 100 and 70.
                                For I1 = 0 To r2 - 1

                                    ' The first row has no predecessor, so it adds to its own
                                    ' column 6 value as read from the table.
                                    If I1 = 0 Then
                                        ledger(I1).fd6 = ledger(I1).fd6 + ledger(I1).fd5
                                    Else
                                        ledger(I1).fd6 = ledger(I1 - 1).fd6 + ledger(I1).fd5
                                    End If

                                    If I1 = 0 Then
                                        ledger(I1).fd11 = ledger(I1).fd11 + ledger(I1).fd10
                                    Else
                                        ledger(I1).fd11 = ledger(I1 - 1).fd11 + ledger(I1).fd10
                                    End If

                                    ledger(I1).fd12 = ledger(I1).fd6 - ledger(I1).fd11

                                Next

                                ' The table is emptied again so that it holds only the rows with
                                ' computed totals.
                                st = "delete from PurchaseTemp"
                                cmd = New OleDbCommand(st, cn)
                                cmd.ExecuteNonQuery()

                                For K = 0 To r2 - 1
                                    ' The fourteen parameters fill the table's first fourteen
                                    ' columns in column order, and a fifteenth column receives an
                                    ' empty string.
                                    st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,'')"
                                    cmd = New OleDbCommand(st, cn)
                                    cmd.Parameters.AddWithValue("@fd0", ledger(K).fd0)
                                    cmd.Parameters.AddWithValue("@fd1", ledger(K).fd1)
                                    cmd.Parameters.AddWithValue("@fd2", ledger(K).fd2)
                                    cmd.Parameters.AddWithValue("@fd3", ledger(K).fd3)
                                    cmd.Parameters.AddWithValue("@fd4", ledger(K).fd4)
                                    cmd.Parameters.AddWithValue("@fd5", ledger(K).fd5)
                                    cmd.Parameters.AddWithValue("@fd6", ledger(K).fd6)
                                    cmd.Parameters.AddWithValue("@fd7", ledger(K).fd7)
                                    cmd.Parameters.AddWithValue("@fd8", ledger(K).fd8)
                                    cmd.Parameters.AddWithValue("@fd9", ledger(K).fd9)
                                    cmd.Parameters.AddWithValue("@fd10", ledger(K).fd10)
                                    cmd.Parameters.AddWithValue("@fd11", ledger(K).fd11)
                                    cmd.Parameters.AddWithValue("@fd12", ledger(K).fd12)
                                    cmd.Parameters.AddWithValue("@fd13", ledger(K).fd13)
                                    cmd.ExecuteNonQuery()
                                Next
                                ' With no WHERE clause, every row gets the same heading text built
                                ' from the item and the dp1 and dp2 text.
                                st = "Update PurchaseTemp set Note1=?"
                                cmd = New OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@Note1", cnam.Text & "     (Period :   " & dp1.Text & "  to  " & dp2.Text & ")")
                                r = cmd.ExecuteNonQuery()

                                ' The period filter is applied only here, after the totals were
                                ' built over all rows, so the first row shown carries a balance
                                ' that includes transactions before dp1. Both dates go into the
                                ' SQL as text and are parsed by cdate.
                                st = "select * from PurchaseTemp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate),SLNO"
                                ' The query text and Type are stored before RepotPRINT is created.
                                stPrint = st
                                Type = "itemLedger"

                                Dim obj As RepotPRINT = New RepotPRINT
                                obj.Show()


                            Catch ex As Exception
                                ' On any failure the full exception text is shown. Steps already
                                ' run are not undone, so PurchaseTemp can be left partly rebuilt.
                                MsgBox(" Selection Error" + ex.ToString)
                            Finally : cn.Close()
                            End Try
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
End Namespace
