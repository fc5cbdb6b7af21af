' Supplies crpt_A4BarCodes_21_Price_Hanshu to the Crystal Reports cache: CreateReport makes a
' fresh report on each call, and the other members return fixed cache settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_A4BarCodes_21_Price_Hanshu
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	Dim tempReport As crpt_A4BarCodes_21_Price_Hanshu = New crpt_A4BarCodes_21_Price_Hanshu
	' The new report shares this component's Site, which may be Nothing.
	tempReport.Site = Me.Site
	Return tempReport
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' The request is ignored, so the key is always Nothing.
	Dim key As String = Nothing
	Return key
End Function

''' <summary>
''' Stays True, because the setter keeps nothing.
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
''' Stays False, because the setter keeps nothing.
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
''' Returns the library default on every read, with writes discarded.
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
