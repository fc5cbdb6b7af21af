''' <summary>
''' Gives the Crystal Reports cache fresh instances of crpt_ReceiptSize_ProductsReceipt_subvatlevel
''' through ICachedReport. The cache uses the three properties as fixed policy: cacheable, no shared
''' database logon, default timeout. It then calls CreateReport for each report object it needs and
''' GetCustomizedCacheKey for a request key. Assignments to any property are dropped, so the policy
''' cannot be changed at run time.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedcrpt_ReceiptSize_ProductsReceipt_subvatlevel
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
        Dim rpt As crpt_ReceiptSize_ProductsReceipt_subvatlevel = New crpt_ReceiptSize_ProductsReceipt_subvatlevel()
        ' Copying Site here attaches the new report to the same container as this component, so it
        ' reaches the same services.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The request argument is never read, so every request gets Nothing and no custom key.
        key = Nothing
        Return key
    End Function
End Class
