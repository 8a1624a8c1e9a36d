''' <summary>
''' Report class bound to the LedgerPrintWheat.rpt layout.
''' </summary>
Public Class LedgerPrintWheat
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerPrintWheat.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
