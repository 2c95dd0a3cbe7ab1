''' <summary>
''' Provides SevenSectionReport instances to Crystal Reports as a cacheable report source. The
''' engine calls CreateReport for a new report that shares this component's Site. It also reads the
''' fixed cache settings: caching is enabled, database logon details are not shared, and entries
''' expire after the library's default timeout.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public NotInheritable Class SevenSectionReportSource
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each cache property returns a fixed value, and its setter ignores the value passed in, so
    ''' callers cannot change these settings.
    ''' </summary>
    Public Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing here
        End Set
    End Property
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
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property
    Public Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As SevenSectionReport
        rpt = New SevenSectionReport
        ' Gives the new report this component's Site so both belong to the same container. Site is
        ' Nothing when the source was created outside a container.
        rpt.Site = Site

        Return rpt
    End Function
    Public Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The default key is the rpt filename (and path in some cases);
        ' returning Nothing uses the default key to look up the cache.
        key = Nothing
        Return key

    End Function

End Class
