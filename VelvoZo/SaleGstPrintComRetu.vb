''' <summary>
''' Report class bound to the SaleGstPrintComRetu.rpt layout.
''' </summary>
Public Class SaleGstPrintComRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleGstPrintComRetu.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
