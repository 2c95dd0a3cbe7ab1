' Supplies FirstReport documents to the Crystal Reports cache through ICachedReport, with settings
' fixed in code. Each setter discards its value, so callers cannot change caching at run time. The
' cache calls CreateReport when it needs a new report instance.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public NotInheritable Class CachedReportSource2
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The setter ignores its input, so this report is always offered for caching.
    ''' </summary>
    Public Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached copies of this report do not share database logon information.
    ''' </summary>
    Public Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property

    Public Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing here
        End Set
    End Property

    Public Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New FirstReport()
        ' Passing the Site on gives the new report the same container services as this component.
        report.Site = Me.Site
        Return report
    End Function

    Public Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing adds no custom key, so caching relies on the framework's own key.
        Dim key As String = Nothing
        Return key
    End Function
End Class
