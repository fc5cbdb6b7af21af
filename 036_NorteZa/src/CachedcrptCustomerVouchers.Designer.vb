Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedcrptCustomerVouchers
  Inherits Component
  Implements ICachedReport

  Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
    Dim tmpReport As New crptCustomerVouchers()
    tmpReport.Site = Site
    Return tmpReport
  End Function

  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
    Dim key As String = Nothing

    Return key
  End Function

  Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
    Get
      Return True
    End Get
    Set(value As Boolean)
      'Do nothing.  Caching should always be turned on for this report.
    End Set
  End Property

  Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
    Get
      Return False
    End Get
    Set(value As Boolean)
      'Do nothing.  Database login info is not shared
    End Set
  End Property

  Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
    Get
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(value As TimeSpan)
      'Do nothing.  Timeout uses the default time.
    End Set
  End Property
End Class
