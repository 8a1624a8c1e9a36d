''' <summary>
''' Report class bound to the SaleGstPrint.rpt layout.
''' </summary>
Public Class SaleGstPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleGstPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
