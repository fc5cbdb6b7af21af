''' <summary>
''' Loads a colour scheme from the database into module-level properties, then paints WinForms
''' containers and their child controls from those values. PrcModeSetcolours must run first: it
''' copies the first row of each ControlLink group into the properties and caches a per-form,
''' per-control override table in dt_ColorScheme_Control. SetFormColors and SetUserControl walk a
''' top-level container and hand tab pages, group boxes and panels to SetTabPageColors,
''' SetGroupBoxColors and SetPanelColors, which call each other so nested containers are styled too.
''' Buttons then pass through DesignButton, which enlarges the font and lets an override row replace
''' the scheme colours, while DesignPanel clips selected panels to a rounded outline. Colours are
''' kept as strings and converted with ColorConverter at every use, and each method's Try block
''' absorbs any conversion or lookup error.
''' </summary>
Module ModColorSchemes
    ''' <summary>
    ''' Backing fields for the panel colour, button font, grid empty-area and corner-size properties
    ''' near the end of the module; the painting code reads them only through those properties.
    ''' </summary>
    Private _strpnlcolor, _strpnlForecolr As String
    Private _ButtonFontsize As Integer
    Private _ButtonFontName As String
    Private _strgrdEmptyAreaBackColor As String
    Private _ButtonAngle As Decimal
    Private _PanelAngle As Decimal
    ''' <summary>
    ''' Reads View_Color_Scheme once, splits its rows by the ControlLink column and copies row (0)
    ''' of each needed group into the module properties, then caches View_Color_Scheme_bycontrol for
    ''' per-control overrides. It returns True on success. Any exception returns False, including a
    ''' group with no rows while the view has rows. Assignments made before the failing one stay in
    ''' place, and the override table is then not loaded, because its query runs after them.
    ''' </summary>
    Public Function PrcModeSetcolours() As Boolean
        Try
            Dim dtcolors As DataTable = LoadDataTable("select * from View_Color_Scheme")
            ' Each Select returns only the rows whose ControlLink matches exactly, so the result
            ' can be an empty array; indexing (0) on an empty array below throws and sends control
            ' to the Catch.
            Dim dtForm() As DataRow = dtcolors.Select("ControlLink = 'Background'")
            Dim dtbutton() As DataRow = dtcolors.Select("ControlLink = 'Button'")
            Dim dttextBox() As DataRow = dtcolors.Select("ControlLink = 'TextBox'")
            Dim dtTitle() As DataRow = dtcolors.Select("ControlLink = 'Title(header)'")
            Dim dtFooter() As DataRow = dtcolors.Select("ControlLink = 'Footer'")
            Dim dtTextBox_required() As DataRow = dtcolors.Select("ControlLink = 'TextBoxrequired'")
            Dim dtTab() As DataRow = dtcolors.Select("ControlLink = 'tabs'")
            Dim dtLabel() As DataRow = dtcolors.Select("ControlLink = 'label'")
            Dim dtgrid() As DataRow = dtcolors.Select("ControlLink = 'Grid'")
            Dim dtNewTitle() As DataRow = dtcolors.Select("ControlLink = 'Title_Header'")
            Dim dtNePanel() As DataRow = dtcolors.Select("ControlLink = 'Panel'")

            ' With an empty view nothing here is assigned, yet the override table is still loaded
            ' and True is returned, so the painting methods then convert unset colour strings and
            ' fail inside their own Try blocks.
            If dtcolors.Rows.Count > 0 Then
                ' Only row (0) of each group is read; any further rows with the same ControlLink
                ' are ignored.
                strfrmcolor = getStringValue(dtForm(0)("BackColor"), True)
                strFrmForecolr = getStringValue(dtForm(0)("Forecolor"), True)
                strBtnbackcolor = getStringValue(dtbutton(0)("BackColor"), True)
                strbtnForecolor = getStringValue(dtbutton(0)("Forecolor"), True)
                ButtonFontName = getStringValue(dtbutton(0)("FontName"), True)
                ' The Decimal is converted implicitly to Integer with round-half-to-even, so 1.5
                ' becomes 2 and 2.5 also becomes 2; DesignButton adds this number of points to
                ' each button's rounded font size.
                ButtonFontsize = getDecimalValue(dtbutton(0)("IncreaseFontbypoints"))
                ButtonAngle = 40
                ButtonAngle = getDecimalValue(dtbutton(0)("ControlAngle"))
                strtxtBgclr = getStringValue(dttextBox(0)("BackColor"), True)
                strbgforeclr = getStringValue(dttextBox(0)("Forecolor"), True)
                strlblbg = getStringValue(dtLabel(0)("BackColor"), True)
                strlblfore = getStringValue(dtLabel(0)("Forecolor"), True)
                strTabColor = getStringValue(dtTab(0)("BackColor"), True)
                strtabForecolor = getStringValue(dtTab(0)("Forecolor"), True)

                ' The Grid row supplies every grid colour: its plain BackColor and Forecolor go to
                ' fixed cells, and the even, odd, highlight and empty-area columns go to the
                ' matching grid styles.
                grdbg = getStringValue(dtgrid(0)("BackColor"), True)
                grdFore = getStringValue(dtgrid(0)("Forecolor"), True)
                strGrdbgeven = getStringValue(dtgrid(0)("Default_GridEven_Backcolor"), True)
                strgrdFreven = getStringValue(dtgrid(0)("Default_GridEven_Forecolor"), True)
                strgrdbgodd = getStringValue(dtgrid(0)("Default_Gridodd_Backcolor"), True)
                strgrdfrodd = getStringValue(dtgrid(0)("Default_Gridodd_Forecolor"), True)
                strgrdbghigh = getStringValue(dtgrid(0)("Default_Gridhighlight_Backcolor"), True)
                strgrdfrhigh = getStringValue(dtgrid(0)("Default_Gridhighlight_Forecolor"), True)
                strgrdEmptyAreaBackColor = getStringValue(dtgrid(0)("Default_EmptyArea_BackColor"), True)

                strTitle_bgHeader = getStringValue(dtNewTitle(0)("BackColor"), True)
                strTitle_frHeader = getStringValue(dtNewTitle(0)("Forecolor"), True)
                ' The Panel row gives only a background colour and the corner size; PanelAngle
                ' becomes the width and height of each corner arc drawn by DesignPanel.
                strpnlcolor = getStringValue(dtNePanel(0)("BackColor"), True)
                PanelAngle = getDecimalValue(dtNePanel(0)("ControlAngle"))
            End If

            ' The whole override table is kept so that SetPanelColors, DesignButton, DesignPanel,
            ' SetFormColors and SetUserControl can filter it by FormName and ControlName when they
            ' paint.
            dt_ColorScheme_Control = LoadDataTable("select * from View_Color_Scheme_bycontrol")
            Return True
        Catch ex As Exception
            ' The message is read but not stored; the caller learns of the failure only through
            ' the False return.
            ex.Message.ToString()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Paints a panel and its direct children from the loaded scheme, recursing into nested panels
    ''' and group boxes. Colour strings must be in a form ColorConverter accepts, such as "Red" or
    ''' "#FF0000". An exception outside the label block ends the walk of this panel through the
    ''' outer Catch, so the remaining children keep their previous colours.
    ''' </summary>
    Public Sub SetPanelColors(ByVal ctrl1 As Panel)
        Try

            Dim ctrl3 As Control
            Dim ctrl2 As Control
            Dim ctrl As Control

            Dim cc As New ColorConverter()
            ' The panel background comes from the Panel row, unlike group boxes and tab pages,
            ' which take the form background colour.
            ctrl1.BackColor = CType(cc.ConvertFromString(strpnlcolor), Color)

            ' FindForm walks up the parent chain and returns Nothing when the panel is not yet on
            ' a form; reading Name then throws and the outer Catch ends this method. Only panels
            ' on these two forms get the border removal, override lookup and rounded outline of
            ' DesignPanel.
            If ctrl1.FindForm.Name = "frmSales_V1" Or ctrl1.FindForm.Name = "frmLogin" Then
                DesignPanel(ctrl1)
            End If

            ' Only direct children are visited in this loop; deeper levels are reached through the
            ' Panel and GroupBox branches below.
            For Each ctrl In ctrl1.Controls
                If TypeOf ctrl Is Label Then
                    ' The inner Try keeps a bad override row or colour string on one label from
                    ' stopping the loop for the panel's other children.
                    Try
                        ' When the override table was never loaded, labels in panels keep whatever
                        ' colours they already had.
                        If Not dt_ColorScheme_Control Is Nothing Then
                            Dim FormName As String = ctrl.FindForm.Name
                            ' The row must match both the owning form's Name and the label's Name;
                            ' with several matches only the first row is used.
                            Dim dt() As DataRow = dt_ColorScheme_Control.Select("FormName='" & FormName & "' and ControlName='" & ctrl.Name & "'")
                            If dt.Length > 0 Then
                                ctrl.BackColor = CType(cc.ConvertFromString(dt(0)("BackColor")), Color)
                                ctrl.ForeColor = CType(cc.ConvertFromString(dt(0)("ForeColor")), Color)
                            Else

                                Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                                Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                                ' Without an override the label is transparent, so the panel's
                                ' colour shows behind its text, and only the text colour comes
                                ' from the Label row.
                                ctrl.BackColor = Color.Transparent
                                ctrl.ForeColor = lblFrColr
                            End If
                        End If
                    Catch
                    End Try
                End If

                ' Check boxes never consult the override table; they are always transparent with
                ' the Label row's text colour.
                If TypeOf ctrl Is CheckBox Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is TextBox Then
                End If
                ' Combo boxes share the TextBox row's background and text colours.
                If TypeOf ctrl Is ComboBox Then
                    Dim txtBgClr As Color = CType(cc.ConvertFromString(strtxtBgclr), Color)
                    Dim txtFrColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = txtBgClr
                    ctrl.ForeColor = txtFrColr
                End If
                ' A button named cmdTakePayment keeps its own colours and font. Every other button
                ' first gets the Button row colours, then DesignButton enlarges its font and may
                ' replace those colours with an override row, so the override wins.
                If TypeOf ctrl Is Button Then
                    If ctrl.Name <> "cmdTakePayment" Then
                        Dim btnbgClr As Color = CType(cc.ConvertFromString(strBtnbackcolor), Color)
                        Dim btnFrclr As Color = CType(cc.ConvertFromString(strbtnForecolor), Color)
                        ctrl.BackColor = btnbgClr
                        ctrl.ForeColor = btnFrclr

                        DesignButton(ctrl)
                    End If
                End If
                ' SetPanelColors and SetGroupBoxColors call each other, so any depth of nested
                ' panels and group boxes is painted; a TabControl inside a panel is not descended
                ' into.
                If TypeOf ctrl Is Panel Then
                    SetPanelColors(CType(ctrl, Panel))
                End If
                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(CType(ctrl, GroupBox))
                End If

                ' Fixed cells take the Grid row's plain colours, Normal takes the even pair and
                ' Alternate the odd pair, so data rows alternate between the two.
                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then
                    Dim ctrlGrid As C1.Win.C1FlexGrid.C1FlexGrid
                    ctrlGrid = CType(ctrl, C1.Win.C1FlexGrid.C1FlexGrid)
                    Dim grdBgFixed As Color = CType(cc.ConvertFromString(grdbg), Color)
                    Dim grdFrFixed As Color = CType(cc.ConvertFromString(grdFore), Color)
                    ctrlGrid.Styles.Fixed.BackColor = grdBgFixed
                    ctrlGrid.Styles.Fixed.ForeColor = grdFrFixed

                    Dim grdBgEven As Color = CType(cc.ConvertFromString(strGrdbgeven), Color)
                    Dim grdFrEven As Color = CType(cc.ConvertFromString(strgrdFreven), Color)
                    ctrlGrid.Styles.Normal.BackColor = grdBgEven
                    ctrlGrid.Styles.Normal.ForeColor = grdFrEven

                    Dim grdBgOdd As Color = CType(cc.ConvertFromString(strgrdbgodd), Color)
                    Dim grdFrOdd As Color = CType(cc.ConvertFromString(strgrdfrodd), Color)
                    ctrlGrid.Styles.Alternate.BackColor = grdBgOdd
                    ctrlGrid.Styles.Alternate.ForeColor = grdFrOdd

                    ' Highlight and Focus receive the same pair, so the selected range and the
                    ' cursor cell are drawn in the same colours.
                    ctrlGrid.Styles.Highlight.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Highlight.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)

                    ctrlGrid.Styles.Focus.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Focus.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)
                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strfrmcolor), Color)
                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strgrdEmptyAreaBackColor), Color)
                End If
            Next ctrl

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Paints a group box with the form background and the label text colour, then its direct
    ''' children. Labels copy the group box's own background instead of becoming transparent, and no
    ''' label override lookup is done here, although buttons still get one through DesignButton.
    ''' Nested panels and group boxes recurse through SetPanelColors and this method.
    ''' </summary>
    Public Sub SetGroupBoxColors(ByVal ctrl1 As GroupBox)
        Try
            Dim ctrl As Control
            Dim ctrl3 As Control
            Dim ctrl2 As Control
            Dim cc As New ColorConverter()

            Dim backColor As Color

            ' The group box uses the Background row's colour, not the Panel row's, so it blends
            ' with the form behind it.
            ctrl1.BackColor = CType(cc.ConvertFromString(strfrmcolor), Color)
            ctrl1.ForeColor = CType(cc.ConvertFromString(strlblfore), Color)

            For Each ctrl In ctrl1.Controls
                If TypeOf ctrl Is Label Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ' The label takes the background just set on the group box, so both read from
                    ' the same Background row value.
                    ctrl.BackColor = ctrl1.BackColor
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is CheckBox Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is TextBox Then
                End If

                If TypeOf ctrl Is ComboBox Then
                    Dim txtBgClr As Color = CType(cc.ConvertFromString(strtxtBgclr), Color)
                    Dim txtFrColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = txtBgClr
                    ctrl.ForeColor = txtFrColr
                End If
                ' Same rule as in SetPanelColors: cmdTakePayment is left alone, and every other
                ' button gets the scheme colours first and then DesignButton.
                If TypeOf ctrl Is Button Then
                    If ctrl.Name <> "cmdTakePayment" Then
                        Dim btnbgClr As Color = CType(cc.ConvertFromString(strBtnbackcolor), Color)
                        Dim btnFrclr As Color = CType(cc.ConvertFromString(strbtnForecolor), Color)
                        ctrl.BackColor = btnbgClr
                        ctrl.ForeColor = btnFrclr

                        DesignButton(ctrl)
                    End If

                End If
                ' The grid styles are set exactly as in SetPanelColors, from the same Grid row
                ' values.
                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then
                    Dim ctrlGrid As C1.Win.C1FlexGrid.C1FlexGrid
                    ctrlGrid = CType(ctrl, C1.Win.C1FlexGrid.C1FlexGrid)
                    Dim grdBgFixed As Color = CType(cc.ConvertFromString(grdbg), Color)
                    Dim grdFrFixed As Color = CType(cc.ConvertFromString(grdFore), Color)
                    ctrlGrid.Styles.Fixed.BackColor = grdBgFixed
                    ctrlGrid.Styles.Fixed.ForeColor = grdFrFixed

                    Dim grdBgEven As Color = CType(cc.ConvertFromString(strGrdbgeven), Color)
                    Dim grdFrEven As Color = CType(cc.ConvertFromString(strgrdFreven), Color)
                    ctrlGrid.Styles.Normal.BackColor = grdBgEven
                    ctrlGrid.Styles.Normal.ForeColor = grdFrEven

                    Dim grdBgOdd As Color = CType(cc.ConvertFromString(strgrdbgodd), Color)
                    Dim grdFrOdd As Color = CType(cc.ConvertFromString(strgrdfrodd), Color)
                    ctrlGrid.Styles.Alternate.BackColor = grdBgOdd
                    ctrlGrid.Styles.Alternate.ForeColor = grdFrOdd

                    ctrlGrid.Styles.Highlight.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Highlight.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)

                    ctrlGrid.Styles.Focus.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Focus.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)
                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strgrdEmptyAreaBackColor), Color)
                End If
                ' Recursion into nested containers; a failure inside a nested call is caught there
                ' and does not stop this loop.
                If TypeOf ctrl Is Panel Then
                    SetPanelColors(CType(ctrl, Panel))
                End If
                If TypeOf ctrl Is GroupBox Then

                    SetGroupBoxColors(CType(ctrl, GroupBox))

                End If

            Next ctrl

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Paints one tab page and its direct children with the same rules as SetGroupBoxColors. Pages
    ''' reach this method from SetFormColors and SetUserControl; the TabControl that holds them is
    ''' never painted itself.
    ''' </summary>
    Public Sub SetTabPageColors(ByVal child As TabPage)
        Try


            Dim ctrl As Control
            Dim cc As New ColorConverter()

            ' The page takes the form background and label text colour, so its labels and the page
            ' share one background.
            child.BackColor = CType(cc.ConvertFromString(strfrmcolor), Color)

            child.ForeColor = CType(cc.ConvertFromString(strlblfore), Color)
            For Each ctrl In child.Controls
                If TypeOf ctrl Is Label Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ' Labels copy the page background set above rather than becoming transparent.
                    ctrl.BackColor = child.BackColor
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is CheckBox Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is TextBox Then
                End If
                If TypeOf ctrl Is ComboBox Then
                    Dim txtBgClr As Color = CType(cc.ConvertFromString(strtxtBgclr), Color)
                    Dim txtFrColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = txtBgClr
                    ctrl.ForeColor = txtFrColr
                End If
                If TypeOf ctrl Is Button Then
                    If ctrl.Name <> "cmdTakePayment" Then
                        Dim btnbgClr As Color = CType(cc.ConvertFromString(strBtnbackcolor), Color)
                        Dim btnFrclr As Color = CType(cc.ConvertFromString(strbtnForecolor), Color)
                        ctrl.BackColor = btnbgClr
                        ctrl.ForeColor = btnFrclr

                        DesignButton(ctrl)
                    End If

                End If
                ' Nested group boxes and panels are handed to their own painters, which recurse
                ' further.
                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(CType(ctrl, GroupBox))

                End If
                If TypeOf ctrl Is Panel Then
                    SetPanelColors(CType(ctrl, Panel))
                End If

                ' Grid styles follow the same even, odd, highlight and empty-area mapping as the
                ' other container painters.
                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then
                    Dim ctrlGrid As C1.Win.C1FlexGrid.C1FlexGrid
                    ctrlGrid = CType(ctrl, C1.Win.C1FlexGrid.C1FlexGrid)
                    Dim grdBgFixed As Color = CType(cc.ConvertFromString(grdbg), Color)
                    Dim grdFrFixed As Color = CType(cc.ConvertFromString(grdFore), Color)
                    ctrlGrid.Styles.Fixed.BackColor = grdBgFixed
                    ctrlGrid.Styles.Fixed.ForeColor = grdFrFixed

                    Dim grdBgEven As Color = CType(cc.ConvertFromString(strGrdbgeven), Color)
                    Dim grdFrEven As Color = CType(cc.ConvertFromString(strgrdFreven), Color)
                    ctrlGrid.Styles.Normal.BackColor = grdBgEven
                    ctrlGrid.Styles.Normal.ForeColor = grdFrEven

                    Dim grdBgOdd As Color = CType(cc.ConvertFromString(strgrdbgodd), Color)
                    Dim grdFrOdd As Color = CType(cc.ConvertFromString(strgrdfrodd), Color)
                    ctrlGrid.Styles.Alternate.BackColor = grdBgOdd
                    ctrlGrid.Styles.Alternate.ForeColor = grdFrOdd

                    ctrlGrid.Styles.Highlight.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Highlight.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)

                    ctrlGrid.Styles.Focus.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Focus.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)
                    Dim grdBgEmptyArea As Color = CType(cc.ConvertFromString(strfrmcolor), Color)

                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strgrdEmptyAreaBackColor), Color)

                End If
            Next ctrl
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Paints a UserControl the way SetFormColors paints a Form, except that a TabPage sitting
    ''' directly in its Controls is not handled. The override table must be loaded first: the Select
    ''' on it is not guarded, so with Nothing the exception lands after the background is set and
    ''' every child is skipped.
    ''' </summary>
    Public Sub SetUserControl(ByVal frm As UserControl)
        Try
            Dim ctrl3, ctrl, ctrl2 As Control
            Dim cc As New ColorConverter()
            Dim backColor As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
            Dim foreColor As Color = CType(cc.ConvertFromString(strFrmForecolr), Color)
            ' Background and text colours come from the Background row before any override is
            ' applied.
            frm.BackColor = backColor
            frm.ForeColor = foreColor


            ' A row with ControlName 'form' and this control's Name replaces only the background;
            ' the text colour stays from the Background row.
            Dim dt() As DataRow = dt_ColorScheme_Control.Select("FormName='" & frm.Name & "' and ControlName='form'")
            If dt.Length > 0 Then
                frm.BackColor = CType(cc.ConvertFromString(dt(0)("BackColor")), Color)
            End If

            For Each ctrl In frm.Controls
                If TypeOf ctrl Is TextBox Then
                End If

                ' Toolbars take only the form background; their text colour is not changed.
                If TypeOf ctrl Is ToolBar Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)

                    ctrl.BackColor = FrmBgClr
                End If

                ' Radio buttons get a solid form background with the TextBox row's text colour,
                ' while check boxes below use the label colour on a transparent background.
                If TypeOf ctrl Is RadioButton Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim ForeColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = FrmBgClr
                    ctrl.ForeColor = ForeColr
                End If

                If TypeOf ctrl Is ComboBox Then
                    Dim txtBgClr As Color = CType(cc.ConvertFromString(strtxtBgclr), Color)
                    Dim txtFrColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = txtBgClr
                    ctrl.ForeColor = txtFrColr
                End If

                If TypeOf ctrl Is Button Then
                    If ctrl.Name <> "cmdTakePayment" Then
                        Dim btnbgClr As Color = CType(cc.ConvertFromString(strBtnbackcolor), Color)
                        Dim btnFrclr As Color = CType(cc.ConvertFromString(strbtnForecolor), Color)
                        ctrl.BackColor = btnbgClr
                        ctrl.ForeColor = btnFrclr

                        DesignButton(ctrl)
                    End If

                End If
                ' Top-level labels get the form background as a solid colour, not the transparent
                ' background used for labels inside panels.
                If TypeOf ctrl Is Label Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = FrmBgClr1
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is CheckBox Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(CType(ctrl, GroupBox))
                End If
                ' Only the TabPage children of a TabControl are passed on; the TabControl's own
                ' colours are not changed.
                If TypeOf ctrl Is TabControl Then
                    For Each ctrl2 In ctrl.Controls
                        If (TypeOf ctrl2 Is TabPage) Then
                            SetTabPageColors(CType(ctrl2, TabPage))
                        End If
                    Next ctrl2
                End If
                If TypeOf ctrl Is Panel Then
                    SetPanelColors(CType(ctrl, Panel))
                End If
                ' The grid gets the same six styles as in the container painters; the even pair
                ' goes to Normal and the odd pair to Alternate.
                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then
                    Dim ctrlGrid As C1.Win.C1FlexGrid.C1FlexGrid
                    ctrlGrid = CType(ctrl, C1.Win.C1FlexGrid.C1FlexGrid)
                    Dim grdBgFixed As Color = CType(cc.ConvertFromString(grdbg), Color)
                    Dim grdFrFixed As Color = CType(cc.ConvertFromString(grdFore), Color)
                    ctrlGrid.Styles.Fixed.BackColor = grdBgFixed
                    ctrlGrid.Styles.Fixed.ForeColor = grdFrFixed

                    Dim grdBgEven As Color = CType(cc.ConvertFromString(strGrdbgeven), Color)
                    Dim grdFrEven As Color = CType(cc.ConvertFromString(strgrdFreven), Color)
                    ctrlGrid.Styles.Normal.BackColor = grdBgEven
                    ctrlGrid.Styles.Normal.ForeColor = grdFrEven


                    Dim grdBgOdd As Color = CType(cc.ConvertFromString(strgrdbgodd), Color)
                    Dim grdFrOdd As Color = CType(cc.ConvertFromString(strgrdfrodd), Color)

                    ctrlGrid.Styles.Highlight.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Highlight.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)
                    ctrlGrid.Styles.Alternate.BackColor = grdBgOdd
                    ctrlGrid.Styles.Alternate.ForeColor = grdFrOdd

                    ctrlGrid.Styles.Focus.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Focus.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)
                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strgrdEmptyAreaBackColor), Color)

                End If

            Next ctrl

        Catch ex As Exception
            ' Errors are absorbed here; controls after the failing one keep their previous
            ' colours.
            ex.Message.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Entry point for painting a whole form. It sets the form colours, applies any form-wide
    ''' override row, then paints direct children and hands containers to the recursive painters.
    ''' dt_ColorScheme_Control must be loaded first, because a Nothing table makes the Select below
    ''' throw and the Catch then skips every child.
    ''' </summary>
    Public Sub SetFormColors(ByVal frm As Form)
        Try

            Dim ctrl3, ctrl, ctrl2 As Control

            Dim cc As New ColorConverter()
            Dim backColor As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
            Dim foreColor As Color = CType(cc.ConvertFromString(strFrmForecolr), Color)
            frm.BackColor = backColor
            frm.ForeColor = foreColor

            ' The override row is found by the form's Name with ControlName 'form' and changes
            ' only the background colour.
            Dim dt() As DataRow = dt_ColorScheme_Control.Select("FormName='" & frm.Name & "' and ControlName='form'")
            If dt.Length > 0 Then
                frm.BackColor = CType(cc.ConvertFromString(dt(0)("BackColor")), Color)
            End If

            For Each ctrl In frm.Controls
                If TypeOf ctrl Is TextBox Then
                End If

                If TypeOf ctrl Is ToolBar Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    ctrl.BackColor = FrmBgClr
                End If

                If TypeOf ctrl Is RadioButton Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim ForeColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = FrmBgClr
                    ctrl.ForeColor = ForeColr
                End If

                If TypeOf ctrl Is ComboBox Then
                    Dim txtBgClr As Color = CType(cc.ConvertFromString(strtxtBgclr), Color)
                    Dim txtFrColr As Color = CType(cc.ConvertFromString(strbgforeclr), Color)
                    ctrl.BackColor = txtBgClr
                    ctrl.ForeColor = txtFrColr
                End If

                ' Scheme colours are applied before DesignButton so that an override row for this
                ' button can replace them.
                If TypeOf ctrl Is Button Then
                    If ctrl.Name <> "cmdTakePayment" Then
                        Dim btnbgClr As Color = CType(cc.ConvertFromString(strBtnbackcolor), Color)
                        Dim btnFrclr As Color = CType(cc.ConvertFromString(strbtnForecolor), Color)
                        ctrl.BackColor = btnbgClr
                        ctrl.ForeColor = btnFrclr
                        DesignButton(ctrl)
                    End If

                End If
                ' Top-level labels use the form background as a solid colour with the Label row's
                ' text colour.
                If TypeOf ctrl Is Label Then
                    Dim FrmBgClr1 As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = FrmBgClr1
                    ctrl.ForeColor = lblFrColr
                End If

                If TypeOf ctrl Is CheckBox Then
                    Dim FrmBgClr As Color = CType(cc.ConvertFromString(strfrmcolor), Color)
                    Dim lblFrColr As Color = CType(cc.ConvertFromString(strlblfore), Color)
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = lblFrColr
                End If
                If TypeOf ctrl Is GroupBox Then
                    SetGroupBoxColors(CType(ctrl, GroupBox))
                End If
                If TypeOf ctrl Is TabControl Then
                    For Each ctrl2 In ctrl.Controls
                        If (TypeOf ctrl2 Is TabPage) Then
                            SetTabPageColors(CType(ctrl2, TabPage))
                        End If
                    Next ctrl2
                End If
                ' A TabPage placed directly in the form's Controls is painted too, besides pages
                ' reached through a TabControl.
                If TypeOf ctrl Is TabPage Then
                    SetTabPageColors(CType(ctrl, TabPage))
                End If
                If TypeOf ctrl Is Panel Then
                    SetPanelColors(CType(ctrl, Panel))
                End If
                ' Grid styling matches the container painters, so a grid looks the same wherever
                ' it sits.
                If TypeOf ctrl Is C1.Win.C1FlexGrid.C1FlexGrid Then
                    Dim ctrlGrid As C1.Win.C1FlexGrid.C1FlexGrid
                    ctrlGrid = CType(ctrl, C1.Win.C1FlexGrid.C1FlexGrid)
                    Dim grdBgFixed As Color = CType(cc.ConvertFromString(grdbg), Color)
                    Dim grdFrFixed As Color = CType(cc.ConvertFromString(grdFore), Color)
                    ctrlGrid.Styles.Fixed.BackColor = grdBgFixed
                    ctrlGrid.Styles.Fixed.ForeColor = grdFrFixed

                    Dim grdBgEven As Color = CType(cc.ConvertFromString(strGrdbgeven), Color)
                    Dim grdFrEven As Color = CType(cc.ConvertFromString(strgrdFreven), Color)
                    ctrlGrid.Styles.Normal.BackColor = grdBgEven
                    ctrlGrid.Styles.Normal.ForeColor = grdFrEven

                    Dim grdBgOdd As Color = CType(cc.ConvertFromString(strgrdbgodd), Color)
                    Dim grdFrOdd As Color = CType(cc.ConvertFromString(strgrdfrodd), Color)
                    ctrlGrid.Styles.Alternate.BackColor = grdBgOdd
                    ctrlGrid.Styles.Alternate.ForeColor = grdFrOdd

                    ctrlGrid.Styles.Highlight.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Highlight.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)

                    ctrlGrid.Styles.Focus.BackColor = CType(cc.ConvertFromString(strgrdbghigh), Color)
                    ctrlGrid.Styles.Focus.ForeColor = CType(cc.ConvertFromString(strgrdfrhigh), Color)

                    ctrlGrid.Styles.EmptyArea.BackColor = CType(cc.ConvertFromString(strgrdEmptyAreaBackColor), Color)

                End If
            Next ctrl

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Restyles the buttons of one panel without painting the panel itself. DesignButton runs with
    ''' applybuttoncolor left True, so override rows still apply. Text boxes are handed to
    ''' DesignTextBox, and nested containers are not visited.
    ''' </summary>
    Public Sub PanelButtonsDescign(ByVal pnl As Panel)
        Try

            For Each ctrl As Control In pnl.Controls
                If TypeOf ctrl Is Button Then
                    DesignButton(ctrl)
                End If
                If TypeOf ctrl Is TextBox Then
                    DesignTextBox(ctrl)
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The new font size is CInt(current size) plus ButtonFontsize: an 8.25 pt font with
    ''' ButtonFontsize 2 becomes CInt(8.25) = 8, plus 2, giving 10 pt in ButtonFontName with the
    ''' style kept. Because the size builds on the current font, each further call on the same
    ''' button adds the increase again. A ButtonFontName of Nothing or "" counts as empty in VB
    ''' string comparison and leaves the font unchanged. With applybuttoncolor False only the font
    ''' changes.
    ''' </summary>
    Public Sub DesignButton(ByVal bt As Control, Optional applybuttoncolor As Boolean = True)
        Try
            If TypeOf bt Is Button Then
                Dim btndesign As Button = bt
                If ButtonFontName <> "" Then btndesign.Font = New Font(ButtonFontName, CInt(btndesign.Font.Size) + ButtonFontsize, btndesign.Font.Style)
                If applybuttoncolor Then
                    If Not dt_ColorScheme_Control Is Nothing Then
                        ' The font is already set before this point, so when FindForm returns
                        ' Nothing the resulting exception skips only the colour override.
                        Dim FormName As String = btndesign.FindForm.Name
                        Dim dt() As DataRow = dt_ColorScheme_Control.Select("FormName='" & FormName & "' and ControlName='" & btndesign.Name & "'")
                        If dt.Length > 0 Then
                            Dim cc As New ColorConverter
                            ' This runs after the callers have set the scheme colours, so a
                            ' matching row always wins over the Button row.
                            bt.BackColor = CType(cc.ConvertFromString(dt(0)("BackColor")), Color)
                            bt.ForeColor = CType(cc.ConvertFromString(dt(0)("ForeColor")), Color)
                            cc = Nothing
                        End If
                    End If
                End If
            End If

            ' A TextBox passed in here only loses its border; no colour or font is changed.
            If TypeOf bt Is TextBox Then
                Dim txtdesign As TextBox = bt
                txtdesign.BorderStyle = BorderStyle.None
            End If

        Catch
        End Try
    End Sub
    Public Sub DesignTextBox(ByVal txt As TextBox)
        Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Removes the panel border, applies any override background, then clips the panel to a rounded
    ''' rectangle whose corner arcs are PanelAngle pixels wide and high.
    ''' </summary>
    Public Sub DesignPanel(ByVal pnl As Panel)
        Try
            pnl.BorderStyle = BorderStyle.None
            If Not dt_ColorScheme_Control Is Nothing Then
                Dim FormName As String = pnl.FindForm.Name
                Dim dt() As DataRow = dt_ColorScheme_Control.Select("FormName='" & FormName & "' and ControlName='" & pnl.Name & "'")
                If dt.Length > 0 Then
                    Dim cc As New ColorConverter()
                    pnl.BackColor = CType(cc.ConvertFromString(dt(0)("BackColor")), Color)
                    cc = Nothing
                End If
            End If

            ' For a 200 x 100 panel with PanelAngle 20, the arcs sit in the squares at (0,0),
            ' (180,0), (180,80) and (0,80), each 20 x 20, and the right edge runs from (200,20) to
            ' (200,80).
            Dim pa As New Drawing2D.GraphicsPath
            pa.StartFigure()
            ' Rectangle takes Integer values, so the Decimal PanelAngle is converted implicitly
            ' with round-half-to-even.
            pa.AddArc(New Rectangle(0, 0, PanelAngle, PanelAngle), 180, 90)
            pa.AddLine(40, 0, pnl.Width - PanelAngle, 0)
            ' Arc start angles go clockwise from 180, -90, 0 to 90 degrees, each sweeping 90, so
            ' the corners are drawn in order top-left, top-right, bottom-right and bottom-left.
            pa.AddArc(New Rectangle(pnl.Width - PanelAngle, 0, PanelAngle, PanelAngle), -90, 90)
            pa.AddLine(pnl.Width, PanelAngle, pnl.Width, pnl.Height - PanelAngle)
            pa.AddArc(New Rectangle(pnl.Width - PanelAngle, pnl.Height - PanelAngle, PanelAngle, PanelAngle), 0, 90)
            pa.AddLine(pnl.Width - PanelAngle, pnl.Height, PanelAngle, pnl.Height)
            pa.AddArc(New Rectangle(0, pnl.Height - PanelAngle, PanelAngle, PanelAngle), 90, 90)


            ' CloseFigure joins the last arc back to the first, giving a closed outline the Region
            ' can fill.
            pa.CloseFigure()
            ' The Region limits both painting and mouse hits to the path, so the clipped corners
            ' show what lies behind. The shape uses the size at the time of the call; resizing the
            ' panel later does not update it.
            pnl.Region = New Region(pa)
            pa.Dispose()

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Strips every carriage return and line feed, so "A" &amp; vbCrLf &amp; "B" becomes "AB"; a
    ''' Nothing argument throws NullReferenceException.
    ''' </summary>
    Public Function Removenewline(ByVal str As String) As String
        Return str.Replace(vbCr, "").Replace(vbLf, "")
    End Function
    Public _strbtnfont As String
    ''' <summary>
    ''' Override table loaded by PrcModeSetcolours and Nothing until then. DesignButton, DesignPanel
    ''' and the label code in SetPanelColors check for Nothing and skip overrides; SetFormColors and
    ''' SetUserControl do not check.
    ''' </summary>
    Public dt_ColorScheme_Control As DataTable
    Public _strBtnbackcolor As String
    Public _strbtnForecolor As String

    Public _strTitle_bgHeader As String
    Public _strTitle_frHeader As String
    ''' <summary>
    ''' Filled from the Title_Header row's BackColor by PrcModeSetcolours.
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

    ''' <summary>
    ''' Button row background, applied to every button except cmdTakePayment before DesignButton
    ''' looks for an override.
    ''' </summary>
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
    Public _strfrmcolor As String
    Public _strFrmForecolr As String
    ''' <summary>
    ''' Background row colour, used for forms, user controls, group boxes, tab pages, toolbars,
    ''' radio buttons and top-level labels.
    ''' </summary>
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
    ''' <summary>
    ''' The Panel row's background, read by SetPanelColors for every panel it visits, including
    ''' nested ones.
    ''' </summary>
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
    Public _strtxtBgclr As String
    Public _strbgforeclr As String
    ''' <summary>
    ''' TextBox row background, applied to combo boxes in every container painter.
    ''' </summary>
    Public Property strtxtBgclr() As String
        Get
            Return _strtxtBgclr
        End Get
        Set(ByVal value As String)
            _strtxtBgclr = value
        End Set
    End Property
    ''' <summary>
    ''' TextBox row text colour, used for combo boxes and also as the text colour of top-level radio
    ''' buttons.
    ''' </summary>
    Public Property strbgforeclr() As String
        Get
            Return _strbgforeclr
        End Get
        Set(ByVal value As String)
            _strbgforeclr = value
        End Set
    End Property
    Public _strlblbg As String
    Public _strlblfore As String
    Public Property strlblbg() As String
        Get
            Return _strlblbg
        End Get
        Set(ByVal value As String)
            _strlblbg = value
        End Set
    End Property
    ''' <summary>
    ''' Label row text colour, shared by labels, check boxes, group boxes and tab pages.
    ''' </summary>
    Public Property strlblfore() As String
        Get
            Return _strlblfore
        End Get
        Set(ByVal value As String)
            _strlblfore = value
        End Set
    End Property
    Public _grdbg As String
    Public _grdFore As String
    ''' <summary>
    ''' Colours for the grid's fixed rows and columns, taken from the Grid row's plain BackColor and
    ''' Forecolor.
    ''' </summary>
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
    Public _strGrdbgeven As String
    Public _strgrdFreven As String
    Public _strgrdbgodd As String
    Public _strgrdfrodd As String
    Public _strgrdbghigh As String
    Public _strgrdfrhigh As String
    ''' <summary>
    ''' Even colours go to the grid's Normal style and odd colours to Alternate; the highlight pair
    ''' serves both Highlight and Focus.
    ''' </summary>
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
    Public _strTabColor As String
    ''' <summary>
    ''' Filled from the tabs row's BackColor; the tab page painters use the form background instead
    ''' of this value.
    ''' </summary>
    Public Property strTabColor() As String
        Get
            Return _strTabColor
        End Get
        Set(ByVal value As String)
            _strTabColor = value
        End Set
    End Property
    Public _strtabForecolor As String
    Public Property strtabForecolor() As String
        Get
            Return _strtabForecolor
        End Get
        Set(ByVal value As String)
            _strtabForecolor = value
        End Set
    End Property
    Public _strTextName As String
    Public Property strTextName() As String
        Get
            Return _strTextName
        End Get
        Set(ByVal value As String)
            _strTextName = value
        End Set
    End Property

    Public _strText As String
    Public Property strText() As String
        Get
            Return _strText
        End Get

        Set(ByVal value As String)
            _strText = value
        End Set

    End Property
    ''' <summary>
    ''' Number of points DesignButton adds to each button's rounded font size; zero keeps the
    ''' rounded size.
    ''' </summary>
    Public Property ButtonFontsize() As Integer
        Get
            Return _ButtonFontsize
        End Get
        Set(ByVal value As Integer)
            _ButtonFontsize = value
        End Set
    End Property
    ''' <summary>
    ''' Font family for buttons; an empty value makes DesignButton keep each button's existing font.
    ''' </summary>
    Public Property ButtonFontName() As String
        Get
            Return _ButtonFontName
        End Get
        Set(ByVal value As String)
            _ButtonFontName = value
        End Set
    End Property
    ''' <summary>
    ''' Colour for the area of a grid beyond its last row and column, taken from the Grid row.
    ''' </summary>
    Public Property strgrdEmptyAreaBackColor() As String
        Get
            Return _strgrdEmptyAreaBackColor
        End Get
        Set(ByVal value As String)
            _strgrdEmptyAreaBackColor = value
        End Set
    End Property
    ''' <summary>
    ''' Filled from the Button row's ControlAngle column.
    ''' </summary>
    Public Property ButtonAngle() As Decimal
        Get
            Return _ButtonAngle
        End Get
        Set(ByVal value As Decimal)
            _ButtonAngle = value
        End Set
    End Property
    ''' <summary>
    ''' Width and height in pixels of each corner arc drawn by DesignPanel, taken from the Panel
    ''' row's ControlAngle.
    ''' </summary>
    Public Property PanelAngle() As Decimal
        Get
            Return _PanelAngle
        End Get
        Set(ByVal value As Decimal)
            _PanelAngle = value
        End Set
    End Property
End Module
