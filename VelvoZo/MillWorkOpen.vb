''' <summary>
''' Report class bound to the MillWorkOpen.rpt layout.
''' </summary>
Public Class MillWorkOpen
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MillWorkOpen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
