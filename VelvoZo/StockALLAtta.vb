''' <summary>
''' Report class bound to the StockALLAtta.rpt layout.
''' </summary>
Public Class StockALLAtta
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLAtta.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
