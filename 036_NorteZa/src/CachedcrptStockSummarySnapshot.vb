''' <summary>
''' Lets the viewer create and cache crptStockSummarySnapshot. The toolbox icon is the "report.bmp"
''' resource found beside ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrptStockSummarySnapshot
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        '
        ' GetCustomizedCacheKey can be used to customize the key generated for identifying a
        ' cached report page. If you don't want to cache multiple copies of the same report,
        ' you may want to set the key to a constant string.  For example, return "MyReportKey".
        '
        ' Note: Do NOT use Page or Session in this function if you plan to
        ' export the cached report.
        Dim key As String
        ' Nothing supplies no custom key, so cached pages use the key the viewer generates.
        key = Nothing
        Return key
    End Function
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crptStockSummarySnapshot
        rpt = New crptStockSummarySnapshot
        ' Each call builds a fresh report that shares this component's Site.
        rpt.Site = Site
        Return rpt
    End Function
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Always True, and assigned values are discarded.
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            ' Database logon info is not shared between cached copies.
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout is the library default, and the setter discards assignments.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property
End Class
