''' <summary>
''' Report class bound to the LedgerItemBMC.rpt layout.
''' </summary>
Public Class LedgerItemBMC
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "LedgerItemBMC.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
