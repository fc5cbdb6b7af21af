''' <summary>
''' Hands crptSalesPricingReport to Crystal Reports through the ICachedReport contract, declaring it
''' cacheable under the library's default timeout without shared database logon. Only CreateReport
''' does real work: every call builds a new report document and gives it this component's site,
''' keeping no reference to it.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrptSalesPricingReport
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' The setter ignores its value, like those of the other two properties, so assignments never
    ''' change what the getters return.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Does nothing
        End Set
    End Property


    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Does nothing
        End Set

    End Property
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' Does nothing
        End Set

    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim retVal As crptSalesPricingReport = New crptSalesPricingReport
        ' Me.Site is Nothing until this component is sited in a container.
        CType(retVal, CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site
        Return retVal
    End Function

    ''' <summary>
    ''' The request argument is never read; the method returns Nothing whatever request arrives.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The key used is the default caching key
        Dim key As String = Nothing

        Return key
    End Function

End Class
