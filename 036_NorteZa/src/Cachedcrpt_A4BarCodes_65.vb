' Exposes crpt_A4BarCodes_65 to the Crystal Reports cache: each CreateReport call creates a new
' report, and the remaining members return constant cache settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_A4BarCodes_65
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	Dim tempReport As crpt_A4BarCodes_65 = New crpt_A4BarCodes_65
	' The new report takes the component's Site, which is Nothing unless the component has been
	' sited.
	tempReport.Site = Me.Site
	Return tempReport
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' The request is never read, so the key is always Nothing.
	Dim key As String = Nothing
	Return key
End Function

''' <summary>
''' The getter stays True, since the setter ignores its value.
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
''' The getter stays False, since the setter ignores its value.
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
''' Reads always return DEFAULT_TIMEOUT, because writes are discarded.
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
