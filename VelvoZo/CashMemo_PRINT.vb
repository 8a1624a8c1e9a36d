Imports System.Data.OleDb
''' <summary>
''' The cash-memo window: runs stPrint and shows its rows in the memo report chosen by Type
''' (salebill, salebillNew, salebillRetu); PrintFlag tells a sale (1) from a return (2).
''' </summary>
Public Class CashMemo_PRINT
    Inherits System.Windows.Forms.Form
    Friend WithEvents CRV1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Cash Memo"
        Size = New System.Drawing.Size(868, 600)
        Controls.Add(CRV1)
    End Sub

    Private Sub CashMemo_PRINT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            adp = New OleDbDataAdapter(stPrint, cn)
            pds = New DataSet
            r = adp.Fill(pds, "INV")
            Dim cr6 As CrystalDecisions.CrystalReports.Engine.ReportClass
            If PrintFlag = 2 Or Type = "salebillRetu" Then
                cr6 = New SaleBillPrint
            ElseIf Type = "salebillNew" Then
                cr6 = New SaleBillInvoiceMnew
            Else
                cr6 = New SaleBillInvoiceMulti
            End If
            cr6.SetDataSource(pds.Tables("INV"))
            CRV1.ReportSource = cr6
        Catch ex As Exception
            MsgBox(" Database error:" + ex.ToString)
        End Try
    End Sub
End Class
