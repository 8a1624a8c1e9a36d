''' <summary>
''' Report class bound to the PurchaseDuePrint.rpt layout.
''' </summary>
Public Class PurchaseDuePrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurchaseDuePrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
