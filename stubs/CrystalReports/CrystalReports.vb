' Stand-in for Crystal Reports (a report renderer that can't be had here). Only the members the
' code calls: a report keeps the rows SetDataSource is given, PrintToPrinter has no printer and
' does nothing, and CrystalReportViewer is a plain control that shows the rows of the report set
' as its ReportSource in a grid. The .rpt layouts are not rendered.
Imports System.ComponentModel

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class Section
    End Class

    Public Class Sections
        Private ReadOnly items As New List(Of Section)
        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While items.Count <= index
                    items.Add(New Section)
                End While
                Return items(index)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class ReportDocument
        Inherits Component
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        ''' <summary>The rows the report was given; the viewer shows them.</summary>
        Public Property DataSource As Object

        Public Sub SetDataSource(ByVal data As Object)
            DataSource = data
        End Sub

        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class
End Namespace

Namespace Global.CrystalDecisions.Shared
    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits DataGridView
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String
        Private source As Object

        Public Sub New()
            Me.ReadOnly = True
            AllowUserToAddRows = False
        End Sub

        ''' <summary>The report to show: its rows fill the grid.</summary>
        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim rpt = TryCast(value, Global.CrystalDecisions.CrystalReports.Engine.ReportDocument)
                DataSource = If(rpt Is Nothing, Nothing, rpt.DataSource)
            End Set
        End Property
    End Class
End Namespace
