''' <summary>
''' Report class bound to the DueRecPrintSumm.rpt layout.
''' </summary>
Public Class DueRecPrintSumm
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DueRecPrintSumm.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
