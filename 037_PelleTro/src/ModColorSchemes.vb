' Loads a colour scheme from the database into module-wide settings and paints Windows Forms
' controls with it. PrcModeSetcolours reads one row per control kind from View_Color_Scheme into
' the colour strings, font settings and corner sizes held here. It then loads
' View_Color_Scheme_bycontrol into dt_ColorScheme_Control as per-form, per-control overrides.
' SetFormColors and SetUserControl walk a container's direct children by type and pass nested
' panels, group boxes, tab pages and user controls to the other Set* walkers, which recurse
' further; DesignButton, DesignTextBox and DesignPanel add flat styling, table overrides and
' rounded regions. PrcModeSetcolours has to run before any painting, because the strings and the
' override table are empty until then.
Imports System.Drawing.Drawing2D


''' <summary>
''' As a VB module, every field and member here is shared by the whole program. Only one scheme is
''' active at a time, and a later PrcModeSetcolours call replaces it for every control painted after
''' that call.
''' </summary>
Module ModColorSchemes

    ''' <summary>
    ''' Colours are stored as strings and only turned into colours when a control is painted,
    ''' through ColorConverter.ConvertFromString. A stored value the converter rejects therefore
    ''' makes the painting call throw, while the load itself succeeds.
    ''' </summary>
    Public _strBtnbackcolor As String
    Public _strbtnForecolor As String
    Public _strbtnfont As String
    Public _strfrmcolor As String
    Public _strFrmForecolr As String
    Private _strpnlcolor As String
    Private _strpnlForecolr As String
    Public _strtxtBgclr As String
    Public _strbgforeclr As String
    Public _strlblbg As String
    Public _strlblfore As String
    ''' <summary>
    ''' Points added to a button's current font size by DesignButton; filled from the
    ''' IncreaseFontbypoints column of the Button row.
    ''' </summary>
    Private _ButtonFontsize As Integer
    ''' <summary>
    ''' Font family that DesignButton gives to buttons. When it is empty or Nothing, buttons keep
    ''' their own font family and size.
    ''' </summary>
    Private _ButtonFontName As String
    Private _strgrdEmptyAreaBackColor As String

    ''' <summary>
    ''' Corner sizes in pixels for the rounded regions built by DesignButton, DesignPanel and
    ''' DesignTextBox; zero or less leaves the control rectangular. They are Decimal but are
    ''' narrowed to whole numbers where rectangles are built.
    ''' </summary>
    Private _ButtonAngle As Decimal
    Private _PanelAngle As Decimal
    Private _TextAngle As Decimal

    ''' <summary>
    ''' Override rows keyed by FormName and ControlName, loaded at the end of PrcModeSetcolours and
    ''' Nothing until then. Label, button, text box and panel painting look up a row for the exact
    ''' control, and ControlName 'form' holds a form's own back colour. SetFormColors and
    ''' SetUserControl query it without a null check.
    ''' </summary>
    Public dt_ColorScheme_Control As DataTable

    Public _grdbg As String
    Public _grdFore As String
    Public _strGrdbgeven As String
    Public _strgrdFreven As String
    Public _strgrdbgodd As String
    Public _strgrdfrodd As String
    Public _strgrdbghigh As String
    Public _strgrdfrhigh As String
    Public _strTabColor As String
    Public _strtabForecolor As String
    Public _strTitle_bgHeader As String
    Public _strTitle_frHeader As String
    Public _strText As String
    Public _strTextName As String
    ''' <summary>
    ''' Taken from the second column of the first scheme row and only exposed through the ColorName
    ''' property.
    ''' </summary>
    Private _ColorName As String

    ''' <summary>
    ''' Each property below only wraps the field of the same name, so setting the property or the
    ''' public field has the same effect.
    ''' </summary>
    Public Property strTitle_bgHeader() As String
        Get
            Return _strTitle_bgHeader
        End Get
        Set(ByVal value As String)
            _strTitle_bgHeader = value
        End Set
    End Property

    Public Property strTitle_frHeader() As String
        Get
            Return _strTitle_frHeader
        End Get
        Set(ByVal value As String)
            _strTitle_frHeader = value
        End Set
    End Property

    Public Property strBtnbackcolor() As String
        Get
            Return _strBtnbackcolor
        End Get
        Set(ByVal value As String)
            _strBtnbackcolor = value
        End Set
    End Property

    Public Property strbtnForecolor() As String
        Get
            Return _strbtnForecolor
        End Get
        Set(ByVal value As String)
            _strbtnForecolor = value
        End Set
    End Property

    Public Property strbtnfont() As String
        Get
            Return _strbtnfont
        End Get
        Set(ByVal value As String)
            _strbtnfont = value
        End Set
    End Property

    Public Property strfrmcolor() As String
        Get
            Return _strfrmcolor
        End Get
        Set(ByVal value As String)
            _strfrmcolor = value
        End Set
    End Property


    Public Property strFrmForecolr() As String
        Get
            Return _strFrmForecolr
        End Get
        Set(ByVal value As String)
            _strFrmForecolr = value
        End Set
    End Property


    Public Property strpnlcolor() As String
        Get
            Return _strpnlcolor
        End Get
        Set(ByVal value As String)
            _strpnlcolor = value
        End Set
    End Property


    Public Property strpnlForecolr() As String
        Get
            Return _strpnlForecolr
        End Get
        Set(ByVal value As String)
            _strpnlForecolr = value
        End Set
    End Property

    Public Property strtxtBgclr() As String
        Get
            Return _strtxtBgclr
        End Get
        Set(ByVal value As String)
            _strtxtBgclr = value
        End Set
    End Property

    Public Property strbgforeclr() As String
        Get
            Return _strbgforeclr
        End Get
        Set(ByVal value As String)
            _strbgforeclr = value
        End Set
    End Property


    Public Property strlblbg() As String
        Get
            Return _strlblbg
        End Get
        Set(ByVal value As String)
            _strlblbg = value
        End Set
    End Property


    Public Property strlblfore() As String
        Get
            Return _strlblfore
        End Get
        Set(ByVal value As String)
            _strlblfore = value
        End Set
    End Property

    Public Property grdbg() As String
        Get
            Return _grdbg
        End Get
        Set(ByVal value As String)
            _grdbg = value
        End Set
    End Property

    Public Property grdFore() As String
        Get
            Return _grdFore
        End Get
        Set(ByVal value As String)
            _grdFore = value
        End Set
    End Property


    Public Property strGrdbgeven() As String
        Get
            Return _strGrdbgeven
        End Get
        Set(ByVal value As String)
            _strGrdbgeven = value
        End Set
    End Property


    Public Property strgrdFreven() As String
        Get
            Return _strgrdFreven
        End Get
        Set(ByVal value As String)
            _strgrdFreven = value
        End Set
    End Property


    Public Property strgrdbgodd() As String
        Get
            Return _strgrdbgodd
        End Get
        Set(ByVal value As String)
            _strgrdbgodd = value
        End Set
    End Property


    Public Property strgrdfrodd() As String
        Get
            Return _strgrdfrodd
        End Get
        Set(ByVal value As String)
            _strgrdfrodd = value
        End Set
    End Property


    Public Property strgrdbghigh() As String
        Get
            Return _strgrdbghigh
        End Get
        Set(ByVal value As String)
            _strgrdbghigh = value
        End Set
    End Property


    Public Property strgrdfrhigh() As String
        Get
            Return _strgrdfrhigh
        End Get
        Set(ByVal value As String)
            _strgrdfrhigh = value

        End Set
    End Property

    Public Property strTabColor() As String
        Get
            Return _strTabColor
        End Get
        Set(ByVal value As String)
            _strTabColor = value
        End Set
    End Property

    Public Property strtabForecolor() As String
        Get
            Return _strtabForecolor
        End Get
        Set(ByVal value As String)
            _strtabForecolor = value
        End Set
    End Property

    Public Property strTextName() As String
        Get
            Return _strTextName

        End Get
        Set(ByVal value As String)
            _strTextName = value
        End Set
    End Property

    Public Property strText() As String
        Get
            Return _strText
        End Get
        Set(ByVal value As String)
            _strText = value
        End Set
    End Property

    Public Property ButtonFontsize() As Integer
        Get
            Return _ButtonFontsize
        End Get
        Set(ByVal value As Integer)
            _ButtonFontsize = value
        End Set
    End Property

    Public Property ButtonFontName() As String
        Get
            Return _ButtonFontName
        End Get
        Set(ByVal value As String)
            _ButtonFontName = value
        End Set
    End Property

    Public Property strgrdEmptyAreaBackColor() As String
        Get
            Return _strgrdEmptyAreaBackColor
        End Get
        Set(ByVal value As String)
            _strgrdEmptyAreaBackColor = value
        End Set
    End Property

    Public Property ButtonAngle() As Decimal
        Get
            Return _ButtonAngle
        End Get
        Set(ByVal value As Decimal)
            _ButtonAngle = value
        End Set
    End Property


    Public Property PanelAngle() As Decimal
        Get
            Return _PanelAngle
        End Get
        Set(ByVal value As Decimal)
            _PanelAngle = value
        End Set
    End Property

    Public Property TextAngle() As Decimal
        Get
            Return _TextAngle
        End Get
        Set(ByVal value As Decimal)
            _TextAngle = value
        End Set
    End Property

    Public Property ColorName() As String
        Get
            Return _ColorName
        End Get
        Set(ByVal value As String)
            _ColorName = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the scheme settings and returns True once both views are read, even when
    ''' View_Color_Scheme has no rows. It returns False when anything throws, for example when one
    ''' of the ControlLink kinds read below has no row, because every assignment indexes element
    ''' zero of its selection. Callers should see True before calling SetFormColors or the other
    ''' walkers.
    ''' </summary>
    Public Function PrcModeSetcolours() As Boolean
        Try
            Dim dtmode As New DataTable
            ' One row per ControlLink value is expected; when a kind has several rows only the
            ' first match is used.
            dtmode = LoadDataTable("select * from View_Color_Scheme")
            Dim drbackPointcolor As DataRow()
            Dim drbackcolorcode As DataRow()
            Dim drbackTextcolorcode As DataRow()
            Dim drbackHeadercolorcode As DataRow()
            Dim drbackFootercolorcode As DataRow()
            Dim drAllEnterbackcolorcode As DataRow()
            Dim drbacktabscolorcode As DataRow()
            Dim drbacklblcolorcode As DataRow()
            Dim drbackGridcolorcode As DataRow()
            Dim drbacktittleheadercolorcode As DataRow()
            Dim drbackpanelcolorcode As DataRow()


            ' DataTable.Select returns an empty array when no row has that ControlLink, so a
            ' missing kind does not fail here but only later, at the (0) index inside the If
            ' block.
            drbackcolorcode = dtmode.Select("ControlLink = 'Background'")

            ' The Button row supplies button back and fore colours, the font name, the extra font
            ' points and the button corner size.
            drbackPointcolor = dtmode.Select("ControlLink = 'Button'")
            drbackTextcolorcode = dtmode.Select("ControlLink = 'TextBox'")
            drbackHeadercolorcode = dtmode.Select("ControlLink = 'Title(header)'")
            drbackFootercolorcode = dtmode.Select("ControlLink = 'Footer'")
            drAllEnterbackcolorcode = dtmode.Select("ControlLink = 'TextBoxrequired'")
            drbacktabscolorcode = dtmode.Select("ControlLink = 'tabs'")
            drbacklblcolorcode = dtmode.Select("ControlLink = 'label'")
            drbackGridcolorcode = dtmode.Select("ControlLink = 'Grid'")

            drbacktittleheadercolorcode = dtmode.Select("ControlLink = 'Title_Header'")
            drbackpanelcolorcode = dtmode.Select("ControlLink = 'Panel'")


            'get the data from the db
            If dtmode.Rows.Count > 0 Then

                ' Reading the scheme name has its own handler, so a table with a single column or
                ' a bad value there does not stop the colours from being read.
                Try
                    'ColorName 
                    ColorName = dtmode.Rows(0)(1).ToString
                Catch ex As Exception

                End Try

                ' The assignments run top to bottom. If, say, the Grid row is missing, the form,
                ' button, text box, label and tab colours are already set when the index error
                ' jumps to the outer Catch, and the grid, title and panel settings keep their old
                ' values.
                strfrmcolor = getStringValue(drbackcolorcode(0)("BackColor"), True)
                strFrmForecolr = getStringValue(drbackcolorcode(0)("Forecolor"), True)

                strBtnbackcolor = getStringValue(drbackPointcolor(0)("BackColor"), True)
                strbtnForecolor = getStringValue(drbackPointcolor(0)("Forecolor"), True)
                ButtonFontName = getStringValue(drbackPointcolor(0)("FontName"), True)
                ' The Decimal from getDecimalValue is narrowed to Integer on assignment, rounding
                ' to the nearest even whole number on a tie: 2.5 becomes 2 and 3.5 becomes 4.
                ButtonFontsize = getDecimalValue(drbackPointcolor(0)("IncreaseFontbypoints"))
                ButtonAngle = 40
                ' ControlAngle from the Button row sets the corner size DesignButton uses. A value
                ' of 0 gives square buttons with a one-pixel flat border.
                ButtonAngle = getDecimalValue(drbackPointcolor(0)("ControlAngle"))

                strtxtBgclr = getStringValue(drbackTextcolorcode(0)("BackColor"), True)
                strbgforeclr = getStringValue(drbackTextcolorcode(0)("Forecolor"), True)

                strlblbg = getStringValue(drbacklblcolorcode(0)("BackColor"), True)
                strlblfore = getStringValue(drbacklblcolorcode(0)("Forecolor"), True)

                strTabColor = getStringValue(drbacktabscolorcode(0)("BackColor"), True)
                strtabForecolor = getStringValue(drbacktabscolorcode(0)("Forecolor"), True)

                grdbg = getStringValue(drbackGridcolorcode(0)("BackColor"), True)
                grdFore = getStringValue(drbackGridcolorcode(0)("Forecolor"), True)
                ' When grids are painted, the even colours feed the grid's Normal style, the odd
                ' colours its Alternate style and the highlight colours its Focus style.
                strGrdbgeven = getStringValue(drbackGridcolorcode(0)("Default_GridEven_Backcolor"), True)
                strgrdFreven = getStringValue(drbackGridcolorcode(0)("Default_GridEven_Forecolor"), True)
                strgrdbgodd = getStringValue(drbackGridcolorcode(0)("Default_Gridodd_Backcolor"), True)
                strgrdfrodd = getStringValue(drbackGridcolorcode(0)("Default_Gridodd_Forecolor"), True)
                strgrdbghigh = getStringValue(drbackGridcolorcode(0)("Default_Gridhighlight_Backcolor"), True)
                strgrdfrhigh = getStringValue(drbackGridcolorcode(0)("Default_Gridhighlight_Forecolor"), True)
                strgrdEmptyAreaBackColor = getStringValue(drbackGridcolorcode(0)("Default_EmptyArea_BackColor"), True)

                strTitle_bgHeader = getStringValue(drbacktittleheadercolorcode(0)("BackColor"), True)
                strTitle_frHeader = getStringValue(drbacktittleheadercolorcode(0)("Forecolor"), True)


                'panel
                strpnlcolor = getStringValue(drbackpanelcolorcode(0)("BackColor"), True)

                ' The Panel and TextBox rows also supply corner sizes. Only the panel row's
                ' BackColor is read, so strpnlForecolr keeps whatever value it had.
                PanelAngle = getDecimalValue(drbackpanelcolorcode(0)("ControlAngle"))
                TextAngle = getDecimalValue(drbackTextcolorcode(0)("ControlAngle"))

                ' SalesGridImage comes from the first row of the whole view, whichever ControlLink
                ' that row has.
                SalesGridImage = GetBooleanValue(dtmode.Rows(0)("SalesGridImage"))
            End If

            ' And All the Control colours
            dt_ColorScheme_Control = LoadDataTable("select * from View_Color_Scheme_bycontrol")
            ' At this point the override table has been loaded. This also happens when
            ' View_Color_Scheme had no rows, and in that case the colour strings keep their
            ' previous values.
            Return True


        Catch ex As Exception
            ' Errors are swallowed here. Callers get False, and the fields keep
            ' whatever was set before the error.
            ex.Message.ToString()
            ' dt_ColorScheme_Control also keeps its previous value, Nothing on a first failed
            ' call, because its load comes after every step that can fail above.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only stored and returned here; it is set from the first row of the scheme view.
    ''' </summary>
    Public Property SalesGridImage() As Boolean
        Get
            Return _SalesGridImage
        End Get
        Set(ByVal value As Boolean)
            _SalesGridImage = value
        End Set
    End Property
    Private _SalesGridImage As Boolean
    ''' <summary>
    ''' Colours a panel and each of its direct children by type, recursing into nested panels, group
    ''' boxes and user controls. Labels take a table override or follow the panel's final back
    ''' colour. Buttons other than cmdTakePayment, text boxes and combo boxes take the scheme
    ''' colours, and check boxes become transparent. Only the label step has its own handler, so a
    ''' bad colour string anywhere else throws to the caller.
    ''' </summary>
    Public Sub SetPanelColors(ByVal ctrl1 As Panel)
        Dim c As Control

        'set label colors
        Dim clr1 As System.Drawing.Color
        Dim cnvcolor As New ColorConverter
        ' The panel colour is set first so that DesignPanel can replace it with a table override;
        ' labels later copy whatever colour the panel ends up with.
        clr1 = cnvcolor.ConvertFromString(strpnlcolor)
        Dim clr2 As System.Drawing.Color
        ctrl1.BackColor = clr1
        'design panel only for sales screen
        If ctrl1.FindForm().Name = "frmSales_V1" Or ctrl1.FindForm().Name = "frmLogin" Then
            DesignPanel(ctrl1)
        End If
        ' ctrl1.Controls holds only direct children; deeper levels are reached through the
        ' recursive calls below.
        For Each c In ctrl1.Controls

            If TypeOf c Is Label Then


                Try
                    'set color by  the table 
                    If Not dt_ColorScheme_Control Is Nothing Then

                        Dim _FormName As String = c.FindForm().Name
                        Dim drbackcolorcode As DataRow()
                        ' The filter matches the form's Name and the control's Name exactly; when
                        ' several rows match, the first one wins.
                        drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & _FormName & "' and ControlName='" & c.Name & "'")

                        If drbackcolorcode.Length > 0 Then
                            ' A conversion error here lands in the empty Catch. Any colour already
                            ' assigned stays, and the rest of that label's colours are left
                            ' unchanged.
                            c.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
                            c.ForeColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("ForeColor"))
                        Else
                            clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                            clr2 = cnvcolor.ConvertFromString(strlblfore)
                            ' Without an override, the label shares the panel's back colour and
                            ' takes the scheme label fore colour.
                            c.BackColor = ctrl1.BackColor
                            c.ForeColor = clr2
                        End If

                    End If

                Catch ex As Exception

                End Try

            End If
            ' CheckBox and RadioButton derive from ButtonBase, not Button, so check boxes are
            ' handled only here and never reach the Button branch.
            If TypeOf c Is CheckBox Then


                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                clr2 = cnvcolor.ConvertFromString(strlblfore)
                ' Transparent lets the panel colour show behind the check box, including any
                ' override DesignPanel applied.
                c.BackColor = Drawing.Color.Transparent
                c.ForeColor = clr2
            End If

            If TypeOf c Is TextBox Then

                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21
                ' DesignTextBox runs after the scheme colours, so on the two designed forms a
                ' table override for this text box wins.
                DesignTextBox(c)
            End If

            If TypeOf c Is ComboBox Then
                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21

            End If

            If TypeOf c Is Button Then
                ' cmdTakePayment keeps the colours and shape it already has. Every other button
                ' gets the scheme colours, then DesignButton, which may replace them with a table
                ' override and reshapes the button.
                If Not c.Name = "cmdTakePayment" Then
                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(strBtnbackcolor)
                    Dim clr12 As System.Drawing.Color
                    clr12 = cnvcolor.ConvertFromString(strbtnForecolor)
                    c.BackColor = clr10
                    c.ForeColor = clr12
                    DesignButton(c)
                End If
            End If

            ' FlowLayoutPanel and TableLayoutPanel derive from Panel, so they are recursed into
            ' here too and, on the two designed forms, rounded by DesignPanel.
            If TypeOf c Is Panel Then
                SetPanelColors(c)
            End If

            If TypeOf c Is GroupBox Then
                SetGroupBoxColors(c)
            End If

            ' User controls get the full form-style pass, including a 'form' override row looked
            ' up by the user control's own Name.
            If TypeOf c Is UserControl Then
                SetUserControl(c)
            End If

            ' Fixed cells take the grid colours, Normal cells the even-row colours, Alternate
            ' cells the odd-row colours and the Focus style the highlight colours.
            If TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then

                Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                grd = c

                '#########################################################

                Dim clr10 As System.Drawing.Color
                clr10 = cnvcolor.ConvertFromString(grdbg)
                Dim clr12 As System.Drawing.Color
                clr12 = cnvcolor.ConvertFromString(grdFore)
                grd.Styles.Fixed.BackColor = clr10
                grd.Styles.Fixed.ForeColor = clr12

                '#########################################################
                Dim clrev10 As System.Drawing.Color
                clrev10 = cnvcolor.ConvertFromString(strGrdbgeven)
                Dim clrev12 As System.Drawing.Color
                clrev12 = cnvcolor.ConvertFromString(strgrdFreven)
                grd.Styles.Normal.BackColor = clrev10
                grd.Styles.Normal.ForeColor = clrev12

                '#########################################################
                Dim clrodd10 As System.Drawing.Color
                clrodd10 = cnvcolor.ConvertFromString(strgrdbgodd)
                Dim clrodd12 As System.Drawing.Color
                clrodd12 = cnvcolor.ConvertFromString(strgrdfrodd)
                grd.Styles.Alternate.BackColor = clrodd10
                grd.Styles.Alternate.ForeColor = clrodd12

                '#########################################################
                Dim clrhigh10 As System.Drawing.Color
                clrhigh10 = cnvcolor.ConvertFromString(strgrdbghigh)
                Dim clrhigh12 As System.Drawing.Color
                clrhigh12 = cnvcolor.ConvertFromString(strgrdfrhigh)
                grd.Styles.Focus.BackColor = clrhigh10
                grd.Styles.Focus.ForeColor = clrhigh12


                '***************************EmptyAreaBackColor*******************************

                grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strfrmcolor)


                ' Of the two EmptyArea assignments the second one takes effect, so grids inside
                ' panels show strgrdEmptyAreaBackColor in their empty area.
                grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strgrdEmptyAreaBackColor)

                '************************************************************************
            End If
        Next


    End Sub

    ''' <summary>
    ''' Colours a group box with the form back colour and label fore colour, then its direct
    ''' children, recursing like SetPanelColors. It has no handler, so a bad colour string or a
    ''' failure in a nested call throws to the caller. SetFormColors and SetUserControl catch it,
    ''' and their loop over the remaining controls stops there.
    ''' </summary>
    Public Sub SetGroupBoxColors(ByVal ctrl1 As GroupBox)
        Dim c As Control

        'set label colors
        Dim clr1 As System.Drawing.Color
        Dim cnvcolor As New ColorConverter

        ctrl1.BackColor = cnvcolor.ConvertFromString(strfrmcolor)
        ctrl1.ForeColor = cnvcolor.ConvertFromString(strlblfore)


        For Each c In ctrl1.Controls

            If TypeOf c Is Label Then

                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                Dim clr2 As System.Drawing.Color
                clr2 = cnvcolor.ConvertFromString(strlblfore)
                ' Labels copy the group box's back colour, which is strfrmcolor here, and never
                ' consult the override table.
                c.BackColor = ctrl1.BackColor
                c.ForeColor = clr2
            End If
            If TypeOf c Is CheckBox Then


                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                Dim clr2 As System.Drawing.Color
                clr2 = cnvcolor.ConvertFromString(strlblfore)
                c.BackColor = Drawing.Color.Transparent
                c.ForeColor = clr2
            End If

            If TypeOf c Is TextBox Then

                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21
                ' DesignTextBox runs after the scheme colours, so on the two designed forms a
                ' table override for this text box wins.
                DesignTextBox(c)
            End If

            If TypeOf c Is ComboBox Then
                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21

            End If
            If TypeOf c Is Button Then
                If Not c.Name = "cmdTakePayment" Then
                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(strBtnbackcolor)
                    Dim clr12 As System.Drawing.Color
                    clr12 = cnvcolor.ConvertFromString(strbtnForecolor)
                    c.BackColor = clr10
                    c.ForeColor = clr12
                    DesignButton(c)
                End If
            End If
            ' Check boxes pass this test as well as the earlier one, and this block runs later. A
            ' check box in a group box therefore ends up with the form back colour rather than
            ' Transparent.
            If TypeOf c Is CheckBox Then


                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                Dim clr2 As System.Drawing.Color
                clr2 = cnvcolor.ConvertFromString(strlblfore)
                c.BackColor = clr1
                c.ForeColor = clr2
            End If

            ' Same style mapping as in SetPanelColors, except for the empty area, which takes the
            ' form colour below.
            If TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then

                Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                grd = c

                '#########################################################

                Dim clr10 As System.Drawing.Color
                clr10 = cnvcolor.ConvertFromString(grdbg)
                Dim clr12 As System.Drawing.Color
                clr12 = cnvcolor.ConvertFromString(grdFore)
                grd.Styles.Fixed.BackColor = clr10
                grd.Styles.Fixed.ForeColor = clr12

                '#########################################################
                Dim clrev10 As System.Drawing.Color
                clrev10 = cnvcolor.ConvertFromString(strGrdbgeven)
                Dim clrev12 As System.Drawing.Color
                clrev12 = cnvcolor.ConvertFromString(strgrdFreven)
                grd.Styles.Normal.BackColor = clrev10
                grd.Styles.Normal.ForeColor = clrev12

                '#########################################################
                Dim clrodd10 As System.Drawing.Color
                clrodd10 = cnvcolor.ConvertFromString(strgrdbgodd)
                Dim clrodd12 As System.Drawing.Color
                clrodd12 = cnvcolor.ConvertFromString(strgrdfrodd)
                grd.Styles.Alternate.BackColor = clrodd10
                grd.Styles.Alternate.ForeColor = clrodd12

                '#########################################################
                Dim clrhigh10 As System.Drawing.Color
                clrhigh10 = cnvcolor.ConvertFromString(strgrdbghigh)
                Dim clrhigh12 As System.Drawing.Color
                clrhigh12 = cnvcolor.ConvertFromString(strgrdfrhigh)
                grd.Styles.Focus.BackColor = clrhigh10
                grd.Styles.Focus.ForeColor = clrhigh12


                '*********************************************************
                ' In a group box the grid empty area takes the form colour, not
                ' strgrdEmptyAreaBackColor.
                grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strfrmcolor)

            End If
            If TypeOf c Is Panel Then
                SetPanelColors(c)
            End If
            If TypeOf c Is GroupBox Then
                SetGroupBoxColors(c)
            End If
            If TypeOf c Is UserControl Then
                SetUserControl(c)
            End If
        Next


    End Sub


    ''' <summary>
    ''' Colours one tab page with the form colours, then walks its direct children. Unlike the other
    ''' walkers it has no UserControl branch, so user controls on a tab page are left alone unless
    ''' they sit inside a nested panel or group box. Check boxes here get the form back colour
    ''' rather than Transparent, and there is no handler, so errors go to the caller.
    ''' </summary>
    Public Sub SetTabPageColors(ByVal child As TabPage)
        Dim c As Control

        'set label colors
        Dim clr1 As System.Drawing.Color
        Dim cnvcolor As New ColorConverter
        clr1 = cnvcolor.ConvertFromString(strfrmcolor)
        child.BackColor = clr1

        Dim clr2 As System.Drawing.Color
        clr2 = cnvcolor.ConvertFromString(strlblfore)
        child.ForeColor = clr2
        For Each c In child.Controls

            ' Labels follow the tab page's back colour, which is strfrmcolor.
            If TypeOf c Is Label Then
                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                Dim clr3 As System.Drawing.Color
                clr3 = cnvcolor.ConvertFromString(strlblfore)
                c.BackColor = child.BackColor
                c.ForeColor = clr3
            End If
            If TypeOf c Is CheckBox Then
                clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                Dim clr3 As System.Drawing.Color
                clr3 = cnvcolor.ConvertFromString(strlblfore)
                c.BackColor = clr1
                c.ForeColor = clr3
            End If

            If TypeOf c Is TextBox Then


                ' DesignTextBox is called before the scheme colours are assigned. Any table
                ' override it applies on the two designed forms is replaced by strtxtBgclr and
                ' strbgforeclr right after, and only its border and rounded region remain.
                DesignTextBox(c)


                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21
            End If

            If TypeOf c Is ComboBox Then
                clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                Dim clr21 As System.Drawing.Color
                clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                c.BackColor = clr1
                c.ForeColor = clr21

            End If
            If TypeOf c Is Button Then
                If Not c.Name = "cmdTakePayment" Then
                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(strBtnbackcolor)
                    Dim clr12 As System.Drawing.Color
                    clr12 = cnvcolor.ConvertFromString(strbtnForecolor)
                    c.BackColor = clr10
                    c.ForeColor = clr12
                    DesignButton(c)
                End If
            End If

            If TypeOf c Is GroupBox Then
                SetGroupBoxColors(c)
            End If

            If TypeOf c Is Panel Then
                SetPanelColors(c)
            End If

            If TypeOf c Is C1.Win.C1FlexGrid.C1FlexGrid Then

                Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                grd = c

                '#########################################################

                Dim clr10 As System.Drawing.Color
                clr10 = cnvcolor.ConvertFromString(grdbg)
                Dim clr12 As System.Drawing.Color
                clr12 = cnvcolor.ConvertFromString(grdFore)
                grd.Styles.Fixed.BackColor = clr10
                grd.Styles.Fixed.ForeColor = clr12

                '#########################################################
                Dim clrev10 As System.Drawing.Color
                clrev10 = cnvcolor.ConvertFromString(strGrdbgeven)
                Dim clrev12 As System.Drawing.Color
                clrev12 = cnvcolor.ConvertFromString(strgrdFreven)
                grd.Styles.Normal.BackColor = clrev10
                grd.Styles.Normal.ForeColor = clrev12

                '#########################################################
                Dim clrodd10 As System.Drawing.Color
                clrodd10 = cnvcolor.ConvertFromString(strgrdbgodd)
                Dim clrodd12 As System.Drawing.Color
                clrodd12 = cnvcolor.ConvertFromString(strgrdfrodd)
                grd.Styles.Alternate.BackColor = clrodd10
                grd.Styles.Alternate.ForeColor = clrodd12

                '#########################################################
                Dim clrhigh10 As System.Drawing.Color
                clrhigh10 = cnvcolor.ConvertFromString(strgrdbghigh)
                Dim clrhigh12 As System.Drawing.Color
                clrhigh12 = cnvcolor.ConvertFromString(strgrdfrhigh)
                grd.Styles.Focus.BackColor = clrhigh10
                grd.Styles.Focus.ForeColor = clrhigh12


                Dim clrEmptyAreaBackColor As System.Drawing.Color
                clrEmptyAreaBackColor = cnvcolor.ConvertFromString(strfrmcolor)
                ' The empty grid area takes strgrdEmptyAreaBackColor, as it does in SetPanelColors
                ' and SetFormColors.
                grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strgrdEmptyAreaBackColor)

            End If

        Next


    End Sub

    ''' <summary>
    ''' Colours a user control the way SetFormColors colours a form: the scheme form colours, an
    ''' optional 'form' override row keyed by the user control's Name, then each direct child by
    ''' type. Any exception, including one from a nested walker or from dt_ColorScheme_Control still
    ''' being Nothing, is caught and dropped, so painting stops at the failing child without notice.
    ''' A user control placed directly inside this one is not visited.
    ''' </summary>
    Public Sub SetUserControl(ByVal frm As UserControl)
        Dim ctrl As Control
        Try
            Dim clr1 As System.Drawing.Color
            Dim clr2 As System.Drawing.Color
            Dim cnvcolor As New ColorConverter
            ' The defaults are assigned before the override lookup, so the user control is
            ' coloured even if the lookup then throws.
            clr1 = cnvcolor.ConvertFromString(strfrmcolor)
            clr2 = cnvcolor.ConvertFromString(strFrmForecolr)
            frm.BackColor = clr1
            frm.ForeColor = clr2
            '
            'set form backcolor by db
            Dim drbackcolorcode As DataRow()
            ' If PrcModeSetcolours has not loaded the table yet, Select is called on Nothing and
            ' throws, ending the method after only the user control's own colours are set.
            drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & frm.Name & "' and ControlName='form'")

            If drbackcolorcode.Length > 0 Then
                ' Only the back colour is overridden; the fore colour stays strFrmForecolr.
                frm.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
            End If

            'replace sel color to the txt and bg

            For Each ctrl In frm.Controls

                If TypeOf ctrl Is TextBox Then
                    ' DesignTextBox runs first and the scheme colours then overwrite any override
                    ' it set, so only its border and region remain.
                    DesignTextBox(ctrl)
                    clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21

                End If

                If TypeOf ctrl Is ToolBar Then
                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(strfrmcolor)
                    ctrl.BackColor = clr10

                End If

                ' Radio buttons take the text box fore colour, strbgforeclr, while labels and
                ' check boxes take strlblfore.
                If TypeOf ctrl Is RadioButton Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If

                If TypeOf ctrl Is ComboBox Then
                    clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21

                End If

                If TypeOf ctrl Is Button Then
                    If Not ctrl.Name = "cmdTakePayment" Then
                        Dim clr10 As System.Drawing.Color
                        clr10 = cnvcolor.ConvertFromString(strBtnbackcolor)
                        Dim clr12 As System.Drawing.Color
                        clr12 = cnvcolor.ConvertFromString(strbtnForecolor)
                        ctrl.BackColor = clr10
                        ctrl.ForeColor = clr12
                        DesignButton(ctrl)
                    End If
                End If

                ' Labels take strfrmcolor directly. They use no per-control override and do not
                ' follow a 'form' override applied to the user control.
                If TypeOf ctrl Is Label Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strlblfore)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If


                If TypeOf ctrl Is CheckBox Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strlblfore)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If

                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(ctrl)
                End If

                ' A TabControl's Controls collection holds its TabPage children; anything there
                ' that is not a TabPage is skipped.
                If TypeOf ctrl Is TabControl Then

                    Dim tbpages As Control
                    For Each tbpages In ctrl.Controls

                        If TypeOf tbpages Is TabPage Then

                            SetTabPageColors(tbpages)
                        End If

                    Next


                End If

                If TypeOf ctrl Is Panel Then
                    SetPanelColors(ctrl)
                End If

                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then

                    Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                    grd = ctrl

                    '#########################################################

                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(grdbg)
                    Dim clr12 As System.Drawing.Color
                    clr12 = cnvcolor.ConvertFromString(grdFore)
                    grd.Styles.Fixed.BackColor = clr10
                    grd.Styles.Fixed.ForeColor = clr12

                    '#########################################################
                    Dim clrev10 As System.Drawing.Color
                    clrev10 = cnvcolor.ConvertFromString(strGrdbgeven)
                    Dim clrev12 As System.Drawing.Color
                    clrev12 = cnvcolor.ConvertFromString(strgrdFreven)
                    grd.Styles.Normal.BackColor = clrev10
                    grd.Styles.Normal.ForeColor = clrev12

                    '#########################################################
                    Dim clrodd10 As System.Drawing.Color
                    clrodd10 = cnvcolor.ConvertFromString(strgrdbgodd)
                    Dim clrodd12 As System.Drawing.Color
                    clrodd12 = cnvcolor.ConvertFromString(strgrdfrodd)
                    grd.Styles.Alternate.BackColor = clrodd10
                    grd.Styles.Alternate.ForeColor = clrodd12

                    '#########################################################
                    Dim clrhigh10 As System.Drawing.Color
                    clrhigh10 = cnvcolor.ConvertFromString(strgrdbghigh)
                    Dim clrhigh12 As System.Drawing.Color
                    clrhigh12 = cnvcolor.ConvertFromString(strgrdfrhigh)
                    grd.Styles.Focus.BackColor = clrhigh10
                    grd.Styles.Focus.ForeColor = clrhigh12

                    grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strgrdEmptyAreaBackColor)

                End If

            Next

        Catch ex As Exception
            ex.Message.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Entry point for painting a whole form. It runs the same pass as SetUserControl and adds a
    ''' UserControl branch, but an error shows a message box titled SET FORM COLORS instead of being
    ''' dropped. It needs PrcModeSetcolours to have returned True first; otherwise the override
    ''' lookup throws and the message box appears before any child is painted.
    ''' </summary>
    Public Sub SetFormColors(ByVal frm As Form)

        Dim ctrl As Control
        Try
            Dim clr1 As System.Drawing.Color
            Dim clr2 As System.Drawing.Color
            Dim cnvcolor As New ColorConverter
            clr1 = cnvcolor.ConvertFromString(strfrmcolor)
            clr2 = cnvcolor.ConvertFromString(strFrmForecolr)
            frm.BackColor = clr1
            frm.ForeColor = clr2
            '
            'set form backcolor by db
            Dim drbackcolorcode As DataRow()
            ' Rows whose ControlName is 'form' hold form-level back colour overrides, matched on
            ' the form's Name.
            drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & frm.Name & "' and ControlName='form'")

            If drbackcolorcode.Length > 0 Then
                frm.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
            End If


            'replace sel color to the txt and bg

            For Each ctrl In frm.Controls


                If TypeOf ctrl Is TextBox Then
                    DesignTextBox(ctrl)
                    clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21

                End If

                ' Only the back colour of a ToolBar is changed.
                If TypeOf ctrl Is ToolBar Then
                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(strfrmcolor)
                    ctrl.BackColor = clr10

                End If

                If TypeOf ctrl Is RadioButton Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If

                If TypeOf ctrl Is ComboBox Then
                    clr1 = cnvcolor.ConvertFromString(strtxtBgclr)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strbgforeclr)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21

                End If

                If TypeOf ctrl Is Button Then
                    ' Every walker skips cmdTakePayment. In this module, PanelButtonsDescign is
                    ' the only method that still passes it to DesignButton.
                    If Not ctrl.Name = "cmdTakePayment" Then
                        Dim clr10 As System.Drawing.Color
                        clr10 = cnvcolor.ConvertFromString(strBtnbackcolor)
                        Dim clr12 As System.Drawing.Color
                        clr12 = cnvcolor.ConvertFromString(strbtnForecolor)
                        ctrl.BackColor = clr10
                        ctrl.ForeColor = clr12
                        DesignButton(ctrl)
                    End If
                End If

                ' Labels take strfrmcolor even when the form's own back colour was replaced by a
                ' 'form' override row, so they can differ from the form behind them.
                If TypeOf ctrl Is Label Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strlblfore)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If

                If TypeOf ctrl Is CheckBox Then
                    clr1 = cnvcolor.ConvertFromString(strfrmcolor)
                    Dim clr21 As System.Drawing.Color
                    clr21 = cnvcolor.ConvertFromString(strlblfore)
                    ctrl.BackColor = clr1
                    ctrl.ForeColor = clr21
                End If

                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(ctrl)
                End If

                If TypeOf ctrl Is TabControl Then

                    Dim tbpages As Control
                    For Each tbpages In ctrl.Controls

                        If TypeOf tbpages Is TabPage Then

                            SetTabPageColors(tbpages)
                        End If

                    Next


                End If

                If TypeOf ctrl Is Panel Then
                    SetPanelColors(ctrl)
                End If

                ' Direct child user controls get their own pass. SetUserControl drops its own
                ' errors, so a failure inside it never reaches this method's message box.
                If TypeOf ctrl Is UserControl Then
                    SetUserControl(ctrl)
                End If

                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then

                    Dim grd As C1.Win.C1FlexGrid.C1FlexGrid
                    grd = ctrl

                    '****************************************************************

                    Dim clr10 As System.Drawing.Color
                    clr10 = cnvcolor.ConvertFromString(grdbg)
                    Dim clr12 As System.Drawing.Color
                    clr12 = cnvcolor.ConvertFromString(grdFore)
                    grd.Styles.Fixed.BackColor = clr10
                    grd.Styles.Fixed.ForeColor = clr12

                    '##################################################
                    Dim clrev10 As System.Drawing.Color
                    clrev10 = cnvcolor.ConvertFromString(strGrdbgeven)
                    Dim clrev12 As System.Drawing.Color
                    clrev12 = cnvcolor.ConvertFromString(strgrdFreven)
                    grd.Styles.Normal.BackColor = clrev10
                    grd.Styles.Normal.ForeColor = clrev12

                    '##################################################
                    Dim clrodd10 As System.Drawing.Color
                    clrodd10 = cnvcolor.ConvertFromString(strgrdbgodd)
                    Dim clrodd12 As System.Drawing.Color
                    clrodd12 = cnvcolor.ConvertFromString(strgrdfrodd)
                    grd.Styles.Alternate.BackColor = clrodd10
                    grd.Styles.Alternate.ForeColor = clrodd12


                    '##################################################

                    Dim clrhigh10 As System.Drawing.Color
                    clrhigh10 = cnvcolor.ConvertFromString(strgrdbghigh)
                    Dim clrhigh12 As System.Drawing.Color
                    clrhigh12 = cnvcolor.ConvertFromString(strgrdfrhigh)
                    grd.Styles.Focus.BackColor = clrhigh10
                    grd.Styles.Focus.ForeColor = clrhigh12


                    '***************************EmptyAreaBackColor*******************************

                    grd.Styles.EmptyArea.BackColor = cnvcolor.ConvertFromString(strgrdEmptyAreaBackColor)

                End If


            Next


        Catch ex As Exception
            ' Painting stops at the control that failed, and controls after it in the collection
            ' keep their earlier colours.
            MsgBox(ex.Message.ToString, MsgBoxStyle.OkOnly, "SET FORM COLORS")
        End Try

    End Sub


    ''' <summary>
    ''' Reshapes the buttons and text boxes directly inside a panel without assigning scheme colours
    ''' first. Buttons still take table overrides through DesignButton, and cmdTakePayment is not
    ''' excluded. Nested containers are not visited, and errors are dropped.
    ''' </summary>
    Public Sub PanelButtonsDescign(ByVal pnl As Panel)

        Try


            'design all buttons in panels
            Dim ctrl1 As Control

            For Each ctrl1 In pnl.Controls

                If TypeOf ctrl1 Is Button Then

                    DesignButton(ctrl1)
                End If
                If TypeOf ctrl1 Is TextBox Then

                    DesignTextBox(ctrl1)
                End If


            Next

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Turns a control into a flat, optionally rounded shape. For a button it sets the flat style,
    ''' swaps in ButtonFontName grown by ButtonFontsize points and, when applybuttoncolor is True,
    ''' applies a per-form, per-control override row. For a text box it only removes the border. Any
    ''' control then shrinks by 2 pixels each way and, when ButtonAngle is positive, is clipped to a
    ''' rounded rectangle.
    ''' </summary>
    Public Sub DesignButton(ByVal bt As Control, Optional ByVal applybuttoncolor As Boolean = True)

        'create border
        Dim borderAngle As Decimal = 40
        ' The corner size comes from ButtonAngle, as loaded from the Button row's ControlAngle.
        borderAngle = ButtonAngle
        If TypeOf bt Is Button Then
            Dim btn As Button = bt
            btn.FlatStyle = FlatStyle.Flat
            btn.FlatAppearance.BorderSize = 0
            ' With a zero angle no region is built and the flat border is one pixel. With a
            ' positive angle the border is zero and the region gives the outline; with a negative
            ' one the border is zero and no region is built.
            If borderAngle = 0 Then
                btn.FlatAppearance.BorderSize = 1
            End If

            'increase font point
            If ButtonFontName <> "" Then
                ' CInt rounds the current size before the points are added: an 8.25-point font
                ' with ButtonFontsize 2 becomes 10 points. The new size is based on the current
                ' font, so every call on the same button grows it again.
                btn.Font = New Font(ButtonFontName, CInt(btn.Font.Size) + ButtonFontsize, btn.Font.Style)

            End If

            If applybuttoncolor Then


                If Not dt_ColorScheme_Control Is Nothing Then

                    ' FindForm gives the top-level form, so overrides are looked up under the form
                    ' name even when the button sits inside a panel or group box.
                    Dim _FormName As String = btn.FindForm().Name
                    Dim drbackcolorcode As DataRow()
                    ' Unlike DesignTextBox, this lookup has no form-name check, so button
                    ' overrides apply on every form.
                    drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & _FormName & "' and ControlName='" & btn.Name & "'")
                    If drbackcolorcode.Length > 0 Then
                        Dim cnvcolor As New ColorConverter
                        bt.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
                        bt.ForeColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("ForeColor"))
                        cnvcolor = Nothing
                    End If

                End If

            End If

        End If
        ' Text boxes reach this branch only when a caller passes one directly; the walkers in this
        ' module send text boxes to DesignTextBox.
        If TypeOf bt Is TextBox Then
            Dim txtcontrol As TextBox = bt

            txtcontrol.BorderStyle = BorderStyle.None

        End If

        ' Every call shrinks the control by 2 pixels in each direction, so a control passed here
        ' more than once loses 2 more pixels each time.
        bt.Width = bt.Width - 2
        bt.Height = bt.Height - 2
        If borderAngle > 0 Then
            ' The path runs clockwise from the top-left corner: four quarter arcs of diameter
            ' borderAngle joined by straight edges. For a 100 by 40 control after the shrink, with
            ' borderAngle 20, the top edge runs from x 20 to 80. The corner boxes sit at (0,0),
            ' (80,0), (80,20) and (0,20), and the side edges have zero length because 40 minus 20
            ' is 20.
            Dim pth As New GraphicsPath()
            pth.StartFigure()
            pth.AddArc(New Rectangle(0, 0, borderAngle, borderAngle), 180, 90)
            pth.AddLine(borderAngle, 0, bt.Width - borderAngle, 0)
            pth.AddArc(New Rectangle(bt.Width - borderAngle, 0, borderAngle, borderAngle), -90, 90)
            pth.AddLine(bt.Width, borderAngle, bt.Width, bt.Height - borderAngle)
            pth.AddArc(New Rectangle(bt.Width - borderAngle, bt.Height - borderAngle, borderAngle, borderAngle), 0, 90)
            pth.AddLine(bt.Width - borderAngle, bt.Height, borderAngle, bt.Height)
            pth.AddArc(New Rectangle(0, bt.Height - borderAngle, borderAngle, borderAngle), 90, 90)
            pth.CloseFigure()
            ' The region clips the control's window, so the parts outside the rounded corners are
            ' neither drawn nor clickable.
            bt.Region = New Region(pth)
            pth.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Applies table overrides and a rounded region to text boxes, but only on the forms named
    ''' frmSales_V1 and frmLogin. On any other form it returns at once and leaves the text box as it
    ''' was.
    ''' </summary>
    Public Sub DesignTextBox(ByVal txt As TextBox)
        'create border
        If txt.FindForm().Name <> "frmSales_V1" And txt.FindForm().Name <> "frmLogin" Then
            Exit Sub
        End If

        'set label colors
        If Not dt_ColorScheme_Control Is Nothing Then

            Dim _FormName As String = txt.FindForm().Name
            Dim drbackcolorcode As DataRow()
            drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & _FormName & "' and ControlName='" & txt.Name & "'")

            If drbackcolorcode.Length > 0 Then
                Dim cnvcolor As New ColorConverter
                txt.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
                txt.ForeColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("ForeColor"))
                cnvcolor = Nothing
            End If

        End If

        ' A positive TextAngle removes the border, centres the text and clips the box to a rounded
        ' rectangle, using the same arc sequence as DesignButton but without the 2-pixel shrink.
        If TextAngle > 0 Then
            txt.BorderStyle = BorderStyle.None
            txt.TextAlign = HorizontalAlignment.Center
            Dim pth As New GraphicsPath()
            pth.StartFigure()
            pth.AddArc(New Rectangle(0, 0, TextAngle, TextAngle), 180, 90)
            pth.AddLine(40, 0, txt.Width - TextAngle, 0)
            pth.AddArc(New Rectangle(txt.Width - TextAngle, 0, TextAngle, TextAngle), -90, 90)
            pth.AddLine(txt.Width, 40, txt.Width, txt.Height - TextAngle)
            pth.AddArc(New Rectangle(txt.Width - TextAngle, txt.Height - TextAngle, TextAngle, TextAngle), 0, 90)
            pth.AddLine(txt.Width - TextAngle, txt.Height, TextAngle, txt.Height)
            pth.AddArc(New Rectangle(0, txt.Height - TextAngle, TextAngle, TextAngle), 90, 90)
            pth.CloseFigure()
            txt.Region = New Region(pth)
            pth.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Gives a panel no border, an optional back colour from its override row and, when PanelAngle
    ''' is positive, a rounded region. In this module it is called only from SetPanelColors, for
    ''' panels on frmSales_V1 or frmLogin.
    ''' </summary>
    Public Sub DesignPanel(ByVal pnl As Panel)
        'create border
        pnl.BorderStyle = System.Windows.Forms.BorderStyle.None

        If Not dt_ColorScheme_Control Is Nothing Then

            Dim _FormName As String = pnl.FindForm().Name
            Dim drbackcolorcode As DataRow()
            drbackcolorcode = dt_ColorScheme_Control.Select("FormName='" & _FormName & "' and ControlName='" & pnl.Name & "'")

            If drbackcolorcode.Length > 0 Then
                Dim cnvcolor As New ColorConverter
                ' Only the back colour is read from the override row for panels; the fore colour
                ' is left as it was.
                pnl.BackColor = cnvcolor.ConvertFromString(drbackcolorcode(0)("BackColor"))
                cnvcolor = Nothing
            End If

        End If

        ' Zero or a negative PanelAngle leaves the panel rectangular, with no border.
        If PanelAngle > 0 Then

            Dim pth As New GraphicsPath()
            pth.StartFigure()
            pth.AddArc(New Rectangle(0, 0, PanelAngle, PanelAngle), 180, 90)
            pth.AddLine(40, 0, pnl.Width - PanelAngle, 0)
            pth.AddArc(New Rectangle(pnl.Width - PanelAngle, 0, PanelAngle, PanelAngle), -90, 90)
            pth.AddLine(pnl.Width, PanelAngle, pnl.Width, pnl.Height - PanelAngle)
            pth.AddArc(New Rectangle(pnl.Width - PanelAngle, pnl.Height - PanelAngle, PanelAngle, PanelAngle), 0, 90)
            pth.AddLine(pnl.Width - PanelAngle, pnl.Height, PanelAngle, pnl.Height)
            pth.AddArc(New Rectangle(0, pnl.Height - PanelAngle, PanelAngle, PanelAngle), 90, 90)
            pth.CloseFigure()
            pnl.Region = New Region(pth)
            pth.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Removes every CR and every LF on its own, so "a" &amp; vbCrLf &amp; "b", "a" &amp; vbLf
    ''' &amp; "b" and "a" &amp; vbCr &amp; "b" all become "ab". A Nothing argument throws on
    ''' Replace.
    ''' </summary>
    Public Function Removenewline(ByVal str As String) As String

        Return str.Replace(vbCr, "").Replace(vbLf, "")

    End Function
    ''' <summary>
    ''' Removes only complete CR LF pairs and every ampersand, then trims spaces from both ends: " A
    ''' &amp; B" &amp; vbCrLf becomes "A  B", with two spaces in the middle. A lone CR or LF is
    ''' kept, and a Nothing argument throws on Replace.
    ''' </summary>
    Public Function Removenewline1(ByVal str As String) As String

        Return Trim(str.Replace(vbCrLf, "").Replace("&", ""))

    End Function
End Module
