''' <summary>
''' Report class bound to the SaleDeliverySlipMilk.rpt layout.
''' </summary>
Public Class SaleDeliverySlipMilk
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleDeliverySlipMilk.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
