''' <summary>
''' Report class bound to the DueRecPrint.rpt layout.
''' </summary>
Public Class DueRecPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DueRecPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
