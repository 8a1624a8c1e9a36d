''' <summary>
''' Report class bound to the PurRegDetailWheat.rpt layout.
''' </summary>
Public Class PurRegDetailWheat
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurRegDetailWheat.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
