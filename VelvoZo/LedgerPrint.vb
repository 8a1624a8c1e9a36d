''' <summary>
''' Report class bound to the LedgerPrint.rpt layout.
''' </summary>
Public Class LedgerPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
