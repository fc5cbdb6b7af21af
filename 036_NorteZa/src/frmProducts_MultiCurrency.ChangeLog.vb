' Compares the values on the multi-currency product form against the values first loaded into it
' and writes each detected difference to the change log. Simple controls keep their column name
' and loaded value in their Tag. Supplier and pricing grid rows are checked against rows read
' again from the database by their id. Before each difference is logged, lMaxLogId is checked and
' UpdateLogMaster is called while it is zero; a Log_Detail row with the column name, previous
' value and new value is then added under that id. FetchRsById runs the lookups by id, and
' GetMaxLogID works out the next master id.
Imports ADODB
Imports C1.Win.C1FlexGrid

Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the textboxes, the check boxes, the combo boxes, the cost price, the supplier grid and
    ''' then the pricing grid. Every difference it finds is logged under the one shared lMaxLogId,
    ''' so a single save produces one master entry with many detail rows.
    ''' </summary>
    Private Sub CheckandUpdateLogFile()
        Dim l_ctrl As Control
        Dim AryMain As Object
        Dim sTempText As String
        Dim anySupplierColunm As Integer
        Dim anySupplierRow As Integer
        Dim anyColunm As Integer
        Dim anyRow As Integer
        Dim sqlstr As String
        Dim rsFinal As Recordset

        ' Only TextBox controls inside GroupBox4 are checked. Other control types in that group,
        ' and textboxes outside it, are not logged here.
        For Each l_ctrl In Me.GroupBox4.Controls
            If TypeOf l_ctrl Is TextBox Then
                ' Each Tag holds two parts split by this separator: element 0 is the column name
                ' and element 1 is the value captured at load time. A Tag without the separator
                ' has no element 1 to read.
                AryMain = Split(l_ctrl.Tag, "¬~¬!")
                ' A control whose loaded value was empty is skipped, so filling in a field that
                ' started blank is not logged.
                If AryMain(1) <> "" And AryMain(1) <> l_ctrl.Text Then
                    ' The master entry is requested only while lMaxLogId is still zero, so later
                    ' differences in the same pass reuse it.
                    If lMaxLogId = 0 Then
                        UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                    End If
                    UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), l_ctrl.Text)
                End If
            End If
        Next

        ' Check boxes are compared as the strings "True" and "False". The loaded value in the Tag
        ' must use the same spelling to be treated as unchanged.
        AryMain = Split(chkNonStockableItem.Tag, "¬~¬!")
        If Me.chkNonStockableItem.Checked = True Then
            sTempText = "True"
        Else
            sTempText = "False"
        End If

        If AryMain(1) <> "" And AryMain(1) <> sTempText Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), sTempText)
        End If
        AryMain = Split(chkNottobeReordered.Tag, "¬~¬!")
        If Me.chkNottobeReordered.Checked = True Then
            sTempText = "True"
        Else : sTempText = "False"

        End If
        If AryMain(1) <> "" And AryMain(1) <> sTempText Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), sTempText)
        End If


        AryMain = Split(cmbCategoryLevel1.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbCategoryLevel1.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbCategoryLevel1.Text)
        End If


        AryMain = Split(cmbCategoryLevel2.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbCategoryLevel2.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbCategoryLevel2.Text)
        End If

        AryMain = Split(cmbCategoryLevel3.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbCategoryLevel3.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbCategoryLevel3.Text)
        End If

        AryMain = Split(cmbCategoryLevel4.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbCategoryLevel4.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbCategoryLevel4.Text)
        End If

        AryMain = Split(cmbUnitOfSale.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbUnitOfSale.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbUnitOfSale.Text)
        End If

        AryMain = Split(cmbVatPercentage.Tag, "¬~¬!")
        If AryMain(1) <> "" And AryMain(1) <> cmbVatPercentage.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), cmbVatPercentage.Text)
        End If

        ' Cost price has no empty-value check, so a change from a blank loaded value is also
        ' logged. For example, Tag "Cost¬~¬!10.50" and text "11.00" log previous 10.50 and new
        ' 11.00.
        AryMain = Split(txtCostPrice.Tag, "¬~¬!")
        If AryMain(1) <> txtCostPrice.Text Then
            If lMaxLogId = 0 Then
                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
            End If
            UpdateLogDetail(lMaxLogId, AryMain(0), AryMain(1), txtCostPrice.Text)
        End If

        rsFinal = New ADODB.Recordset

        ' Row 0 is the header row, so data rows start at 1. Column 0 holds the Product_Supplier_Id
        ' of a saved row and is empty for a row added on screen.
        For anySupplierRow = 1 To grdSupplierCodes.Rows.Count - 1
            If Len(grdSupplierCodes.Item(anySupplierRow, 0)) > 0 Then
                ' The SELECT lists its columns in the same order as the grid columns, because
                ' field index n is compared with grid column n. The availability flag is turned
                ' into 0 for 'Y' and 1 otherwise so it matches the grid value.
                sqlstr = "SELECT Product_Supplier_Id, SrNo, " & "Supplier_Product_Code, Supplier_Name, " & "Supplier_Code, Supplier_Description, " & "Purchase_Price, Vat_Percentage," _
                            & "LeadTime, isNull((Select Unit_Name from Unit_Of_Measure where Unit_ID=Unit_Of_Purchase and Is_Deleted='N'),'') as UOP, Unit_Of_Sale_Equivalent, case when Availabilty_Indicator='Y' then 0 else 1 End, " _
                            & "Suppliers_Catalogue_PageNumber, Recommended_RetailPrice,'' as ComparisonValue " _
                        & " from ViewProductSupplierCodes " _
                        & "where Product_Supplier_Id=?"
                rsFinal = FetchRsById(sqlstr, CStr(grdSupplierCodes.Item(anySupplierRow, 0)))
                ' Fields 0 and 1 (the id and SrNo) are not compared, so checking starts at index
                ' 2.
                For anySupplierColunm = 2 To rsFinal.Fields.Count - 1
                    'IF GRID COLUMN IS FOR UNIT OF PURCHASE OR UNIT OF SALE EQUIVALENT THEN SKIP LOG CHECKING FOR IT
                    If anySupplierColunm <> 8 And anySupplierColunm <> 10 Then
                        If Not IsDBNull(rsFinal.Fields(anySupplierColunm).Value) Then
                            ' This comparison is made only when the stored value is not null,
                            ' because a null here would not give a usable compare result.
                            If rsFinal.Fields(anySupplierColunm).Value <> grdSupplierCodes.Item(anySupplierRow, anySupplierColunm) Then
                                If lMaxLogId = 0 Then
                                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                                End If
                                ' The grid header text in row 0 of the column is logged as the
                                ' column name.
                                UpdateLogDetail(lMaxLogId, grdSupplierCodes.Item(0, anySupplierColunm), rsFinal.Fields(anySupplierColunm).Value, grdSupplierCodes.Item(anySupplierRow, anySupplierColunm))
                            End If
                        Else
                            ' A null stored value counts as a change only when the grid cell has
                            ' content, and it is logged with an empty previous value.
                            If Not IsDBNull(Me.grdSupplierCodes.Item(anySupplierRow, anySupplierColunm)) Then
                                If Len(Me.grdSupplierCodes.Item(anySupplierRow, anySupplierColunm)) > 0 Then
                                    If lMaxLogId = 0 Then
                                        UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                                    End If
                                    UpdateLogDetail(lMaxLogId, Me.grdSupplierCodes.Item(0, anySupplierColunm), "", Me.grdSupplierCodes.Item(anySupplierRow, anySupplierColunm))
                                End If
                            End If
                        End If
                    End If
                Next
            Else
                ' A row with no id has nothing in the database to compare against, so each
                ' non-empty cell from columns 2 to 12 is logged as new, with an empty previous
                ' value.
                For anySupplierColunm = 2 To 12
                    'IF GRID COLUMN IS FOR UNIT OF PURCHASE OR UNIT OF SALE EQUIVALENT THEN SKIP LOG CHECKING FOR IT
                    If anySupplierColunm <> 8 And anySupplierColunm <> 10 Then
                        If Not IsDBNull(grdSupplierCodes.Item(anySupplierRow, anySupplierColunm)) And Len(grdSupplierCodes.Item(anySupplierRow, anySupplierColunm)) > 0 Then
                            If lMaxLogId = 0 Then
                                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                            End If
                            UpdateLogDetail(lMaxLogId, grdSupplierCodes.Item(0, anySupplierColunm), "", grdSupplierCodes.Item(anySupplierRow, anySupplierColunm))
                        End If
                    End If
                Next
            End If
        Next

        For anyRow = 1 To Me.grdProductPricing.Rows.Count - 1
            If Len(grdProductPricing.Item(anyRow, 0)) > 0 Then
                ' The blank SrNo keeps the field positions matched to the grid columns: 2 is
                ' Number_Of_Items and 3 is Price.
                sqlstr = "SELECT  Product_Qty_Id, '' AS SrNo, " _
                & "Number_Of_Items, Price,'' as ComparisonValue " _
            & "FROM  Product_Qty_PriceList " _
            & "WHERE  Is_Deleted = 'N' and Product_Qty_Id=?"
                rsFinal = FetchRsById(sqlstr, CStr(grdProductPricing.Item(anyRow, 0)))
                For anyColunm = 2 To rsFinal.Fields.Count - 1

                    If Not IsDBNull(rsFinal.Fields(anyColunm).Value) Then
                        If rsFinal.Fields(anyColunm).Value <> grdProductPricing.Item(anyRow, anyColunm) Then
                            If lMaxLogId = 0 Then
                                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                            End If
                            ' The column name gets the stored quantity added to it, so a price
                            ' change on the 12-item break is logged as "Price @ 12" and each
                            ' quantity break can be told apart.
                            UpdateLogDetail(lMaxLogId, grdProductPricing.Item(0, anyColunm) & " @ " & CStr(rsFinal.Fields(2).Value), rsFinal.Fields(anyColunm).Value, grdProductPricing.Item(anyRow, anyColunm))
                        End If
                    Else
                        If Not IsDBNull(Me.grdProductPricing.Item(anyRow, anyColunm)) And Len(Me.grdProductPricing.Item(anyRow, anyColunm)) > 0 Then
                            If lMaxLogId = 0 Then
                                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                            End If
                            ' When the stored value is null, the quantity is taken from grid
                            ' column 2 instead of the database row.
                            UpdateLogDetail(lMaxLogId, grdProductPricing.Item(0, anyColunm) & " @ " & CStr(grdProductPricing.Item(anyRow, 2)), "", grdProductPricing.Item(anyRow, anyColunm))
                        End If
                    End If
                Next
            Else
                ' Unsaved pricing rows are checked across every grid column from 2 onward, not a
                ' fixed range.
                For anyColunm = 2 To grdProductPricing.Cols.Count - 1
                    If Not IsDBNull(grdProductPricing.Item(anyRow, anyColunm)) And Len(grdProductPricing.Item(anyRow, anyColunm)) > 0 Then
                        If lMaxLogId = 0 Then
                            UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", Me.txtCentralProductCode.Text)
                        End If
                        UpdateLogDetail(lMaxLogId, grdProductPricing.Item(0, anyColunm) & " @ " & CStr(grdProductPricing.Item(anyRow, 2)), "", grdProductPricing.Item(anyRow, anyColunm))
                    End If
                Next
            End If
        Next

        ' Resetting to zero makes the next save request a fresh master entry instead of adding to
        ' this one.
        lMaxLogId = 0

    End Sub

    ''' <summary>
    ''' Runs a query with a single ? placeholder, bound as a Unicode string of up to 255 characters,
    ''' on the shared Conn. The result is a client-side, static, read-only recordset, so the caller
    ''' can read Fields.Count and the values freely.
    ''' </summary>
    Private Function FetchRsById(ByVal sqlstr As String, ByVal IdValue As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = sqlstr
        cmd.Parameters.Append(cmd.CreateParameter("Id", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, IdValue))
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        Return rs
    End Function

    ''' <summary>
    ''' Adds one Log_Detail row that links a column's previous and new values to the given master id
    ''' and to the current branch in gBranchCode.
    ''' </summary>
    Private Sub UpdateLogDetail(ByVal LogMasterId As Decimal, ByVal ColumnName As String, ByVal PreviousValue As String, ByVal NewValue As String)
        Dim rs As New ADODB.Recordset
        ' The whole table is opened with a dynamic, optimistic cursor only so that AddNew and
        ' Update can insert a row. No existing rows are read.
        rs.Open("Select * from Log_Detail", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs("Log_MasterID").Value = LogMasterId
        rs("PreviousValue").Value = PreviousValue
        rs("NewValue").Value = NewValue
        rs("ColumnName").Value = ColumnName
        rs("Br_Code").Value = gBranchCode
        rs.Update()
        rs.Close()
    End Sub

    ''' <summary>
    ''' Returns Br_Code from the first row of Branch_Information. Only that first row is used.
    ''' </summary>
    Private Function GetBranchCode() As String

        Dim rsMaxID As New ADODB.Recordset
        rsMaxID = FetchRs("Select Br_Code from Branch_Information")
        If Not rsMaxID.EOF Then
            Return rsMaxID.Fields(0).Value
        End If
    End Function
    ''' <summary>
    ''' Works out the next master id as the current maximum plus one, and 1 when Log_Master is
    ''' empty; for example, a maximum of 41 gives 42.
    ''' </summary>
    Private Function GetMaxLogID() As Decimal
        Dim rsMaxID As New ADODB.Recordset
        rsMaxID = FetchRs("Select isNull(max(LogMaster_Id)+1,1) from Log_Master")
        If Not rsMaxID.EOF Then
            ' The same value is also stored in lMaxLogId, which is the value the checks in
            ' CheckandUpdateLogFile test against zero.
            GetMaxLogID = CLng(rsMaxID.Fields(0).Value)
            lMaxLogId = GetMaxLogID
        Else
            Exit Function
        End If
        rsMaxID.Close()
    End Function
End Class
