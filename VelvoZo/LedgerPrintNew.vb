''' <summary>
''' Report class bound to the LedgerPrintNew.rpt layout.
''' </summary>
Public Class LedgerPrintNew
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerPrintNew.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
