''' <summary>
''' Report class bound to the ExpenseReportPrint.rpt layout.
''' </summary>
Public Class ExpenseReportPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "ExpenseReportPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
