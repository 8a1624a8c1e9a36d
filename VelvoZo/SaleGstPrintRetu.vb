''' <summary>
''' Report class bound to the SaleGstPrintRetu.rpt layout.
''' </summary>
Public Class SaleGstPrintRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleGstPrintRetu.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
