''' <summary>
''' Report class bound to the PurRegDetailWheatRetu.rpt layout.
''' </summary>
Public Class PurRegDetailWheatRetu
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PurRegDetailWheatRetu.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
