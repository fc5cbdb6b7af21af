' Wraps crptStockbyExpiryDate as an ICachedReport component for a Crystal caching report source.
' The properties give fixed caching answers, and CreateReport returns a newly constructed report
' carrying this component's Site. All members are Overridable, so a subclass can change any of
' these settings.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions),"report.bmp")> _
Public Class CachedcrptStockbyExpiryDate
    Inherits Component
    Implements ICachedReport


#Region " Constructor "
    Public Sub New()
        MyBase.New
    End Sub
#End Region

#Region " ICachedReport Methods "

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Always reads False. The empty setter ignores whatever value is assigned.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As ReportDocument

        ' A new report is created on each call, so instances are never reused from here.
        rptDoc = New crptStockbyExpiryDate
        rptDoc.Site=Me.Site

        Return rptDoc
    End Function

    ''' <summary>
    ''' Returns Nothing for every request without reading the RequestContext.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

#End Region

End Class
