''' <summary>
''' Report class bound to the DuePayPrint.rpt layout.
''' </summary>
Public Class DuePayPrint
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "DuePayPrint.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
