''' <summary>
''' Report class bound to the BSIncExpStatement.rpt layout.
''' </summary>
Public Class BSIncExpStatement
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BSIncExpStatement.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
