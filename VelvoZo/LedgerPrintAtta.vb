''' <summary>
''' Report class bound to the LedgerPrintAtta.rpt layout.
''' </summary>
Public Class LedgerPrintAtta
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerPrintAtta.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
