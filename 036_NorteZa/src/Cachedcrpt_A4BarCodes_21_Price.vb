' Exposes crpt_A4BarCodes_21_Price to the Crystal Reports cache: each CreateReport call makes a
' new report instance, while constant properties describe caching.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
''' <summary>
''' ToolboxBitmap loads the "report.bmp" resource from the assembly that holds ExportOptions.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_A4BarCodes_21_Price
Inherits Component
Implements ICachedReport

Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	Dim tempReport As crpt_A4BarCodes_21_Price = New crpt_A4BarCodes_21_Price
	' Copying Site links the report to this component's container, if there is one.
	tempReport.Site = Me.Site
	Return tempReport
End Function

Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	' No key is derived from the request, which is left unused.
	Dim key As String = Nothing
	Return key
End Function

''' <summary>
''' Fixed at True, whatever is assigned.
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
''' Fixed at False, whatever is assigned.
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
''' The setter ignores its value.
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
