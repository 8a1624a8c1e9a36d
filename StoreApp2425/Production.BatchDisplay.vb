' Shows production batches on a form. An ID chosen in cNo fills the header boxes from its
' ProcessMaster row and fills three grids: grouped ProcessItem sums in dg2, Production rows in dg3
' and full Production rows in dg1, plus fat and SNF differences between the two. The display
' routines share the class fields st, adp and r, so each call overwrites the query text, adapter
' and row count left by the one before. dispItem must run before dispItemOther, because
' dispItemOther subtracts the totals that dispItem writes. Period and product searches rebind dg1
' to joined listings, and double-clicking one of their rows jumps to that batch and product.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Drawing.Printing
Namespace Global.StoreApp2425
Partial Public Class Production
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for a new entry. The three grids are bound to one empty DataSet, the Bty,
    ''' comm3 and cNo lists are refilled from the first column of each query, and the entry boxes
    ''' are set to 0 or empty. Any exception is swallowed with no message, so a failed query leaves
    ''' the later lists and boxes as they were.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            Dim m As Integer
            Dim r2 As Integer
            Dim r3 As Integer
            Dim ds As New DataSet
            dg1.DataSource = ds
            dg2.DataSource = ds
            dg3.DataSource = ds
            st = "select * from Brand order by commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            ' r holds the row count that Fill returns and bounds the loop; an empty table gives r
            ' = 0 and an empty list.
            r = adp.Fill(ds1, "cha")
            With Bty
                .Items.Clear()
                For m = 0 To r - 1
                    .Items.Add(ds1.Tables("cha").Rows(m)(0).ToString)
                Next
            End With
            st = "select distinct Commodity from Commo order by 1"
            ' The commodity list comes from cnLeg, while brands and batch IDs come from cn.
            adp = New OleDb.OleDbDataAdapter(st, cnLeg)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            With comm3
                .Items.Clear()
                For r2 = 0 To r - 1
                    .Items.Add(ds1.Tables("cha").Rows(r2)(0).ToString)
                Next
            End With
            st = "select  ID from ProcessMaster order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet()
            r = adp.Fill(ds1, "cha")
            With cNo
                .Items.Clear()
                For r3 = 0 To r - 1
                    .Items.Add(ds1.Tables("cha").Rows(r3)(0).ToString)
                Next
            End With

            ' Numeric boxes get the text "0" rather than an empty string, so later CDbl arithmetic
            ' on them reads zero instead of throwing.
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

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Btim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btim.TextChanged

    End Sub

    ''' <summary>
    ''' Refreshes the ID list each time the combo is clicked, narrowed to batches whose Type equals
    ''' the Bty text when one is chosen. The OleDb placeholder ? is positional, so the single
    ''' parameter added below fills it whatever name it is given.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.Click
        If Bty.Text = "" Then
            st = "select  ID from ProcessMaster order by ID"
        Else
            st = "select  ID from ProcessMaster where Type=? order by ID"
        End If
        adp = New OleDb.OleDbDataAdapter(st, cn)
        If Bty.Text <> "" Then adp.SelectCommand.Parameters.AddWithValue("Type", Bty.Text)
        ds1 = New DataSet()
        r = adp.Fill(ds1, "cha")
        Dim r3 As Integer
        With cNo
            .Items.Clear()
            For r3 = 0 To r - 1
                .Items.Add(ds1.Tables("cha").Rows(r3)(0).ToString)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Loads the batch whose ID is in cNo. The text must parse as a Long, and the invariant-culture
    ''' string of that number is what goes into each query, so only digits and a sign reach the SQL.
    ''' A non-numeric or missing ID shows a message and leaves every box unchanged.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            Dim idValue As Long
            If Not Long.TryParse(cNo.Text.Trim(), idValue) Then
                MsgBox(" Invalid ID.")
                Exit Sub
            End If
            Dim idText As String = idValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
            st = "select  * from ProcessMaster where ID=" & idText
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid ID.")
                Exit Sub
            End If
            ' Header boxes are read by column position in ProcessMaster, so reordering its columns
            ' would fill the wrong boxes; columns 12, 13 and 15 to 18 are not shown.
            cdat.Text = ds.Tables("cha").Rows(0)(1).ToString
            Bnam.Text = ds.Tables("cha").Rows(0)(2).ToString
            Bty.Text = ds.Tables("cha").Rows(0)(3).ToString
            Bshi.Text = ds.Tables("cha").Rows(0)(4).ToString
            Btim.Text = ds.Tables("cha").Rows(0)(5).ToString
            BqtLtr.Text = ds.Tables("cha").Rows(0)(6).ToString
            Bqt.Text = ds.Tables("cha").Rows(0)(7).ToString
            BfatP.Text = ds.Tables("cha").Rows(0)(8).ToString
            BsnfP.Text = ds.Tables("cha").Rows(0)(9).ToString
            BfatK.Text = ds.Tables("cha").Rows(0)(10).ToString
            BsnfK.Text = ds.Tables("cha").Rows(0)(11).ToString
            Brem.Text = ds.Tables("cha").Rows(0)(14).ToString


            ' Columns 19 and 20 may be absent or empty; either case shows 0 instead of failing the
            ' whole load.
            Try
                Bts.Text = ds.Tables("cha").Rows(0)(19).ToString
                If Bts.Text = "" Then Bts.Text = 0
            Catch ex As Exception
                Bts.Text = 0
            End Try
            Try
                BtsPer.Text = ds.Tables("cha").Rows(0)(20).ToString
                If BtsPer.Text = "" Then BtsPer.Text = 0
            Catch ex As Exception
                BtsPer.Text = 0
            End Try
            ' Order matters: dispItem sets Rfat and Rsnf, which dispItemOther subtracts from its
            ' own totals right after.
            st = "select ID,Commodity,sum(Qty) as QtyKg, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem " & _
                " where  ID=" & idText & " group by ID,Commodity order by 1"
            dispItem(st)
            st = "select ID, Commodity, QtyKg, KgFat, KgSnf  " & _
                 " from Production where Id=" & idText
            dispItemOther(st)
            st = "select * from Production where Id=" & idText
            dispItemProduct(st)

            ' Only the first ProductionByMilk row is used; with none, wstLtr and stack fall back
            ' to 0 and empty.
            st = "select * from ProductionByMilk where Id=" & idText
            Dim ds3 As New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds3, "cha")
            If r <> 0 Then
                wstLtr.Text = ds3.Tables("cha").Rows(0)(2).ToString
                stack.Text = ds3.Tables("cha").Rows(0)(6).ToString
            Else
                wstLtr.Text = 0
                stack.Text = ""
            End If
        Catch ex As Exception
            ' Errors that dispItem or dispItemProduct do not catch also end up here, and boxes
            ' filled before the failure keep their new values.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Binds dg2 to the grouped ProcessItem query and totals its fourth and fifth columns into Rfat
    ''' and Rsnf. Each cell is added as a string, which Visual Basic converts to Double; a null or
    ''' non-numeric cell throws, and with no local handler the error goes to the caller. Setting the
    ''' widths needs at least five columns.
    ''' </summary>
    Sub dispItem(ByVal ss As String)
        ds = New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns.Item(0).Width = 50
        dg2.Columns.Item(1).Width = 100
        dg2.Columns.Item(2).Width = 60
        dg2.Columns.Item(3).Width = 60
        dg2.Columns.Item(4).Width = 60

        Dim r1 As Integer
        Dim Fat As Double = 0
        Dim Snf As Double = 0
        With ds.Tables("mat_req")
            For r1 = 0 To r - 1
                Fat = Fat + .Rows(r1)(3).ToString
                Snf = Snf + .Rows(r1)(4).ToString
            Next
        End With
        ' Example: FatKg sums of 3.2 and 1.85 give Rfat "5.05".
        Rfat.Text = Format(Fat, "0.00")
        Rsnf.Text = Format(Snf, "0.00")
    End Sub
    ''' <summary>
    ''' Binds dg3 to the Production rows and totals the fat and SNF columns the same way as
    ''' dispItem, but with its own DataSet and its own error handling.
    ''' </summary>
    Sub dispItemOther(ByVal ss As String)
        ' Failures are reported, and the four total boxes are cleared.
        Try
            Dim r1 As Integer
            Dim Fat As Double = 0
            Dim Snf As Double = 0
            Dim dsOther As New DataSet
            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(dsOther, "mat_req")
            co3.Text = r
            dg3.DataSource = dsOther
            dg3.DataMember = "mat_req"
            dg3.Columns.Item(0).Width = 50
            dg3.Columns.Item(1).Width = 100
            dg3.Columns.Item(2).Width = 60
            dg3.Columns.Item(3).Width = 60
            dg3.Columns.Item(4).Width = 60

            With dsOther.Tables("mat_req")
                For r1 = 0 To r - 1
                    Fat = Fat + .Rows(r1)(3).ToString
                    Snf = Snf + .Rows(r1)(4).ToString
                Next
            End With
            Pfat.Text = Format(Fat, "0.00")
            Psnf.Text = Format(Snf, "0.00")
            ' The box texts convert back to Double for the subtraction; with Pfat "12.50" and Rfat
            ' "10.00", Dfat becomes "2.50". A non-numeric Rfat throws and clears all four boxes.
            Dfat.Text = Format(Pfat.Text - Rfat.Text, "0.00")
            Dsnf.Text = Format(Psnf.Text - Rsnf.Text, "0.00")
        Catch ex As Exception
            Pfat.Text = ""
            Psnf.Text = ""
            Dfat.Text = ""
            Dsnf.Text = ""
            MsgBox(" Production Error" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Binds dg1 to the full Production rows of the batch and sums column index 4 into woQty; that
    ''' is the cell the double-click copies into qt3. The local ds1 hides the shared field, so this
    ''' call does not replace the shared dataset.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)
        Dim ds1 As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "cha")
        co.Text = r
        dg1.DataSource = ds1
        dg1.DataMember = "cha"

        Dim r1 As Integer
        Dim Wt As Double = 0
        With ds1.Tables("cha")
            For r1 = 0 To r - 1
                Wt = Wt + .Rows(r1)(4).ToString
            Next
        End With
        woQty.Text = Format(Wt, "0.00")
    End Sub

    ''' <summary>
    ''' Binds dg1 to any listing query and puts its row count in co; woQty and the other totals are
    ''' left as they were.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, _
      ByVal e As DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' RowIndex -1 is the header. The last row is refused as well, since it is the new-row
            ' line when the grid allows adding rows.
            If (e.RowIndex < 0) Or (e.RowIndex = dg1.RowCount - 1) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Rows of the Period and itemBase lists (ProcessMaster joined with Production) are
            ' not in the Production layout: their batch is loaded, which binds dg1 to its
            ' Production rows, and the row of the same product is read from there.
            If dg1.Columns.Contains("BatchName") Then
                Dim prod As String = dg1.Rows(e.RowIndex).Cells("Commodity").Value.ToString
                cNo.Text = dg1.Rows(e.RowIndex).Cells("ID").Value.ToString
                ' Setting a listed ID that is not already selected loads the batch; otherwise
                ' it is loaded here.
                If dg1.Columns.Contains("BatchName") Then cNo_SelectedIndexChanged(cNo, e)
                ' The match uses the second cell, Commodity in the Production layout, and the
                ' recursive call with that row takes the copy branch below. If no row matches,
                ' nothing is copied.
                For Each row As DataGridViewRow In dg1.Rows
                    If prod.Equals(row.Cells(1).Value) Then dg1_CellDoubleClick(sender, New DataGridViewCellEventArgs(1, row.Index)) : Exit Sub
                Next
                Exit Sub
            End If
            ' Cell positions follow the Production layout that dispItemProduct binds. The first
            ' failing cell stops the copy with a message and leaves the remaining boxes unchanged.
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
            ' Column 14 is optional: a missing or empty cell sets Pts to 0 instead of stopping the
            ' copy.
            Try
                Pts.Text = dg1.Rows(e.RowIndex).Cells(14).Value
                If Pts.Text = "" Then Pts.Text = 0
            Catch ex As Exception
                Pts.Text = 0
            End Try
        Catch ex1 As Exception
            MsgBox("Improper Data" & ex1.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fat kilograms are the fat percentage of the quantity: Bqt 1000 and BfatP 4.5 give BfatK
    ''' 45.00. A non-numeric box leaves BfatK as it was.
    ''' </summary>
    Private Sub BfatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try
            BfatK.Text = Format(CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub

    ''' <summary>
    ''' Same rule for SNF: Bqt 1000 and BsnfP 8.5 give BsnfK 85.00.
    ''' </summary>
    Private Sub BsnfP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format(CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub

    ''' <summary>
    ''' Lists the batches in the dp1 to dp2 date range that contain the selected product.
    ''' Apostrophes in the product name are doubled so it stays one SQL string literal. The picker
    ''' texts go in as text for cdate to parse.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If comm3.Text = "" Then
            MsgBox("Product not Selected.")
            Exit Sub
        End If
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ProcessMaster m, Production i " & _
             " where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & _
             "') and  Commodity='" & Replace(comm3.Text, "'", "''") & "' and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Same listing as itemBase_Click but for every product in the date range, so one batch can
    ''' appear once per Production row.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ProcessMaster m, Production i " & _
             " where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & _
             "') and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Steps cNo back one entry in its list. Nothing happens when the text is empty, is not in the
    ''' list (IndexOf gives -1) or is already the first entry. Setting Text to a listed item selects
    ''' it, which loads that batch.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim i As Integer
        Dim j As String = cNo.Text
        If j = "" Or cNo.Items.Count = 0 Then Exit Sub
        i = cNo.Items.IndexOf(cNo.Text)
        If i < 1 Then Exit Sub
        i = i - 1
        cNo.Text = cNo.Items(i)
    End Sub

    ''' <summary>
    ''' Steps cNo forward one entry. An empty text starts at the first entry, and text not in the
    ''' list gives IndexOf -1, so it also moves to entry 0. At the last entry nothing happens.
    ''' Example: with three IDs and the second shown, the third is selected.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i As Integer = 0
        Dim j As String = cNo.Text
        If cNo.Items.Count = 0 Then Exit Sub

        If j = "" Then
            i = 0
        Else
            i = cNo.Items.IndexOf(cNo.Text)
            If i = cNo.Items.Count - 1 Then Exit Sub
            i = i + 1
        End If
        cNo.Text = cNo.Items(i)
    End Sub
End Class
End Namespace
