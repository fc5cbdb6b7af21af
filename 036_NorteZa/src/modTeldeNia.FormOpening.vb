' Opens the application's child windows by name and holds shared helpers for grids, lookup lists,
' VAT and key generation, plus property wrappers over module-wide settings. openForm keeps one
' instance of each window in a module-level variable. It creates the form on first request and
' reuses it afterwards, so repeated menu clicks bring the same form forward. Two cases read module
' settings (DisplayNewStockIn, CashingUpfromBO) at creation time to choose between two form types.
' Several data helpers report problems with MsgBox under AppTitle and return a flag rather than
' throwing. GetVATPercentageDefined is what fills StandardVATPercentage, so it has to run before
' that value is used.
Imports System.Data.SqlClient
Imports ADODB
Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports System.Math
Imports System.Windows.Forms
Imports System.Object
Imports System.IO
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Module modTeldeNia

#Region "Public Variables"

    'General_Settings  Table Fields

#End Region

#Region "Functions"

    ''' <summary>
    ''' Looks FormName up in a fixed list of names, and an unknown name does nothing. For each known
    ''' name, the matching module variable is tested for Nothing and a new form is created only
    ''' then, so a window already created is reused instead of duplicated. In most cases the form is
    ''' then made an MDI child of myParent, shown, and selected so it comes to the front.
    ''' </summary>
    Public Function openForm(ByVal myParent As Form, ByVal FormName As String)

        Select Case FormName

            Case "EmployeeList"
                If NewEmployeeList Is Nothing Then
                    NewEmployeeList = New frmEmployeesList
                End If

                ' MdiParent is assigned on every call, not only on creation, so a cached form is
                ' re-attached to whichever parent the caller passes this time.
                NewEmployeeList.MdiParent = myParent
                NewEmployeeList.Show()
                NewEmployeeList.Select()

            Case "CompanyInfo"
                If NewCompanyInfo Is Nothing Then
                    NewCompanyInfo = New frmCompanyInfo
                End If

                NewCompanyInfo.MdiParent = myParent
                NewCompanyInfo.Show()
                NewCompanyInfo.Select()
            Case "StockRequestLists"
                If NewStockRequestLists Is Nothing Then
                    NewStockRequestLists = New frmStockRequestLists
                End If

                NewStockRequestLists.MdiParent = myParent
                NewStockRequestLists.Show()
                NewStockRequestLists.Select()
            Case "BranchRequestEntry"
                If NewBranchRequestEntry Is Nothing Then
                    NewBranchRequestEntry = New frmOrderRequestEntry
                End If

                NewBranchRequestEntry.MdiParent = myParent
                NewBranchRequestEntry.Show()
                NewBranchRequestEntry.Select()
            Case "ProductCategories1"
                If NewProductCastegoriesLevel1List Is Nothing Then
                    NewProductCastegoriesLevel1List = New frmProductCategoriesList1
                End If

                NewProductCastegoriesLevel1List.MdiParent = myParent
                NewProductCastegoriesLevel1List.Show()
                NewProductCastegoriesLevel1List.Select()
            Case "FamilyGrouping"
                If NewFamilyGroupList Is Nothing Then
                    NewFamilyGroupList = New frmFamilyGroupingList
                End If

                NewFamilyGroupList.MdiParent = myParent
                NewFamilyGroupList.Show()
                NewFamilyGroupList.Select()
            Case "ProductGroupingDesc"
                If NewProductGroupList Is Nothing Then
                    NewProductGroupList = New frmProductGroupingList
                End If

                NewProductGroupList.MdiParent = myParent
                NewProductGroupList.Show()
                NewProductGroupList.Select()
            Case "ProductCategories2"
                If NewProductCastegoriesLevel2List Is Nothing Then
                    NewProductCastegoriesLevel2List = New frmProductCategoriesList2
                End If

                NewProductCastegoriesLevel2List.MdiParent = myParent
                NewProductCastegoriesLevel2List.Show()
                NewProductCastegoriesLevel2List.Select()
            Case "SubCategories"
                If NewSubCategoriesList Is Nothing Then
                    NewSubCategoriesList = New frmSubCategoriesList
                End If

                NewSubCategoriesList.MdiParent = myParent
                NewSubCategoriesList.Show()
                NewSubCategoriesList.Select()
            Case "SubSubCategories"
                If NewProductCastegoriesLevel3List Is Nothing Then
                    NewProductCastegoriesLevel3List = New frmProductCategoriesList3
                End If

                NewProductCastegoriesLevel3List.MdiParent = myParent
                NewProductCastegoriesLevel3List.Show()
                NewProductCastegoriesLevel3List.Select()

            Case "Services"
                If NewServicesList Is Nothing Then
                    NewServicesList = New frmServicesList
                End If

                NewServicesList.MdiParent = myParent
                NewServicesList.Show()
                ' Position is set after Show, using the width of the main screen's menu list view
                ' as the left edge so the list sits beside that menu at the top of the client
                ' area. WindowState is then forced to Normal so the form is not left maximised
                ' over that position.
                NewServicesList.Left = NewMainScreen.lstVwMenu.Width
                NewServicesList.Top = 0
                NewServicesList.Select()
                NewServicesList.WindowState = FormWindowState.Normal
            Case "SuppliersList"

                If NewSuppliersList Is Nothing Then
                    NewSuppliersList = New frmSuppliersList
                End If

                NewSuppliersList.MdiParent = myParent
                NewSuppliersList.Show()
                NewSuppliersList.Select()
            Case "ProductsList"
                If NewProductsList Is Nothing Then
                    NewProductsList = New frmProductsList
                End If

                NewProductsList.MdiParent = myParent
                NewProductsList.Show()
                NewProductsList.Select()
            Case "ClothingProductsList"
                If NewClothingProductsList Is Nothing Then
                    NewClothingProductsList = New frmProductsList_Sizes
                End If

                NewClothingProductsList.MdiParent = myParent
                NewClothingProductsList.Show()
                NewClothingProductsList.Select()

            Case "DeletedProductsList"
                If NewDeletedProductsList Is Nothing Then
                    NewDeletedProductsList = New frmProductsList_Deleted
                End If

                NewDeletedProductsList.MdiParent = myParent
                NewDeletedProductsList.Show()
                NewDeletedProductsList.Select()
            Case "DeletedBarCodesList"
                If NewDeletedBarCodes Is Nothing Then
                    NewDeletedBarCodes = New frmBarCodesList_Deleted
                End If

                NewDeletedBarCodes.MdiParent = myParent
                NewDeletedBarCodes.Show()
                NewDeletedBarCodes.Select()
            Case "UnitOfMeasureList"
                If NewUnitOfMeasureList Is Nothing Then
                    NewUnitOfMeasureList = New frmUnitOfMeasureList
                End If

                NewUnitOfMeasureList.MdiParent = myParent
                NewUnitOfMeasureList.Show()
                NewUnitOfMeasureList.Select()
            Case "PurchaseOrderList"
                If NewPurchaseOrderList Is Nothing Then
                    NewPurchaseOrderList = New frmPurchaseOderList
                End If

                NewPurchaseOrderList.MdiParent = myParent
                NewPurchaseOrderList.Show()
                NewPurchaseOrderList.Select()
            Case "GRN"
                If NewGRNList Is Nothing Then
                    NewGRNList = New frmGoodsReceivedNoteList
                End If

                NewGRNList.MdiParent = myParent
                NewGRNList.Show()
                NewGRNList.Select()
            Case "GRV"
                If NewgrnreturnList Is Nothing Then
                    NewgrnreturnList = New frmGoodsReturnList
                End If

                NewgrnreturnList.MdiParent = myParent
                NewgrnreturnList.Show()
                NewgrnreturnList.Select()
            Case "LocationsList"
                If NewLocationsList Is Nothing Then
                    NewLocationsList = New frmLocationsList
                End If

                NewLocationsList.MdiParent = myParent
                NewLocationsList.Show()
                NewLocationsList.Select()
            Case "StockMovement"
                If NewStockMovementList Is Nothing Then
                    NewStockMovementList = New frmStockMovementList
                End If

                NewStockMovementList.MdiParent = myParent
                NewStockMovementList.Show()
                NewStockMovementList.Select()

            Case "StockIn"
                If NewStockInList Is Nothing Then
                    ' Which stock-in form is built depends on DisplayNewStockIn holding exactly
                    ' "Yes"; any other value gives frmStockIn. The choice is made only while the
                    ' cached variable is Nothing, so changing the setting later does not swap an
                    ' instance already created.
                    If DisplayNewStockIn = "Yes" Then
                        NewStockInList = New frmStockInV1
                    Else
                        NewStockInList = New frmStockIn
                    End If
                End If

                ' From here on both stock-in variants are handled the same way, through the one
                ' NewStockInList variable.
                NewStockInList.MdiParent = myParent
                NewStockInList.Show()
                NewStockInList.Select()

            Case "StockConversion"
                If NewStockConversionList Is Nothing Then
                    NewStockConversionList = New frmStockConversion
                End If

                NewStockConversionList.MdiParent = myParent
                NewStockConversionList.Show()
                NewStockConversionList.Select()

            Case "StockAdjustment"
                If NewStockAdjustment Is Nothing Then
                    NewStockAdjustment = New frmStockAdjustment
                End If

                NewStockAdjustment.MdiParent = myParent
                NewStockAdjustment.Show()
                NewStockAdjustment.Select()

            Case "TillSettings"
                If NewTillSettings Is Nothing Then
                    NewTillSettings = New frmPrinterSettings
                End If

                ' Unlike most cases, no MdiParent is assigned to the till settings form here, so
                ' it opens as a separate top-level window rather than inside the caller's frame.
                NewTillSettings.Show()
                NewTillSettings.Select()

            Case "Promotions"
                If NewPromotionsList Is Nothing Then
                    NewPromotionsList = New frmPromotionsList
                End If

                NewPromotionsList.MdiParent = myParent
                NewPromotionsList.Show()
                NewPromotionsList.Select()

            Case "CustomerTypesList"
                If NewCustomerTypeList Is Nothing Then
                    NewCustomerTypeList = New frmCustomerTypesList
                End If

                NewCustomerTypeList.MdiParent = myParent
                NewCustomerTypeList.Show()
                NewCustomerTypeList.Select()
            Case "CustomerComplimentList"
                If NewCustomerComplimentList Is Nothing Then
                    NewCustomerComplimentList = New frmCustomerComplimentList
                End If

                NewCustomerComplimentList.MdiParent = myParent
                NewCustomerComplimentList.Show()
                NewCustomerComplimentList.Select()
            Case "CustomerList"
                If NewCustomerList Is Nothing Then
                    NewCustomerList = New frmCustomersList
                End If

                NewCustomerList.MdiParent = myParent
                NewCustomerList.Show()
                NewCustomerList.Select()

            Case "Purchase_Inv_List"
                If NewPurchaseInvList Is Nothing Then
                    NewPurchaseInvList = New frmPurchase_Invoice_OderList
                End If

                NewPurchaseInvList.MdiParent = myParent
                NewPurchaseInvList.Show()
                NewPurchaseInvList.Select()
            Case "NewAppointment"

                If NewAppointment Is Nothing Then
                    NewAppointment = New frmNewAppointment
                End If

                ' The appointment screen is shown without an MDI parent, then moved to the
                ' top-left corner and set to Normal state, so it reappears at the same place each
                ' time it is opened.
                NewAppointment.Show()

                NewAppointment.Left = 0
                NewAppointment.Top = 0
                NewAppointment.Select()
                NewAppointment.WindowState = FormWindowState.Normal

            Case "BookingScreen"
                If NewBookingScreen Is Nothing Then
                    NewBookingScreen = New frmAppointment_Booking
                End If

                ' The booking screen follows the same pattern as the appointment screen:
                ' top-level, placed at 0,0, Normal state.
                NewBookingScreen.Show()

                NewBookingScreen.Left = 0
                NewBookingScreen.Top = 0
                NewBookingScreen.Select()
                NewBookingScreen.WindowState = FormWindowState.Normal

            Case "SalesMain"
                If NewSalesScreen Is Nothing Then
                    NewSalesScreen = New frmSales
                End If

                NewSalesScreen.MdiParent = myParent
                NewSalesScreen.Show()
                NewSalesScreen.Select()
            Case "CashDrawer"
                If NewCashDrawer Is Nothing Then
                    NewCashDrawer = New frmCashDrawer
                End If

                NewCashDrawer.MdiParent = myParent
                NewCashDrawer.Show()
                NewCashDrawer.Select()

            Case "EndOfDay"
                If NewEndOftheDay Is Nothing Then
                    ' As with stock-in, the end-of-day form type is chosen once, when first
                    ' created. CashingUpfromBO equal to "Yes" picks the verification variant, and
                    ' anything else picks the plain balancing form.
                    If CashingUpfromBO = "Yes" Then
                        NewEndOftheDay = New frmEndOfDayBalancing_verification
                    Else
                        NewEndOftheDay = New frmEndOfDayBalancing
                    End If
                End If

                ' This case parents the form to NewMainScreen rather than to myParent, so the
                ' caller's parent argument has no effect for "EndOfDay".
                NewEndOftheDay.MdiParent = NewMainScreen
                NewEndOftheDay.Show()

                NewEndOftheDay.Select()


        End Select

    End Function

    ''' <summary>
    ''' Returns the counter stored for the table and then moves the stored value on by one. For
    ''' example, if the row holds 57, the caller gets 57 and the row is left at 58. The increment
    ''' applies only while the row still holds the value read, so two callers never get the same
    ''' value; the one that loses reads again.
    ''' </summary>
    Public Function GetMaxID(ByVal TableName As String) As Long
        Dim rs As DataTable
        Do
            ' The table name reaches this query text through FixQuotes, while the update below
            ' passes it as parameter @p0. Both have to resolve to the same UniqueTableName row for
            ' the conditional update to match.
            rs = LoadDataTable("Select UniqueColumnMaxValue from PrimaryKeyMax_IDS where UniqueTableName='" & FixQuotes(TableName) & "'")
            ' A table with no counter row yields 0 and never reaches the update, and no row is
            ' created here. Callers therefore get 0 on every call until a row is added.
            If rs.Rows.Count = 0 Then
                rs.Dispose()
                Return 0
            End If
            ' CLng fails on a NULL column value, so the counter row must hold a number. The value
            ' read is kept in the function's own name, which is both the result and the @p1
            ' compared by the update.
            GetMaxID = CLng(rs.Rows(0).Item(0))
            rs.Dispose()
        Loop Until ParamExecute("Update PrimaryKeyMax_IDS set UniqueColumnMaxValue=UniqueColumnMaxValue+1 where UniqueTableName=@p0 and UniqueColumnMaxValue=@p1", TableName, GetMaxID) > 0
    End Function

    ''' <summary>
    ''' Applies a fixed palette to a FlexGrid: white normal rows, light blue alternate rows, a
    ''' darker blue for fixed cells, and a pale blue for the focused cell and the empty area past
    ''' the last row. All text is black except highlighted cells, which get white text. The
    ''' highlight back colour is left at the grid's own default.
    ''' </summary>
    Public Sub SetGridColors(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        grd.Styles.Normal.BackColor = Color.White
        grd.Styles.Alternate.BackColor = Color.FromArgb(174, 203, 232)
        grd.Styles.Fixed.BackColor = Color.FromArgb(129, 173, 220)
        grd.Styles.Focus.BackColor = Color.FromArgb(223, 239, 255)
        grd.Styles.EmptyArea.BackColor = Color.FromArgb(223, 239, 255)

        grd.Styles.Normal.ForeColor = Color.Black
        grd.Styles.Alternate.ForeColor = Color.Black
        grd.Styles.Fixed.ForeColor = Color.Black
        grd.Styles.Focus.ForeColor = Color.Black
        grd.Styles.Highlight.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Resets the grid to two rows and numbers the data rows in column 1. With Rows.Count = 2 the
    ''' loop runs once, for i = 1, so cell (1,1) becomes 1, and row 0 and column 0 are not touched.
    ''' Any rows beyond the second are dropped along with their data. An error is reported with a
    ''' message instead of being thrown.
    ''' </summary>
    Public Sub IntialiseGrid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim i As Integer
        Dim rw As Integer
        Try
            grd.Rows.Count = 2
            rw = grd.Rows.Count - 1
            For i = 1 To rw
                grd.Item(i, 1) = i
            Next
        Catch
            MsgBox("Error in Intialising the Grid", MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the grid has no usable row for ColNum. That happens either when there is
    ''' only one row (header only), or when there are two rows and row 1's cell in ColNum is empty.
    ''' GridType fills the message; for example, "Product" gives "Atleast one Product has to be
    ''' defined". With three or more rows it returns True without looking at any cell.
    ''' </summary>
    Public Function Check_Null_Grid(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ColNum As Integer, ByVal GridType As String) As Boolean
        Check_Null_Grid = True
        ' Check_Null_Grid was set to True before the Try, so an exception shows its message and
        ' the function still returns True.
        Try
            If grd.Rows.Count = 1 Then
                MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                Check_Null_Grid = False
                Exit Function
            End If

            If grd.Rows.Count = 2 Then
                ' Len treats a cell that was never set (Nothing) as length 0, so an untouched cell
                ' counts as undefined just like one that was cleared.
                If Len(grd.Item(1, ColNum)) = 0 Then
                    MsgBox("Atleast one " & GridType & " has to be defined", MsgBoxStyle.Information, AppTitle)
                    Check_Null_Grid = False
                    Exit Function
                End If
            End If


        Catch
            MsgBox("Error in Validating Null", MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the pair TableLinked/ReasonValue exists in General_ReasonList, adding it when the
    ''' lookup finds no row. An existing pair is left alone, so repeated calls with the same values
    ''' never add a second row. Both values are passed through FixQuotes for the lookup but stored
    ''' as given. Any error, including a failed insert, is caught and ignored, so the caller gets no
    ''' signal either way.
    ''' </summary>
    Public Sub CheckCustomerTypeDiscExists(ByVal TableLinked As String, ByVal ReasonValue As String)
        'Put in the General Reason File

        Try
            Dim rs As New ADODB.Recordset
            rs = FetchRs("Select * from General_ReasonList where TableLinkedTo='" & FixQuotes(TableLinked) & "' and Reason='" & FixQuotes(ReasonValue) & "'")

            If rs.EOF Then
                ' The new row is added through the same recordset the lookup returned, so FetchRs
                ' has to hand back an updatable recordset for AddNew and Update to write anything.
                rs.AddNew()
                rs.Fields("Reason").Value = ReasonValue
                rs.Fields("TableLinkedTo").Value = TableLinked
                rs.Update()
            End If
            rs.Close()
        Catch excep As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True when Qry finds no rows, after telling the user to pick one of the defined
    ''' values, and False when at least one row comes back. A True result therefore signals a
    ''' rejected entry, not a successful edit.
    ''' </summary>
    Public Function GridComboEdited(ByVal Qry As String) As Boolean
        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        GridComboEdited = False

        rs = FetchRs(Qry)
        If rs.EOF Then
            MsgBox("Plesae select the defined values", MsgBoxStyle.Information, AppTitle)
            GridComboEdited = True
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Loads the VAT rate flagged Standard=1 into StandardVATPercentage and returns True. If
    ''' several rows carry the flag, the first one returned wins. If none do, the user is asked to
    ''' define one, the function returns False, and StandardVATPercentage keeps whatever it held
    ''' before.
    ''' </summary>
    Public Function GetVATPercentageDefined() As Boolean
        Dim rs As ADODB.Recordset
        GetVATPercentageDefined = True

        rs = New ADODB.Recordset
        rs = FetchRs("Select VAT_Percentage from VAT_MASTER Where Standard=1")

        If Not rs.EOF Then
            StandardVATPercentage = rs.Fields(0).Value
        Else
            MsgBox("Please define the VAT Percentage which is standard", MsgBoxStyle.Information, AppTitle)
            GetVATPercentageDefined = False
            rs.Close()
            Exit Function
        End If
        rs.Close()
    End Function

#End Region

#Region "Properites"

    ''' <summary>
    ''' Each property in this group reads or writes its backing field directly, with no validation
    ''' or side effects. Setting one only changes what later reads of the same property return.
    ''' </summary>
    Public Property ShowPricesinProductsList() As Boolean
        Get
            Return _ShowPricesinProductsList
        End Get
        Set(ByVal value As Boolean)
            _ShowPricesinProductsList = value
        End Set
    End Property

    Public Property ShowPayOutButton() As Boolean
        Get
            Return _ShowPayOutButton
        End Get
        Set(ByVal value As Boolean)
            _ShowPayOutButton = value
        End Set
    End Property

    Public Property DisplaysupplierNumberofitems() As Boolean
        Get
            Return _DisplaysupplierNumberofitems
        End Get
        Set(ByVal value As Boolean)
            _DisplaysupplierNumberofitems = value
        End Set
    End Property

    Public Property ForeignLang() As Boolean
        Get
            Return _ForeignLang
        End Get
        Set(ByVal value As Boolean)
            _ForeignLang = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Boolean flags around it, currencySymbol holds text; it is stored and returned
    ''' exactly as set.
    ''' </summary>
    Public Property currencySymbol() As String
        Get
            Return _CurrencySymbol
        End Get
        Set(ByVal value As String)
            _CurrencySymbol = value
        End Set
    End Property

    Public Property EnableDhs() As Boolean
        Get
            Return _EnableDhs
        End Get
        Set(ByVal value As Boolean)
            _EnableDhs = value
        End Set
    End Property

    Public Property DisableCashRegister() As Boolean
        Get
            Return _DisableCashRegister
        End Get
        Set(ByVal value As Boolean)
            _DisableCashRegister = value
        End Set
    End Property

    Public Property ChipandPinActivated() As Boolean
        Get
            Return _ChipandPinActivated
        End Get
        Set(ByVal value As Boolean)
            _ChipandPinActivated = value
        End Set
    End Property

    Public Property IsMultiCurrency() As Boolean
        Get
            Return _IsMultiCurrency
        End Get
        Set(ByVal value As Boolean)
            _IsMultiCurrency = value
        End Set
    End Property


    Public Property EnableMiscCommission() As Boolean
        Get
            Return _EnableMiscCommission
        End Get
        Set(ByVal value As Boolean)
            _EnableMiscCommission = value
        End Set
    End Property

    Public Property HasBestOne() As Boolean
        Get
            Return _HasBestOne
        End Get
        Set(ByVal value As Boolean)
            _HasBestOne = value
        End Set
    End Property

#End Region

#Region "Directories"
    ''' <summary>
    ''' TransId and PrintReceiptTo are plain String values. Nothing here checks that PrintReceiptTo
    ''' names an existing path or device before it is stored.
    ''' </summary>
    Public Property TransId() As String
        Get
            Return _TransId
        End Get
        Set(ByVal value As String)
            _TransId = value
        End Set
    End Property

    Public Property PrintReceiptTo() As String
        Get
            Return _PrintReceiptTo
        End Get
        Set(ByVal value As String)
            _PrintReceiptTo = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' ProductsQuickEntryonAdmin, BrandsConcession and HasResilience follow the same pass-through
    ''' pattern as the Boolean flags above.
    ''' </summary>
    Public Property ProductsQuickEntryonAdmin() As Boolean
        Get
            Return _ProductsQuickEntryonAdmin
        End Get
        Set(ByVal value As Boolean)
            _ProductsQuickEntryonAdmin = value
        End Set
    End Property

    Public Property BrandsConcession() As Boolean
        Get
            Return _BrandsConcession
        End Get
        Set(ByVal value As Boolean)
            _BrandsConcession = value
        End Set
    End Property


    Public Property HasResilience() As Boolean
        Get
            Return _HasResilience
        End Get
        Set(ByVal value As Boolean)
            _HasResilience = value
        End Set
    End Property

    ''' <summary>
    ''' DisplayMarkuponProductScreen and HasQuickMenus are typed String, not Boolean, so their
    ''' values are whatever text was assigned rather than True or False.
    ''' </summary>
    Public Property DisplayMarkuponProductScreen() As String
        Get
            Return _DisplayMarkuponProductScreen
        End Get
        Set(ByVal value As String)
            _DisplayMarkuponProductScreen = value
        End Set
    End Property

    Public Property HasQuickMenus() As String
        Get
            Return _HasQuickMenus
        End Get
        Set(ByVal value As String)
            _HasQuickMenus = value
        End Set
    End Property

End Module
