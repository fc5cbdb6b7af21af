' Offers crpt_A4BarCodes_24_Price to the Crystal Reports cache: CreateReport creates a new report
' on each call, and the other members give it fixed caching settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_A4BarCodes_24_Price
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	Dim tempReport As crpt_A4BarCodes_24_Price = New crpt_A4BarCodes_24_Price
	' The report receives this component's Site, and Nothing when the component has no site.
	tempReport.Site = Me.Site
	Return tempReport
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' The request argument is not used, so the result is always Nothing.
	Dim key As String = Nothing
	Return key
End Function

''' <summary>
''' Always True, since assignments are thrown away.
''' </summary>
Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
	Get
		Return True
	End Get
	Set
		'do nothing
	End Set
End Property

''' <summary>
''' Always False, since assignments are thrown away.
''' </summary>
Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
	Get
		Return False
	End Get
	Set
		'do nothing
	End Set
End Property

''' <summary>
''' Always the default timeout, since the setter stores nothing.
''' </summary>
Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
	Get
		Return CachedReportConstants.DEFAULT_TIMEOUT
	End Get
	Set
		'do nothing
	End Set
End Property
End Class
