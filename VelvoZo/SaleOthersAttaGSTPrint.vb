''' <summary>
''' Report class bound to the SaleOthersAttaGSTPrint.rpt layout.
''' </summary>
Public Class SaleOthersAttaGSTPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleOthersAttaGSTPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
