' Lets a Crystal Reports cache produce crpt_A4BarCodes_75_40 reports through ICachedReport. The
' three properties return constants and ignore assignment. CreateReport returns a new report that
' carries this component's Site, so one wrapper can yield many independent report instances.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedcrpt_A4BarCodes_75_40
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' The timeout comes from CachedReportConstants.DEFAULT_TIMEOUT and any value set here is
    ''' dropped, so changing it means overriding this property.
    ''' </summary>
    <Browsable(False)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As crpt_A4BarCodes_75_40
        report = New crpt_A4BarCodes_75_40
        ' Site may be Nothing when this component has no container, and the report then has none
        ' either.
        report.Site = Me.Site
        Return report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
