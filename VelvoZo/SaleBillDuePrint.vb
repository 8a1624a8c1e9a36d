''' <summary>
''' Report class bound to the SaleBillDuePrint.rpt layout.
''' </summary>
Public Class SaleBillDuePrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SaleBillDuePrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
