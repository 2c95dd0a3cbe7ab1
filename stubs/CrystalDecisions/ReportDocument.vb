' Stand-in for the CrystalDecisions report renderer, which can't be had here. It renders no report
' layout: a report document only keeps the data handed to it, and the viewer shows that data in a grid.
' Only the members that SELNEZO2007 calls are here.

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Sections As New List(Of Section)
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public ReadOnly ReportDefinition As New ReportDefinition
        Private _dataSource As Object

        ''' <summary>The data the report shows; the viewer binds its grid to it.</summary>
        Public ReadOnly Property DataSource() As Object
            Get
                Return _dataSource
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataSource As Object)
            _dataSource = dataSource
        End Sub

        ''' <summary>There is no renderer, so nothing is sent to a printer.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
        End Sub

        ''' <summary>Lets go of the data handed to the report.</summary>
        Public Sub Close()
            _dataSource = Nothing
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(2)
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Shows the data of its report source in a read-only grid.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}
        Private _reportSource As Object

        Public Sub New()
            Controls.Add(Grid)
        End Sub

        Public Property ActiveViewIndex() As Integer
        Public Property SelectionFormula() As String
        Public Property ViewTimeSelectionFormula() As String
        Public Property ShowExportButton() As Boolean
        Public Property ShowPrintButton() As Boolean

        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(ByVal value As Object)
                _reportSource = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            Dim report As Object = _reportSource
            If TypeOf report Is CrystalDecisions.ReportSource.ICachedReport Then
                report = DirectCast(report, CrystalDecisions.ReportSource.ICachedReport).CreateReport()
            End If
            If TypeOf report Is CrystalDecisions.CrystalReports.Engine.ReportDocument Then
                Grid.DataSource = DirectCast(report, CrystalDecisions.CrystalReports.Engine.ReportDocument).DataSource
            Else
                Grid.DataSource = Nothing
            End If
        End Sub
    End Class

End Namespace
