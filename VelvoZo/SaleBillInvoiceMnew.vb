''' <summary>
''' Report class bound to the SaleBillInvoiceMnew.rpt layout.
''' </summary>
Public Class SaleBillInvoiceMnew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleBillInvoiceMnew.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
