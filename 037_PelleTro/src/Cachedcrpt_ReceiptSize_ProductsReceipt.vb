' Exposes the receipt report to the Crystal Reports cache through ICachedReport. The cache reads
' the three policy properties and calls CreateReport to build a fresh
' crpt_ReceiptSize_ProductsReceipt whenever it needs a new instance. The policy values are fixed,
' because every setter discards its input.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedcrpt_ReceiptSize_ProductsReceipt
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As crpt_ReceiptSize_ProductsReceipt = New crpt_ReceiptSize_ProductsReceipt
        ' Passing on this component's Site gives the new report the same container context as the
        ' wrapper that created it.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No custom key is built, so returning Nothing leaves the keying of cached copies to the
        ' report cache.
        Dim key As String = Nothing

        Return key
    End Function

End Class
