''' <summary>
''' Report class bound to the StockALLNew.rpt layout.
''' </summary>
Public Class StockALLNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLNew.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
