''' <summary>
''' Report class bound to the PaddyPurchase.rpt layout.
''' </summary>
Public Class PaddyPurchase
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PaddyPurchase.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
