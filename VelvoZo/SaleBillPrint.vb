''' <summary>
''' Report class bound to the SaleBillPrint.rpt layout.
''' </summary>
Public Class SaleBillPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleBillPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
