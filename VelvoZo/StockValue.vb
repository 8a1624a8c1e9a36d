''' <summary>
''' Report class bound to the StockValue.rpt layout.
''' </summary>
Public Class StockValue
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockValue.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
