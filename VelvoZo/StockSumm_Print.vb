''' <summary>
''' Report class bound to the StockSumm_Print.rpt layout.
''' </summary>
Public Class StockSumm_Print
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockSumm_Print.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
