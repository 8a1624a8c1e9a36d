''' <summary>
''' Report class bound to the PurchasePaddyPay.rpt layout.
''' </summary>
Public Class PurchasePaddyPay
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchasePaddyPay.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
