''' <summary>
''' Report class bound to the StockALLWheat.rpt layout.
''' </summary>
Public Class StockALLWheat
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLWheat.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
