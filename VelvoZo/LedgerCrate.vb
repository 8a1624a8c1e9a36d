''' <summary>
''' Report class bound to the LedgerCrate.rpt layout.
''' </summary>
Public Class LedgerCrate
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerCrate.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
