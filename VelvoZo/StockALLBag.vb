''' <summary>
''' Report class bound to the StockALLBag.rpt layout.
''' </summary>
Public Class StockALLBag
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLBag.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
