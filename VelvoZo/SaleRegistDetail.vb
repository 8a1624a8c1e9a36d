''' <summary>
''' Report class bound to the SaleRegistDetail.rpt layout.
''' </summary>
Public Class SaleRegistDetail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleRegistDetail.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
