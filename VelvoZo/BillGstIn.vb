''' <summary>
''' Report class bound to the BillGstIn.rpt layout.
''' </summary>
Public Class BillGstIn
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BillGstIn.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
