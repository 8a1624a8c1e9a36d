''' <summary>
''' Report class bound to the DailySheetPrint.rpt layout.
''' </summary>
Public Class DailySheetPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DailySheetPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
