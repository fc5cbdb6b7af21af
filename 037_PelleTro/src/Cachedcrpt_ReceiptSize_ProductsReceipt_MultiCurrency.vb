''' <summary>
''' Hands the Crystal Reports cache new copies of crpt_ReceiptSize_ProductsReceipt_MultiCurrency
''' through the ICachedReport contract. The cache reads IsCacheable, ShareDBLogonInfo and
''' CacheTimeOut for its policy, calls CreateReport when it needs a report object, and asks
''' GetCustomizedCacheKey for a key per request. Each getter returns a constant, and each setter
''' ignores the value it is given.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_ReceiptSize_ProductsReceipt_MultiCurrency
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As crpt_ReceiptSize_ProductsReceipt_MultiCurrency = New crpt_ReceiptSize_ProductsReceipt_MultiCurrency()
        ' Passing on this component's Site puts the new report in the same container, so it sees
        ' the same container services as this wrapper.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' Nothing is returned whatever the request holds, so no request-specific key is supplied.
        key = Nothing
        Return key
    End Function
End Class
