' Gives typed access to the embedded crptMessageNotifications.rpt layout, along with a component
' that serves new copies of it for caching. The report class names its resource and exposes
' fourteen sections by position. It also exposes the first parameter field as Parameter_Message.
' The companion class builds a fresh report on each CreateReport call and returns constant caching
' answers whose setters do nothing.
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class crptMessageNotifications
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' ReportClass loads the layout from the embedded resource with this name. Assignments
            ' are discarded, so the name cannot be redirected.
            Return "crptMessageNotifications.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Each of these getters is hidden from the property grid and from designer serialization, and
    ''' returns ReportDefinition.Sections at a fixed zero-based index, here 0.
    ''' </summary>
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    ''' <summary>
    ''' Property names do not follow index order: Section14 reads position 1 and Section2 reads
    ''' position 2. A change in the layout's section order therefore shifts what every getter
    ''' returns.
    ''' </summary>
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property
    
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 13 is the last one used, so the layout must contain at least fourteen
            ' sections.
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property
    
    ''' <summary>
    ''' Parameter_Message reads ParameterFields at position 0, so it is the first parameter defined
    ''' in the layout, whatever that parameter is named there.
    ''' </summary>
    <BrowsableAttribute(false)>  _
    <DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Message() As CrystalDecisions.[Shared].IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class

''' <summary>
''' The report.bmp bitmap resource, looked up in the assembly that defines ExportOptions, serves as
''' the toolbox icon for this component.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedcrptMessageNotifications
	Inherits Component
	Implements ICachedReport
	' Methods
	Public Sub New()
		MyBase.New
	End Sub
	
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		' Every call creates a separate report object rather than reusing one, and copies this
		' component's Site onto it.
		Dim report As crptMessageNotifications = New crptMessageNotifications
		report.Site = Me.Site
		Return report
	End Function
	
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		' Nothing is returned for every request, so this class contributes no request-specific
		' key, and the request argument goes unread.
		Dim key As String = Nothing
		Return key
	End Function
	
	' Properties
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			' The timeout comes from the library's default constant. The setter ignores values, so
			' a custom timeout cannot be set through it.
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			' Always reports the report as cacheable; assignments have no effect.
			Return true
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			' Always False, so database logon information is not marked as shared between cached
			' instances; setting it changes nothing.
			Return false
		End Get
		Set
			'Do nothing
		End Set
	End Property
	
End Class
