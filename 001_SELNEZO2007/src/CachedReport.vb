' Supplies a Crystal Reports cached report with fixed settings: caching is always on, database
' logon info is never shared, and the timeout is CachedReportConstants.DEFAULT_TIMEOUT. The
' setters discard their values. Each CreateReport call builds a new ReportLayout on this
' component's site.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public NotInheritable Class CachedReport
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' These attributes hide the property from the property grid and keep it out of designer
    ''' serialization.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The setter ignores any assigned value, so reading it after a set still gives True.
            Return True
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            'do nothing
        End Set
    End Property

    <Browsable(False), _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            'do nothing
        End Set
    End Property

    ''' <summary>
    ''' This method is called to create ReportDocument.
    ''' </summary>
    Public Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As ReportLayout = New ReportLayout()
        ' The new report shares this component's site and so sees the same container services.
        report.Site = Me.Site
        Return report
    End Function

    Public Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The key is Nothing for every request, so request details never change it.
        Dim key As String = Nothing
        Return key
    End Function
End Class
