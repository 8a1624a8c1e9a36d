''' <summary>
''' Report class bound to the SaleBillInvoiceMulti.rpt layout.
''' </summary>
Public Class SaleBillInvoiceMulti
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleBillInvoiceMulti.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
