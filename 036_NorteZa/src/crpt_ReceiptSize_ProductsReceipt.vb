''' <summary>
''' Typed wrapper for the embedded crpt_ReceiptSize_ProductsReceipt.rpt layout. At 28 sections it is
''' the largest of these reports, and every accessor depends on the section order staying fixed.
''' </summary>
Public Class crpt_ReceiptSize_ProductsReceipt
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Overrides the base property with a fixed getter and an empty setter. Any assignment is
    ''' discarded, and reads always return the bare file name without a namespace. The qualified
    ''' form is returned separately by FullResourceName below.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' Must match the .rpt file name exactly. FullResourceName must be kept consistent with
            ' it.
            Return "crpt_ReceiptSize_ProductsReceipt.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This property has the same shape as the two resource-name properties: a literal getter and a
    ''' setter that drops its argument. No caller can switch the value off at run time.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' The setter ignores assignments, so this always reads True.
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The returned string is the ResourceName value with the "NorteZa." prefix in front. The
    ''' setter drops whatever is assigned, so this property can never diverge from that literal at
    ''' run time.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Namespace-qualified resource name. Changing the namespace or renaming the file
            ' requires updating this string, or the report cannot be found.
            Return "NorteZa.crpt_ReceiptSize_ProductsReceipt.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, so forms reach these sections
    ''' only through code.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section22() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Position 0 is Section22, not Section1. Here the property names bear no relation to
            ' the order of sections in the layout.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Section23 sits at index 1, directly after Section22 at index 0. This is one of the few
    ''' places where consecutive names also occupy consecutive positions.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section23() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Each read performs a fresh positional lookup into ReportDefinition.Sections. No
            ' Section object is cached in this class, so the result always reflects whatever
            ' section currently sits second.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' Section25 comes before Section24, at index 2 against index 3, so the numeric suffixes are
    ''' already out of order within the first four sections.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section25() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The lookup is by position only and no name is checked. The section in third place is
            ' returned under this property name regardless of what it is called in the layout.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section24() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section24 at index 3 closes the opening group of four sections (22, 23, 25 and 24),
            ' which all come before the lowest-numbered name.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' The four accessors for Sections 22, 23, 25 and 24 take indexes 0 to 3 ahead of this one.
    ''' Looping from Section1 upward by name would therefore skip those four leading sections.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section1 is at index 4. Code that assumes the lowest-numbered name comes first will
            ' get the wrong section.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section15() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section15 at index 5 falls between Section1 at index 4 and Section2 at index 6. A
            ' jump in the name does not imply a gap in the index.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section2 sits at index 6, two places after Section1, because Section15 is inserted
            ' between them.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section13 at index 7 breaks the run again, separating Section2 from Section6 at
            ' index 8.
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section6 at index 8 is followed by Section8 at 9 and Section7 at 10. This mirrors
            ' the earlier swap of Section25 and Section24.
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section7 at index 10 comes after Section8, so the three accessors for indexes 8 to
            ' 10 read 6, 8, 7 by name.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section28() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section28, Section27 and Section26 occupy indexes 11, 12 and 13 in descending name
            ' order. Reordering them in the .rpt would silently swap what these properties return.
            Return Me.ReportDefinition.Sections(11)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section27() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(12)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section26() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(13)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section10 at index 14 and Section9 at index 15 form another descending pair. It
            ' follows directly after the descending run of Section28, Section27 and Section26.
            Return Me.ReportDefinition.Sections(14)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(15)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 at index 16 is the last section before Section21 is inserted, so Section3
            ' and Section4 are not adjacent.
            Return Me.ReportDefinition.Sections(16)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section21() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section21 is at index 17, between Section3 and Section4. Index and name must be
            ' checked together when the layout is edited.
            Return Me.ReportDefinition.Sections(17)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 at index 18 follows Section21 at 17. Moving Section21 in the layout would
            ' shift this accessor to the wrong section.
            Return Me.ReportDefinition.Sections(18)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section14 at index 19 and Section11 at index 20 come next. Their names again drop
            ' rather than rise with the index.
            Return Me.ReportDefinition.Sections(19)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(20)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section20() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section20 at index 21 separates Section11 from Section12 at 22, in the same way that
            ' Section21 separates Section3 from Section4.
            Return Me.ReportDefinition.Sections(21)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section12 at index 22 is followed by Section16 and Section17 at 23 and 24, one of
            ' the longer stretches where names rise with the index.
            Return Me.ReportDefinition.Sections(22)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section16() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(23)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section17() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section17 at index 24 ends that ascending stretch. Section19 and Section18 then
            ' follow in swapped order.
            Return Me.ReportDefinition.Sections(24)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section19() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section19 at index 25 precedes Section18 at index 26, the last of several adjacent
            ' pairs whose names run downward.
            Return Me.ReportDefinition.Sections(25)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section18() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(26)
        End Get
    End Property

    ''' <summary>
    ''' Counting all the section accessors from Section22 at index 0 in declaration order brings
    ''' Section5 to index 27, even though its number is among the lowest. Because of this, neither
    ''' the first nor the last position can be found from the property names.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the 28th and last section, at index 27. Adding, removing or reordering a
            ' section in the layout shifts every index after that point, and an index past the end
            ' makes the getter fail.
            Return Me.ReportDefinition.Sections(27)
        End Get
    End Property
End Class
