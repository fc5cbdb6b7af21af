' Ties the layout stored as the embedded resource crptLogo.rpt to a typed ReportClass, and pairs
' it with a component that hands out cacheable instances. crptLogo supplies the resource name that
' the report engine loads and gives positional access to five sections. CachedcrptLogo creates a
' new crptLogo on each CreateReport call and answers the cache settings with fixed values,
' ignoring any assignment to them.
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class crptLogo
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' The engine finds the layout by this embedded resource name, and the setter drops any
            ' value, so the name stays fixed for every instance.
            Return "crptLogo.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Section getters index ReportDefinition.Sections by zero-based position, so Section1 is index
    ''' 0. Both attributes keep it out of the property grid and out of designer-written code.
    ''' </summary>
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 4 is the fifth position, so the loaded layout must hold at least five sections
            ' for this getter to return one.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
End Class

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedcrptLogo
	Inherits Component
	Implements ICachedReport
	' Methods
	Public Sub New()
		MyBase.New
	End Sub
	
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim report As crptLogo = New crptLogo
		' The new report takes this component's Site, which places it in the same container as the
		' component that built it.
		report.Site = Me.Site
		Return report
	End Function
	
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		' Returning Nothing adds no request-specific part to the cache key, and the request
		' argument is never read.
		Dim key As String = Nothing
		Return key
	End Function
	
	' Properties
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return false
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
End Class
