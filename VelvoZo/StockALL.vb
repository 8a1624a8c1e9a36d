''' <summary>
''' Report class bound to the StockALL.rpt layout.
''' </summary>
Public Class StockALL
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALL.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
