' Drives a sales-return entry form over an OleDb connection. Each method reuses the shared query
' text, adapter, DataSet and row count, so every query replaces the previous result. Loading fills
' the commodity, party and driver pick lists and proposes the next return number. Starting a new
' return clears the fields before proposing a number again. Choosing a party fills in its address
' and mobile from the ledger.
Imports System.Data.OleDb
Partial Public Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

    Public WithEvents rou As System.Windows.Forms.ComboBox
    Public WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents Button13 As System.Windows.Forms.Button

    Private Sub CRATEReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs first so the return-number list and the proposed next number are set before the
        ' lookup lists load.
        cnew_Click(sender, e)
        ' Milling and WHEAT are left out of the commodity list.
        st = "select Commodity from commo where Commodity not in('Milling','WHEAT') order by Commodity"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        Dim m, n As Integer
        For m = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(m).Item(0).ToString)
        Next
        st = "select * from Ledger order by ucase(Lname)"
        st = "select * from Ledger  where  gname='Sundry Debtors' order by ucase(Lname)"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bNam.Items.Clear()

        For m = 0 To r - 1
            ' Column 1 of the ledger row is the name shown in the list, and the party lookup later
            ' matches it against Lname.
            bNam.Items.Add(ds1.Tables("cha").Rows(m).Item(1).ToString)
        Next
        st = "select * from Ledger  where  HeadType='Driver' order by ucase(Lname)"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dNam.Items.Clear()
        For n = 0 To r - 1
            dNam.Items.Add(ds1.Tables("cha").Rows(n).Item(1).ToString)
        Next
    End Sub

    Public Sub init()
        tno.Text = ""
        Tpc.Text = 0
        Tamt.Text = 0
        crt.Text = 0
        box.Text = 0
        pc.Text = 0
        mrp.Text = 0
        rat.Text = 0
        amt.Text = 0
        bas.Text = 0
        co2.Text = 0
        ' Binding both grids to a new DataSet with no tables empties them.
        Dim dset As New DataSet
        dg1.DataSource = dset
        dg2.DataSource = dset

        stat.Text = ""

        action.Text = ""

        bMob.Text = ""
        bAdd.Text = ""
        tno1.Text = ""
        dNam.Text = ""
        dMob.Text = ""
        hsn.Text = ""
        mrp.Text = "0"
        vno.Text = "0"
        tno.Text = ""
        comm.Text = ""
        rat.Text = "0"
    End Sub
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        st = "select  ReturnID from SaleMasterRetu order by ReturnID"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        Dim m, n As Integer
        For m = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(m).Item(0).ToString)
        Next

        ' MAX returns NULL when the table has no rows, which reads as an empty string and starts
        ' numbering at 1. Otherwise the highest ID plus one is used, so a maximum of 7 gives 8.
        st = "select max(ReturnID) from SaleMasterRetu"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            n = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = n
        End If

    End Sub

    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        saveMaster.Visible = True
        pur_gb1.Visible = False
        init()
        cnew_Click(sender, e)
    End Sub

    Private Sub bNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.SelectedIndexChanged
        Try
            st = "select * from Ledger where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            ' The name is passed as a parameter rather than joined into the SQL text.
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' A row count of zero means the typed name matches no ledger entry, so the address is
            ' cleared and the mobile is left as it was.
            If r = 0 Then
                MsgBox(" Invalid Party Data.")
                bAdd.Text = ""
                Exit Sub
            End If
            ' Columns 6 and 12 of the ledger row supply the address and the mobile number.
            bAdd.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
            bMob.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
