''' <summary>
''' Supplies crpt_CustomerPreviousBalances reports to the Crystal Reports caching layer through
''' ICachedReport. The layer reads three fixed settings: caching is on, database logon details are
''' not shared, and the timeout is the library default. It calls CreateReport whenever it needs a
''' fresh document.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_CustomerPreviousBalances
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' The setters of this property and the next two ignore the assigned value, so their getters
    ''' always return the fixed values.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a separate document instead of reusing an earlier one.
        Dim document As crpt_CustomerPreviousBalances = New crpt_CustomerPreviousBalances()
        ' The new report gets this component's Site through its ReportDocument type, or Nothing if
        ' the component has no site.
        CType(document,Global.CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site
        Return document
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' The request is ignored and Nothing is returned, so no request-specific cache key is
        ' supplied.
        Dim key As String = Nothing
        Return key
    End Function
End Class
