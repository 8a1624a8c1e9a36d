''' <summary>
''' Report class bound to the MilkEmptyCanPrint.rpt layout.
''' </summary>
Public Class MilkEmptyCanPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "MilkEmptyCanPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
