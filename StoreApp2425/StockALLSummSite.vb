Namespace Global.StoreApp2425
''' <summary>
''' Report class bound to the StockALLSummSite.rpt layout.
''' </summary>
Public Class StockALLSummSite
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "StockALLSummSite.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
End Namespace
