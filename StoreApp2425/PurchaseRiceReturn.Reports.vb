' Builds report data for purchase returns and hands it to a report viewer, alongside Crystal
' report wrappers for three embedded report definitions. The ledger handler works out an opening
' balance for one party from entries dated before the From date. It then lists that period's
' entries with a running balance, attaches return details per voucher and writes the rows into
' WheatLedgerPrint. Another handler fills a grid with TCS-bearing returns, and a third joins
' return masters with their items into PurchasePrint, drops lines with no tax and adds party
' address and GST from Ledger. Both print handlers empty their table first and set stPrint and
' Type before showing RepotPRINT, and each Cached class creates a fresh instance of its matching
' report class.
Imports System.ComponentModel
Imports System.Data.OleDb
Namespace Global.StoreApp2425

Partial Public Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces a party ledger for the From–To dates in dp1 and dp2. It starts with an
    ''' opening-balance row, follows it with one row per ledger entry in the period and keeps a
    ''' running balance across them.
    ''' </summary>
    Private Sub newPrint_Click(sender As System.Object, e As System.EventArgs) Handles newPrint.Click
        ' These checks run before the Try block, so leaving here never reaches the Finally that
        ' closes the connection.
        If cBuy.Text = "" Then MsgBox("Empty Supplier.") : Exit Sub
        Dim LId As Integer
        ' A result of 0 is treated as an unknown ledger, and the handler stops before touching any
        ' table.
        LId = LedgerId(cBuy.Text)
        If LId = 0 Then MsgBox("Select Ledger Correctly.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The print table is emptied first, so every run shows only this party and this
            ' period.
            st = "delete from WheatLedgerPrint" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            Dim dsBal As New DataSet
            Dim bal, obal As Double
            obal = 0 : bal = 0
            Dim CrOrDr As String
            st = "select * from Ledger where LName=?"
            adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@LName", cBuy.Text)
            Dim dsCha As New DataSet : r = adp.Fill(dsCha, "cha")
            If r Then
                ' Column 7 of the Ledger row is read into CrOrDr, but CrOrDr is cleared further
                ' down before anything uses it.
                CrOrDr = dsCha.Tables("cha").Rows(0).Item(7).ToString
                ' When no Ledger row matches, obal and bal stay 0 and the opening balance comes
                ' only from earlier entries. Val turns non-numeric text into 0.
                obal = Val(dsCha.Tables("cha").Rows(0).Item(8).ToString)
                bal = Val(dsCha.Tables("cha").Rows(0).Item(9).ToString)
            End If

            dsBal = New DataSet
            ' The entry table is named after the ledger id, so LId 7 reads table L7. cdate makes
            ' the comparison run on dates rather than text, and only entries dated strictly before
            ' the From date count here.
            st = "SELECT * from L" & LId & " where cdate(vDate)< cdate(?)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            r = adp.Fill(dsBal, "INV")
            Dim dr, cr As Double
            dr = 0 : cr = 0
            For i As Integer = 0 To r - 1
                dr = dr + Val(dsBal.Tables("INV").Rows(i).Item(5).ToString)
                cr = cr + Val(dsBal.Tables("INV").Rows(i).Item(6).ToString)
            Next
            ' Ledger column 8 is added to the debit total and column 9 to the credit total before
            ' the net is taken.
            dr = dr + obal : cr = cr + bal
            bal = dr - cr
            CrOrDr = ""
            Dim drr, crr As Double
            crr = 0 : drr = 0
            ' Worked example: debits 500 and credits 200 give bal 300, so the row is marked Cr
            ' with crr 300 and drr 0. A bal of −300 gives Dr with drr 300, and a bal of exactly 0
            ' also falls to Dr, with both amounts 0.
            If bal > 0 Then
                CrOrDr = "Cr"
                crr = bal
            Else
                CrOrDr = "Dr"
                drr = Math.Abs(bal)
            End If

            ' Sorting by date and then by voucher number fixes the order in which the running
            ' balance accumulates.
            st = "SELECT * from L" & LId & " where cdate(vDate) between cdate(?) and cdate(?) order by cdate(vDate),vNo"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
            Dim ds As New DataSet
            Dim rw As Integer = adp.Fill(ds, "cha")
            ' Index 0 holds the opening-balance row and indices 1 to rw hold the period's entries,
            ' so later loops run from 0 to rw.
            Dim lg(rw + 1) As ledg
            lg(0) = New ledg
            ' The opening row has voucher 0 and the From date, and it carries the computed balance
            ' in fd5 or fd6 according to its sign.
            lg(0).fd0 = 0 : lg(0).fd1 = dp1.Text : lg(0).fd2 = CrOrDr : lg(0).fd3 = cBuy.Text
            lg(0).fd4 = CrOrDr : lg(0).fd5 = crr : lg(0).fd6 = drr : lg(0).fd7 = "Opening Balance"
            lg(0).fd8 = 0 : lg(0).fd9 = "" : lg(0).fd10 = 0 : lg(0).fd11 = 0
            For k As Integer = 0 To rw - 1
                lg(k + 1) = New ledg
                lg(k + 1).fd0 = ds.Tables("cha").Rows(k).Item(0).ToString
                lg(k + 1).fd1 = ds.Tables("cha").Rows(k).Item(1).ToString
                lg(k + 1).fd2 = ds.Tables("cha").Rows(k).Item(2).ToString
                lg(k + 1).fd3 = ds.Tables("cha").Rows(k).Item(3).ToString
                lg(k + 1).fd4 = ds.Tables("cha").Rows(k).Item(4).ToString
                ' Amounts are stored as text with three decimals, so 12.5 becomes "12.500". They
                ' are converted back to numbers when the balance is computed.
                lg(k + 1).fd5 = Format(Val(ds.Tables("cha").Rows(k).Item(5).ToString), "0.000")
                lg(k + 1).fd6 = Format(Val(ds.Tables("cha").Rows(k).Item(6).ToString), "0.000")
                lg(k + 1).fd7 = ds.Tables("cha").Rows(k).Item(7).ToString
                lg(k + 1).fd8 = 0
                ' Each entry's voucher number, taken from its column 0, is used to look up the
                ' matching return master.
                st = "select  * from PurchaseMasterRetu where VNo=" & lg(k + 1).fd0
                adp = New OleDbDataAdapter(st, cn)
                Dim dsChQty As New DataSet : Dim ch As Integer : ch = adp.Fill(dsChQty, "cha")
                ' A nonzero fill count counts as True. When a master is found, fd9 takes its
                ' column 4, and fd10 and fd11 both take its column 0; when none is found, they get
                ' an empty string and zeros.
                If ch Then lg(k + 1).fd9 = dsChQty.Tables("cha").Rows(0).Item(4).ToString : lg(k + 1).fd10 = dsChQty.Tables("cha").Rows(0).Item(0).ToString : lg(k + 1).fd11 = dsChQty.Tables("cha").Rows(0).Item(0).ToString _
                Else lg(k + 1).fd9 = "" : lg(k + 1).fd10 = 0 : lg(k + 1).fd11 = 0
            Next
            ' The running balance adds fd6 and subtracts fd5 at each row. With the opening Cr 300
            ' above, fd8 starts at −300, and a following entry with fd6 100 and fd5 0 brings it to
            ' −200.
            For i As Integer = 0 To rw
                If i = 0 Then lg(i).fd8 = lg(i).fd6 - lg(i).fd5 _
                Else lg(i).fd8 = CDbl(lg(i - 1).fd8) + lg(i).fd6 - lg(i).fd5
            Next

            For i As Integer = 0 To rw
                ' Numbers are joined into the SQL text while the four strings go through
                ' placeholders. OleDb binds ? markers by position, so the parameters below must be
                ' added in the same order as the markers appear.
                st = "INSERT INTO WheatLedgerPrint VALUES(?,?,''," & _
                "?," & lg(i).fd0 & ",?," & lg(i).fd10 & "," & lg(i).fd11 & "," & lg(i).fd5 & "," & _
                lg(i).fd6 & "," & lg(i).fd8 & ",'','','','')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@VDate", lg(i).fd1)
                cmd.Parameters.AddWithValue("@Party", cBuy.Text)
                cmd.Parameters.AddWithValue("@Narration", lg(i).fd7)
                cmd.Parameters.AddWithValue("@Buyer", lg(i).fd9)
                cmd.ExecuteNonQuery()
            Next

            ' Rows with neither a debit nor a credit are removed after insertion, and this can
            ' include the opening row when the balance is zero.
            st = "Delete FROM  WheatLedgerPrint WHERE Debit=0 and Credit=0" : cmd = New OleDbCommand(st, cn) : r = cmd.ExecuteNonQuery()

            ' With no WHERE clause, every remaining row gets the same period text.
            st = "Update WheatLedgerPrint set Note1=?"
            cmd = New OleDbCommand(st, cn) : cmd.Parameters.AddWithValue("@Note1", "Period: " & dp1.Text & " to " & dp2.Text) : r = cmd.ExecuteNonQuery()

            st = "select * from WheatLedgerPrint"
            ' The shared values are assigned before the viewer form is created; Show opens it
            ' without waiting, and the connection is closed in Finally straight after.
            stPrint = st
            Type = "WheatPartyLedger"
            Dim rp As New RepotPRINT : rp.Show()
        Catch ex As Exception
            ' Any failure in the steps above lands here. Rows already written to the print table
            ' stay there until the next run clears them.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists returns with a nonzero TCS between the two dates, ordered by return date, in the grid,
    ''' and shows how many rows were filled.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        ' The aliases rename ReturnId and Return_Date, so the grid shows them as Challan and
        ' ChallanDate.
        st = "select ReturnId as Challan,Return_Date as ChallanDate, InvNo, InvDate, Buyer, NetAmount, TCS" & _
        "   from PurchaseMasterRetu where TCS<>0 and  cdate(Return_Date) between cdate(?) and cdate(?)  order by cdate(Return_Date)"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
        dsDepo = New DataSet
        dg1.DataSource = dsDepo
        r = adp.Fill(dsDepo, "cha")
        co.Text = r
        ' The DataSource is set again and DataMember is chosen after the fill, so the grid binds
        ' to the filled "cha" table.
        dg1.DataSource = dsDepo
        dg1.DataMember = "cha"
    End Sub

    ''' <summary>
    ''' Builds a tax summary of purchase returns for the dates in dp1 and dp2 in PurchasePrint, one
    ''' row per return item, and then opens it in the report viewer.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from PurchasePrint" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            ' The INSERT has no column list, so, as in Access, the master columns and the item
            ' columns listed here fill PurchasePrint's columns of the same names. Each return item
            ' becomes one row.
            st = "insert into PurchasePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, CGSTAmt," & _
                " TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS " & _
                " from PurchaseItemRetu ii, PurchaseMasterRetu mm where cdate(Return_Date) between cdate(?) and cdate(?) AND mm.ReturnId=ii.ReturnId"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text)
            cmd.Parameters.AddWithValue("@ToDate", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Every row gets the same date-range text in Remark.
            st = "update PurchasePrint  set Remark=?" : cmd = New OleDbCommand(st, cn) : cmd.Parameters.AddWithValue("@Remark", dp1.Text & "  To  " & dp2.Text) : cmd.ExecuteNonQuery()
            ' Items whose CGST, SGST and IGST amounts are all zero are dropped, so only taxed
            ' lines reach the report.
            st = "delete from PurchasePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()

            ' This local r hides any wider r for the rest of the handler.
            st = "select * from Ledger" : adp = New OleDbDataAdapter(st, cn) : Dim dsLed As New DataSet : Dim r As Integer = adp.Fill(dsLed, "cha")
            Dim LName, LAdd, LGst As String
            ' The loop bound is evaluated once when the For starts, so assigning r inside the loop
            ' does not change how many ledgers are visited.
            For k As Integer = 0 To r - 1
                ' Ledger columns 1, 6 and 15 provide the name, the address and the GST number used
                ' in the update.
                LName = dsLed.Tables("cha").Rows(k).Item(1).ToString
                LAdd = dsLed.Tables("cha").Rows(k).Item(6).ToString
                LGst = dsLed.Tables("cha").Rows(k).Item(15).ToString
                ' One UPDATE is issued per ledger, and it fills VendorGST and BuyerAddress on
                ' every print row whose Buyer equals that ledger's name. Buyers with no matching
                ' ledger keep their existing values.
                st = "Update PurchasePrint set VendorGST=?,BuyerAddress=? where  Buyer=?" : cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@VendorGST", LGst)
                cmd.Parameters.AddWithValue("@BuyerAddress", LAdd)
                cmd.Parameters.AddWithValue("@Buyer", LName)
                r = cmd.ExecuteNonQuery()
            Next

            Type = "BillGstInComm"
            ' Rows reach the viewer ordered by invoice date, compared as dates, and then by
            ' invoice number.
            st = "Select * from PurchasePrint order by cdate(InvDate),InvNo"
            stPrint = st
            Dim Rp As New RepotPRINT : Rp.Show()
        Catch ex As Exception
            ' Any exception from the steps above shows this text together with the exception
            ' details.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class

''' <summary>
''' Typed wrapper for the embedded PurchDetail1.rpt definition. Its properties expose the report's
''' seven sections by index.
''' </summary>
Public Class PurchDetail1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The getter always returns a fixed name, and values passed to the setter are ignored, as in
    ''' the other property overrides.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "PurchDetail1.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' This resource name is qualified with the StoreApp2425 namespace, and the report is loaded
    ''' under it.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "StoreApp2425.PurchDetail1.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The Section properties follow the report's section order, so Section1 is index 0 and
            ' GroupFooterSection1 is index 4. Adding or removing sections in the .rpt shifts what
            ' each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

End Class

''' <summary>
''' Represents a cached version of the report.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPurchDetail1
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Factory component that gives report sources a fresh PurchDetail1 through ICachedReport.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets a value indicating whether the ReportDocument can be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Caching is always allowed, and the empty setter ignores any attempt to turn it off.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Returns False, so database logon information is not shared; the setter is empty here
            ' too.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CacheTimeOut value for the cached report, which determines when the report will expire from the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout is used, and the empty setter ignores assigned values.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates an instance of the ReportDocument object. 
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PurchDetail1
        rpt = New PurchDetail1
        ' The new report takes this component's Site, so it is hosted in the same container as the
        ' component.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Used by the CrystalReportViewer control to return a string to be used as the hashkey in the System.Web.Cache object.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing means no custom cache key is supplied.
        Dim key As String
        key = Nothing

        Return key
    End Function
End Class

''' <summary>
''' Typed wrapper for PurchDetail2.rpt. Unlike PurchDetail1, this report has five plain sections at
''' indices 0 to 4 and no group sections.
''' </summary>
Public Class PurchDetail2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchDetail2.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The namespace-qualified resource name used to load the embedded report.
            Return "StoreApp2425.PurchDetail2.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section1 to Section5 map to indices 0 to 4 of ReportDefinition.Sections in order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' Represents a cached version of the report.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPurchDetail2
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Factory for PurchDetail2. Its caching settings match CachedPurchDetail1.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets a value indicating whether the ReportDocument can be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon information is not shared, and the setter ignores values.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CacheTimeOut value for the cached report, which determines when the report will expire from the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates an instance of the ReportDocument object. 
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PurchDetail2
        rpt = New PurchDetail2
        ' The created report shares this component's Site.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Used by the CrystalReportViewer control to return a string to be used as the hashkey in the System.Web.Cache object.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Returns Nothing, so no custom cache key is supplied.
        key = Nothing

        Return key
    End Function
End Class

''' <summary>
''' Typed wrapper for PurchDetail3.rpt, with the same five-section layout as PurchDetail2.
''' </summary>
Public Class PurchDetail3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchDetail3.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Qualified resource name under which the embedded report is loaded.
            Return "StoreApp2425.PurchDetail3.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section indices 0 to 4 map to Section1 to Section5, so the properties depend on the
            ' report keeping that section order.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

''' <summary>
''' Represents a cached version of the report.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPurchDetail3
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Factory for PurchDetail3. It is always cacheable, does not share logon information and uses
    ''' the default timeout.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Gets or sets a value indicating whether the ReportDocument can be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the CacheTimeOut value for the cached report, which determines when the report will expire from the cache.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates an instance of the ReportDocument object. 
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As PurchDetail3
        rpt = New PurchDetail3
        ' Each call builds a new PurchDetail3 and hands it this component's Site.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Used by the CrystalReportViewer control to return a string to be used as the hashkey in the System.Web.Cache object.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' No custom key is supplied, and Nothing is returned.
        key = Nothing

        Return key
    End Function
End Class
End Namespace
