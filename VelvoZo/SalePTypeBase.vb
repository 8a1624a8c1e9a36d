''' <summary>
''' Report class bound to the SalePTypeBase.rpt layout.
''' </summary>
Public Class SalePTypeBase
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "SalePTypeBase.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
