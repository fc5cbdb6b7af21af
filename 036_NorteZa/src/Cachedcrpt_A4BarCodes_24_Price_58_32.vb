' Hands crpt_A4BarCodes_24_Price_58_32 to the Crystal Reports cache: CreateReport returns a new
' report each time, and the other members answer with fixed cache settings.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_A4BarCodes_24_Price_58_32
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	Dim tempReport As crpt_A4BarCodes_24_Price_58_32 = New crpt_A4BarCodes_24_Price_58_32
	' The report takes this component's Site, and that Site is Nothing when the component has not
	' been added to a container.
	tempReport.Site = Me.Site
	Return tempReport
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' Nothing is returned for every request, and the request is never read.
	Dim key As String = Nothing
	Return key
End Function

''' <summary>
''' True on every read, whatever is written.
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
''' False on every read, whatever is written.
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
''' The default timeout on every read, whatever is written.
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
