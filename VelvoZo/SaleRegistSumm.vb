''' <summary>
''' Report class bound to the SaleRegistSumm.rpt layout.
''' </summary>
Public Class SaleRegistSumm
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleRegistSumm.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
