''' <summary>
''' Report class bound to the SaleDeliverySlipNew.rpt layout.
''' </summary>
Public Class SaleDeliverySlipNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleDeliverySlipNew.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
