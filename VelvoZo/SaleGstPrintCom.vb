''' <summary>
''' Report class bound to the SaleGstPrintCom.rpt layout.
''' </summary>
Public Class SaleGstPrintCom
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleGstPrintCom.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
