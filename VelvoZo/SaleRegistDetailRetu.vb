''' <summary>
''' Report class bound to the SaleRegistDetailRetu.rpt layout.
''' </summary>
Public Class SaleRegistDetailRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleRegistDetailRetu.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
