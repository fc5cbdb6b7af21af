' Gives the Crystal Reports cache framework a factory for rptPettyCash documents, plus a fixed
' cache policy. Each CreateReport call returns a new report that carries this component's Site.
' The timeout, cacheability and logon-sharing properties return constants, and their empty setters
' ignore assignments. GetCustomizedCacheKey yields Nothing, so requests get no custom cache key.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptPettyCash
    Inherits Component
    Implements ICachedReport
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As System.String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function


    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As rptPettyCash = New rptPettyCash()
        ' Hands the new report the same site this component has, so both look up services through
        ' one container.
        report.Site = Site
        Return report
    End Function

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property
End Class
