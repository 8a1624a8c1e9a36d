''' <summary>
''' Report class bound to the SalaryPrint.rpt layout.
''' </summary>
Public Class SalaryPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SalaryPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
