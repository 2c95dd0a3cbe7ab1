''' <summary>
''' Exposes SecondReport as a Crystal Reports cached report source, building a new report for each
''' CreateReport call. Every property setter discards its value, so the timeout stays at the library
''' default, caching stays on, database logon info is never shared, and no custom cache key is
''' supplied.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public NotInheritable Class CachedReportSource3
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

#Region " ICachedReport Explicit Interface Implementation"
    ' Implementing ICachedReport interface
    Public Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New SecondReport
        ' Gives the new report this component's site, which is Nothing when the component is not
        ' hosted in a container.
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

#End Region

#Region " ICachedReportSource Implementation code "
    Public Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Each request, whatever its contents, gets Nothing here, so no customized key is ever
        ' returned.
        key = Nothing
        Return key
    End Function

#Region " CachedReportSource Properties "
    ' Implementing ICachedReport interface
    Public Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Assigning CacheTimeOut has no effect, because the getter always returns this
            ' constant.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
        End Set
    End Property

    ' Implementing ICachedReport interface
    Public Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    ' Implementing ICachedReport interface
    Public Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

#End Region

#End Region

End Class
