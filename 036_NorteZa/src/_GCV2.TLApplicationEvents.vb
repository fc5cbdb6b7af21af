'''  <summary>
'''       Summary of Cachedcrpt_OutstandingInvoices_t.
'''  </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcrpt_OutstandingInvoices_t
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Each call builds a new report instance. Nothing here keeps or hands back an earlier one, so
    ''' callers never share a document through this method.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crpt_OutstandingInvoices_t
        rpt = New crpt_OutstandingInvoices_t
        ' The report takes this component's site so that it sits in the same container. When the
        ' component is not sited, this copies Nothing and the report stays unsited too.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing leaves key generation to the library. The request argument is never
        ' read, so no parameter or user value from it goes into a key here.
        Dim key As String = Nothing

        ' The default behavior is to let the ReportClientDocument
        ' generate a key for you.
        ' * To prevent caching/reuse, return a Guid or
        ' Guid + SessionID string.
        ' * To allow caching/reuse, be sure to return a
        ' key that takes into account any and all
        ' informaiton that differentiates one report
        ' instance from another.
        ' Examples of what to consider:
        '      * Are you using parameter fields in
        '        your report?  If so, do they affect
        '        the data in your report?  If so,
        '        make sure that they are used to
        '        generate the key.
        '      * Are you showing only partial
        '        data based on the current user's
        '        AuthorizationToken, or ID?
        Return key
    End Function

    ''' <summary>
    ''' The getter always returns True and the setter throws its value away. Assigning False
    ''' therefore leaves caching on.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always False. The setter is empty, so logon details are never shared through this property,
    ''' whatever a caller assigns.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always the library's default timeout. A value given to the setter is dropped, and the next
    ''' read returns the default again.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property
End Class
'''  <summary>
'''       Summary of Cachedcrpt_OutstandingInvoices_withDetails.
'''  </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcrpt_OutstandingInvoices_withDetails
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' This works like the other wrappers. It returns a new crpt_OutstandingInvoices_withDetails on
    ''' each call, sited like this component.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crpt_OutstandingInvoices_withDetails
        rpt = New crpt_OutstandingInvoices_withDetails
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' This returns Nothing and never reads the request, so the library makes the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The default behavior is to let the ReportClientDocument
        ' generate a key for you.
        ' * To prevent caching/reuse, return a Guid or
        ' Guid + SessionID string.
        ' * To allow caching/reuse, be sure to return a
        ' key that takes into account any and all
        ' informaiton that differentiates one report
        ' instance from another.
        ' Examples of what to consider:
        '      * Are you using parameter fields in
        '        your report?  If so, do they affect
        '        the data in your report?  If so,
        '        make sure that they are used to
        '        generate the key.
        '      * Are you showing only partial
        '        data based on the current user's
        '        AuthorizationToken, or ID?
        Return key
    End Function

    ''' <summary>
    ''' Fixed at True; assignments have no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at the library default; assignments have no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property
End Class
'''  <summary>
'''       Summary of Cachedcrpt_OutstandingInvoices_withDetails_t.
'''  </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcrpt_OutstandingInvoices_withDetails_t
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' This returns a new crpt_OutstandingInvoices_withDetails_t on each call, sited like this
    ''' component.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crpt_OutstandingInvoices_withDetails_t
        rpt = New crpt_OutstandingInvoices_withDetails_t
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' This returns Nothing and never reads the request, so the library makes the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The default behavior is to let the ReportClientDocument
        ' generate a key for you.
        ' * To prevent caching/reuse, return a Guid or
        ' Guid + SessionID string.
        ' * To allow caching/reuse, be sure to return a
        ' key that takes into account any and all
        ' informaiton that differentiates one report
        ' instance from another.
        ' Examples of what to consider:
        '      * Are you using parameter fields in
        '        your report?  If so, do they affect
        '        the data in your report?  If so,
        '        make sure that they are used to
        '        generate the key.
        '      * Are you showing only partial
        '        data based on the current user's
        '        AuthorizationToken, or ID?
        Return key
    End Function

    ''' <summary>
    ''' Fixed at True; assignments have no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at the library default; assignments have no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property
End Class
'''  <summary>
'''       Summary of CachedCrystal_Report_Example.
'''  </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCrystal_Report_Example
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' This returns a new Crystal_Report_Example on each call, sited like this component.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As Crystal_Report_Example
        rpt = New Crystal_Report_Example
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' This returns Nothing and never reads the request, so the library makes the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The default behavior is to let the ReportClientDocument
        ' generate a key for you.
        ' * To prevent caching/reuse, return a Guid or
        ' Guid + SessionID string.
        ' * To allow caching/reuse, be sure to return a
        ' key that takes into account any and all
        ' informaiton that differentiates one report
        ' instance from another.
        ' Examples of what to consider:
        '      * Are you using parameter fields in
        '        your report?  If so, do they affect
        '        the data in your report?  If so,
        '        make sure that they are used to
        '        generate the key.
        '      * Are you showing only partial
        '        data based on the current user's
        '        AuthorizationToken, or ID?
        Return key
    End Function

    ''' <summary>
    ''' Fixed at True; assignments have no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at the library default; assignments have no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property
End Class
'''  <summary>
'''       Summary of CachedcrptEmployeesList.
'''  </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcrptEmployeesList
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' This returns a new crptEmployeesList on each call, sited like this component.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crptEmployeesList
        rpt = New crptEmployeesList
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' This returns Nothing and never reads the request, so the library makes the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The default behavior is to let the ReportClientDocument
        ' generate a key for you.
        ' * To prevent caching/reuse, return a Guid or
        ' Guid + SessionID string.
        ' * To allow caching/reuse, be sure to return a
        ' key that takes into account any and all
        ' informaiton that differentiates one report
        ' instance from another.
        ' Examples of what to consider:
        '      * Are you using parameter fields in
        '        your report?  If so, do they affect
        '        the data in your report?  If so,
        '        make sure that they are used to
        '        generate the key.
        '      * Are you showing only partial
        '        data based on the current user's
        '        AuthorizationToken, or ID?
        Return key
    End Function

    ''' <summary>
    ''' Fixed at True; assignments have no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at the library default; assignments have no effect.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property
End Class
