''' <summary>
''' Report class bound to the DuePayPrintSumm.rpt layout.
''' </summary>
Public Class DuePayPrintSumm
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DuePayPrintSumm.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
