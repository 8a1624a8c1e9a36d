''' <summary>
''' Report class bound to the StockALLNewDateBag.rpt layout.
''' </summary>
Public Class StockALLNewDateBag
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLNewDateBag.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
