''' <summary>
''' Report class bound to the PL.rpt layout.
''' </summary>
Public Class PL
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PL.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
