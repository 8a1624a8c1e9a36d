''' <summary>
''' Report class bound to the BillGstInComm.rpt layout.
''' </summary>
Public Class BillGstInComm
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BillGstInComm.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
