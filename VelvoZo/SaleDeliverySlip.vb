''' <summary>
''' Report class bound to the SaleDeliverySlip.rpt layout.
''' </summary>
Public Class SaleDeliverySlip
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleDeliverySlip.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
