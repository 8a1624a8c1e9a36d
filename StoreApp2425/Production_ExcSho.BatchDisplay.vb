' Loads one production batch, its issued ingredients and its products from an OleDb database, and
' compares the fat and SNF the products contain with what went in. Selecting an ID in cNo drives
' the load: the batch header fills the text boxes, and dispItem and then dispItemOther fill two
' grids and the required, produced and difference totals. dispItemProduct lists the products and
' their quantity total. The query string, adapter, dataset and row count are class-level fields
' that each step overwrites, so every value is read from the latest fill. Period and product
' searches list batches by date range in dg4.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Namespace Global.StoreApp2425

Partial Public Class Production_ExcSho
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the entry fields and reloads the three lists. Brand types and batch IDs come from cn,
    ''' while commodities come from cnLeg. An error stops the reload with a message, and lists
    ''' already filled keep their new items.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Dim ds As DataSet
        Dim i, j As Integer
        Try
            wstLtr.Text = 0
            stack.Text = ""
            co.Text = 0
            co2.Text = 0
            co3.Text = 0
            Bnam.Text = ""
            Bshi.Text = ""
            Btim.Text = ""
            Bty.Text = ""
            Bqt.Text = 0
            BfatP.Text = 0
            BsnfP.Text = 0
            BfatK.Text = 0
            BsnfK.Text = 0
            Bts.Text = 0
            Pts.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            pcs3.Text = 0
            rate3.Text = 0
            mrp3.Text = 0
            qt.Text = 0
            fatP.Text = 0
            snfP.Text = 0
            fatQ.Text = 0
            snfQ.Text = 0
            Rfat.Text = 0
            Pfat.Text = 0
            Dfat.Text = 0
            Rsnf.Text = 0
            Psnf.Text = 0
            Dsnf.Text = 0

            ds = New DataSet
            ' Binding the grids to an empty dataset clears their rows.
            dg4.DataSource = ds
            dg1.DataSource = ds

            st = "select * from Brand order by commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Bty.Items.Clear()
            For i = 0 To r - 1
                Bty.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next i

            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cnLeg)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm3.Items.Clear()
            For j = 0 To r - 1
                comm3.Items.Add(ds1.Tables("cha").Rows(j).Item(0).ToString)
            Next j

            st = "select  ID from ProcessMaster order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For j = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(j).Item(0).ToString)
            Next j

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Btim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btim.TextChanged

    End Sub
    ''' <summary>
    ''' The steps run in a fixed order: dispItem must set Rfat and Rsnf before dispItemOther
    ''' subtracts them. A non-numeric ID makes CLng throw, and the inner handler shows "Selection
    ''' Error".
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Dim aa As DataSet
        comm3.Text = ""
        uni3.Text = ""
        qt3.Text = 0
        pcs3.Text = 0
        rate3.Text = 0
        mrp3.Text = 0
        Try
            Try
                Dim cid As Long = CLng(cNo.Text)
                st = "select  * from ProcessMaster where ID=" & cid
                adp = New OleDbDataAdapter(st, cn)
                aa = New DataSet
                r = adp.Fill(aa, "cha")
                If r = 0 Then
                    MsgBox(" Invalid ID.")

                    Exit Sub
                End If
                ' Header columns are copied by position, so a change to the ProcessMaster column
                ' order shifts these fields.
                cdat.Text = aa.Tables("cha").Rows(0).Item(1).ToString
                Bnam.Text = aa.Tables("cha").Rows(0).Item(2).ToString
                Bty.Text = aa.Tables("cha").Rows(0).Item(3).ToString
                Bshi.Text = aa.Tables("cha").Rows(0).Item(4).ToString
                Btim.Text = aa.Tables("cha").Rows(0).Item(5).ToString
                BqtLtr.Text = aa.Tables("cha").Rows(0).Item(6).ToString
                Bqt.Text = aa.Tables("cha").Rows(0).Item(7).ToString
                BfatP.Text = aa.Tables("cha").Rows(0).Item(8).ToString
                BsnfP.Text = aa.Tables("cha").Rows(0).Item(9).ToString
                BfatK.Text = aa.Tables("cha").Rows(0).Item(10).ToString
                BsnfK.Text = aa.Tables("cha").Rows(0).Item(11).ToString
                Brem.Text = aa.Tables("cha").Rows(0).Item(14).ToString
                ' Columns 19 and 20 each have their own handler, so a missing column or an empty
                ' value gives 0 without stopping the load.
                Try
                    Bts.Text = aa.Tables("cha").Rows(0).Item(19).ToString
                    If Bts.Text = "" Then Bts.Text = 0
                Catch exs As Exception
                    Bts.Text = 0
                End Try
                Try
                    BtsPer.Text = aa.Tables("cha").Rows(0).Item(20).ToString
                    If BtsPer.Text = "" Then BtsPer.Text = 0
                Catch exs As Exception
                    BtsPer.Text = 0
                End Try

                st = "select ID,Commodity,sum(Qty) as QtyKg, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=" & cid & " group by ID,Commodity order by 1"
                dispItem(st)
                st = "select ID, Commodity, QtyKg, KgFat, KgSnf   from Production where Id=" & cid
                dispItemOther(st)
                st = "select * from Production where Id=" & cid
                dispItemProduct(st)
                st = "select * from ProductionExcSho where Id=" & cid
                ' This replaces the class-level dataset that dispItem bound to dg2, so dg4 gets a
                ' new one.
                ds = New DataSet
                adp = New OleDbDataAdapter(st, cn)
                adp.Fill(ds, "cha")

                dg4.DataSource = ds
                dg4.DataMember = "cha"

                st = "select * from ProductionByMilk where Id=" & cid
                ds = New DataSet
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(ds, "cha")
                ' Only the first ProductionByMilk row is read. With no row, waste is reset to 0
                ' and stack is cleared.
                If r <> 0 Then
                    wstLtr.Text = (ds.Tables("cha").Rows(0).Item(2).ToString)
                    stack.Text = ds.Tables("cha").Rows(0).Item(6).ToString
                Else
                    wstLtr.Text = 0
                    stack.Text = ""
                End If

            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Has no handler of its own, so errors reach the caller's handler. Columns 3 and 4 are added
    ''' as text to a Double, so an empty or null value throws. For example, rows with fat 1.25 and
    ''' 2.5 give Rfat "3.75". The width settings expect at least five columns.
    ''' </summary>
    Public Sub dispItem(ByVal ss As String)
        ds = New DataSet
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")

        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(3).Width = 60
        dg2.Columns(4).Width = 60
        Dim i As Integer
        Dim tfat, tsnf As Double
        tfat = 0
        tsnf = 0
        For i = 0 To r - 1
            tfat = tfat + ds.Tables("mat_req").Rows(i).Item(3).ToString
            tsnf = tsnf + ds.Tables("mat_req").Rows(i).Item(4).ToString
        Next i
        Rfat.Text = Format(tfat, "0.00")
        Rsnf.Text = Format(tsnf, "0.00")
    End Sub
    ''' <summary>
    ''' Sums produced fat and SNF like dispItem and then subtracts the required totals. Produced
    ''' 4.00 against required 3.75 gives Dfat "0.25". Because the formatted text is subtracted, both
    ''' sides are first rounded to two decimals.
    ''' </summary>
    Public Sub dispItemOther(ByVal ss As String)
        Dim dss As DataSet

        Dim i As Integer
        Dim tfats, tsnfs As Double
        Try
            dss = New DataSet
            st = ss
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(dss, "mat_req")
            ' The row count also sets how many rows are summed below. Any error in this method is
            ' reported, and the totals and differences are cleared.
            co3.Text = r
            dg3.DataSource = dss
            dg3.DataMember = "mat_req"
            dg3.Columns(0).Width = 50
            dg3.Columns(1).Width = 100
            dg3.Columns(2).Width = 60
            dg3.Columns(3).Width = 60
            dg3.Columns(4).Width = 60

            tfats = 0
            tsnfs = 0
            For i = 0 To r - 1
                tfats = tfats + dss.Tables("mat_req").Rows(i).Item(3).ToString
                tsnfs = tsnfs + dss.Tables("mat_req").Rows(i).Item(4).ToString
            Next i
            Pfat.Text = Format(tfats, "0.00")
            Psnf.Text = Format(tsnfs, "0.00")

            Dfat.Text = Format((CDbl(Pfat.Text) - CDbl(Rfat.Text)), "0.00")
            Dsnf.Text = Format((CDbl(Psnf.Text) - CDbl(Rsnf.Text)), "0.00")
        Catch ex As Exception
            Pfat.Text = ""
            Psnf.Text = ""
            Dfat.Text = ""
            Dsnf.Text = ""
            MsgBox(" Production Error" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the products in dg1 and totals column 4 into woQty. The local dataset shadows the
    ''' class-level one, so ds keeps its earlier binding. Like dispItem, it has no handler of its
    ''' own.
    ''' </summary>
    Public Sub dispItemProduct(ByVal ss As String)

        Dim ds As DataSet
        Dim i As Integer
        ds = New DataSet
        st = ss

        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "cha")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        dg1.Columns(0).Width = 50
        dg1.Columns(1).Width = 200
        Dim to_kg As Double
        to_kg = 0
        For i = 0 To r - 1
            to_kg = to_kg + ds.Tables("cha").Rows(i).Item(4).ToString
        Next i
        woQty.Text = Format(to_kg, "0.00")
    End Sub
    ''' <summary>
    ''' Writes its row count to co, the same box dispItemProduct uses, so co shows whichever ran
    ''' last.
    ''' </summary>
    Public Sub dispMaster(ByVal ss As String)

        Dim cha As DataSet
        cha = New DataSet
        st = ss

        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(cha, "mat_req")
        co.Text = r
        dg4.DataSource = cha
        dg4.DataMember = "mat_req"

    End Sub
    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Fills the product fields from the double-clicked row. A header click has RowIndex -1 and is
    ''' rejected, as is the grid's last row.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If

            ' Cells 1 to 14 are copied by position into the product fields. A failure in any of
            ' them stops the copy at that cell, with a message.
            comm3.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            uni3.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            pcs3.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            qt3.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            mrp3.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rate3.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            exDat.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            pBatNo.Text = dg1.Rows(e.RowIndex).Cells(8).Value
            qt.Text = dg1.Rows(e.RowIndex).Cells(9).Value
            fatP.Text = dg1.Rows(e.RowIndex).Cells(10).Value
            snfP.Text = dg1.Rows(e.RowIndex).Cells(11).Value
            fatQ.Text = dg1.Rows(e.RowIndex).Cells(12).Value
            snfQ.Text = dg1.Rows(e.RowIndex).Cells(13).Value
            Try
                ' Cell 14 is read apart from the rest, so a grid without that column still fills
                ' the product, with Pts 0.
                Pts.Text = dg1.Rows(e.RowIndex).Cells(14).Value
                If Pts.Text = "" Then Pts.Text = 0
            Catch ex As Exception
                Pts.Text = 0
            End Try
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Computes fat in kilograms from quantity and percent when the field loses focus. Quantity 500
    ''' at 4.5 percent gives 22.50. Non-numeric input is ignored, and BfatK keeps its old value.
    ''' </summary>
    Private Sub BfatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try
            BfatK.Text = Format((CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100), "0.00")
        Catch x As Exception

        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub

    ''' <summary>
    ''' The same rule applies for SNF. Quantity 500 at 8.5 percent gives 42.50, and bad input leaves
    ''' BsnfK unchanged.
    ''' </summary>
    Private Sub BsnfP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format((CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100), "0.00")
        Catch x As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub
    ''' <summary>
    ''' Needs a chosen product, which comes from the list or a grid double-click. The date pickers'
    ''' text is converted by cdate in the query, and quotes in the commodity are doubled so the
    ''' literal stays intact.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If comm3.Text = "" Then
            MsgBox("Product not Selected.")

        Else

            st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ProcessMaster m, ProductionExcSho i  where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and  Commodity='" & comm3.Text.Replace("'", "''") & "' and m.Id=i.Id order by m.Id"
            dispMaster(st)
        End If

    End Sub

    ''' <summary>
    ''' Lists every product line of every batch whose BatchDate falls in the picked range. Joining
    ''' on Id gives one row per product line, so a batch can appear more than once.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ProcessMaster m, ProductionExcSho i  where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Steps to the previous batch ID in the list. Text not in the list gives IndexOf -1, and the
    ''' first entry gives 0, and both stop here.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        'down
        Dim pi As Integer
        Dim ss As String
        ss = cNo.Text
        If ss = "" Or cNo.Items.Count = 0 Then Exit Sub
        pi = cNo.Items.IndexOf(cNo.Text)
        If pi < 1 Then Exit Sub
        pi = pi - 1
        ' Setting the text to a list entry selects it, which reloads that batch through
        ' cNo_SelectedIndexChanged.
        cNo.Text = cNo.Items.Item(pi)
    End Sub

    ''' <summary>
    ''' Steps to the next batch ID. An empty box starts at the first entry, and the last entry
    ''' stops.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        'up
        Dim pi As Integer = 0
        Dim ss As String
        ss = cNo.Text
        If cNo.Items.Count = 0 Then Exit Sub
        If ss = "" Then
            pi = 0
        Else
            ' Text not in the list gives -1, which the increment turns into 0, so the first entry
            ' is chosen.
            pi = cNo.Items.IndexOf(cNo.Text)
            If pi = cNo.Items.Count - 1 Then Exit Sub
            pi = pi + 1
        End If
        cNo.Text = cNo.Items.Item(pi)
    End Sub


End Class
End Namespace
