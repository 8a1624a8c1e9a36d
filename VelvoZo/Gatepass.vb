''' <summary>
''' Report class bound to the Gatepass.rpt layout.
''' </summary>
Public Class Gatepass
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Gatepass.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
