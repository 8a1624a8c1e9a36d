''' <summary>
''' Report class bound to the LedgerPrintNew2.rpt layout.
''' </summary>
Public Class LedgerPrintNew2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerPrintNew2.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
