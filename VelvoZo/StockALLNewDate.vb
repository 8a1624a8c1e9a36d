''' <summary>
''' Report class bound to the StockALLNewDate.rpt layout.
''' </summary>
Public Class StockALLNewDate
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLNewDate.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
