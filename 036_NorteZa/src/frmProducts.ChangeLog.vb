' Records an audit trail of edits made on the product form. It compares each field's value as
' loaded with its value now and writes one Log_Detail row per difference. Original values travel
' in each control's Tag as "column name¬~¬!original value", while saved rows of the supplier and
' pricing grids are checked against a fresh database read. All detail rows of one pass share one
' master id held in lMaxLogId: the first difference found calls UpdateLogMaster, and the id goes
' back to 0 afterwards so the next pass starts its own. GetMaxLogID works out the next free master
' id and also stores it in lMaxLogId.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the text boxes, check boxes, combo boxes, cost price and both grids in a fixed order,
    ''' logging each change it finds. Any exception ends the pass silently, and detail rows already
    ''' written stay in place.
    ''' </summary>
    Private Sub CheckandUpdateLogFile()
        Dim lCtl As Control
        Dim lArrTag
        Dim lStrValue As String
        Dim x As Integer
        Dim j As Integer
        Dim i As Integer
        Dim strsql As String
        Dim RsVendors As ADODB.Recordset
        Try

            ' Only TextBoxes that are direct children of GroupBox4 are visited; boxes inside a
            ' nested container in that group are not checked.
            For Each lCtl In GroupBox4.Controls
                If TypeOf (lCtl) Is TextBox Then
                    ' Index 0 is the column name written to the log and index 1 the value as
                    ' loaded. A Tag without the separator has no index 1, so the lookup throws and
                    ' the Catch ends the whole pass.
                    lArrTag = Split(CStr(lCtl.Tag), "¬~¬!")
                    ' A blank original value suppresses logging, so filling in a field that was
                    ' empty is not recorded. VB's And evaluates both sides here.
                    If lArrTag(1) <> "" And lArrTag(1) <> lCtl.Text Then
                        ' Zero means no master row exists yet in this pass. The detail row below
                        ' is tied to lMaxLogId, so it relies on UpdateLogMaster leaving that field
                        ' set.
                        If lMaxLogId = 0 Then
                            UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                        End If

                        UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), lCtl.Text)
                    End If
                End If
            Next

            ' Check boxes are compared as the strings "True" and "False", so the Tag must hold one
            ' of those spellings. For example, a Tag of "Col¬~¬!False" with the box now ticked
            ' logs a change from False to True.
            lArrTag = Split(chkNonStockableItem.Tag, "¬~¬!")
            If chkNonStockableItem.Checked = True Then
                lStrValue = "True"
            Else
                lStrValue = "False"
            End If
            If lArrTag(1) <> "" And lArrTag(1) <> lStrValue Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), lStrValue)
            End If

            lArrTag = Split(chkNottobeReordered.Tag, "¬~¬!")
            If chkNottobeReordered.Checked = True Then
                lStrValue = "True"
            Else
                lStrValue = "False"
            End If
            If lArrTag(1) <> "" And lArrTag(1) <> lStrValue Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), lStrValue)
            End If

            ' Combo boxes are compared by their displayed Text, not by any selected id.
            lArrTag = Split(cmbCategoryLevel1.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbCategoryLevel1.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbCategoryLevel1.Text)
            End If

            lArrTag = Split(cmbCategoryLevel2.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbCategoryLevel2.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbCategoryLevel2.Text)
            End If

            lArrTag = Split(cmbCategoryLevel3.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbCategoryLevel3.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbCategoryLevel3.Text)
            End If

            lArrTag = Split(cmbCategoryLevel4.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbCategoryLevel4.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbCategoryLevel4.Text)
            End If

            lArrTag = Split(cmbUnitOfSale.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbUnitOfSale.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbUnitOfSale.Text)
            End If

            lArrTag = Split(cmbVatPercentage.Tag, "¬~¬!")
            If lArrTag(1) <> "" And lArrTag(1) <> cmbVatPercentage.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), cmbVatPercentage.Text)
            End If

            ' Unlike the fields above, cost price has no blank-original guard, so a price entered
            ' where none was loaded is logged with an empty previous value.
            lArrTag = Split(txtCostPrice.Tag, "¬~¬!")
            If lArrTag(1) <> txtCostPrice.Text Then
                If lMaxLogId = 0 Then
                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                End If
                UpdateLogDetail(lMaxLogId, lArrTag(0), lArrTag(1), txtCostPrice.Text)
            End If

            RsVendors = New ADODB.Recordset
            With grdSupplierCodes
                ' Row 0 is the header row; its cell in column j supplies the column name written
                ' to the log.
                For x = 1 To .Rows.Count - 1
                    ' A non-empty column 0 holds the Product_Supplier_Id of a saved row, which is
                    ' compared with the database. An empty one marks a row added on the form.
                    If (Len(.Item(x, 0)) > 0) Then
                        ' The field order must match the grid's column order, because field j is
                        ' compared with grid column j. Availability is mapped so that 'Y' becomes
                        ' 0 and anything else becomes 1. With 15 fields, the loop below covers
                        ' columns 2 to 14.
                        strsql = "SELECT Product_Supplier_Id, SrNo, Supplier_Product_Code, Supplier_Name, Supplier_Code, Supplier_Description, Purchase_Price, Vat_Percentage,LeadTime, isNull((Select Unit_Name from Unit_Of_Measure where Unit_ID=Unit_Of_Purchase and Is_Deleted='N'),'') as UOP, Unit_Of_Sale_Equivalent, case when Availabilty_Indicator='Y' then 0 else 1 End, Suppliers_Catalogue_PageNumber, Recommended_RetailPrice,'' as ComparisonValue  from ViewProductSupplierCodes where Product_Supplier_Id='" & FixQuotes(.Item(x, 0)) & "'"
                        RsVendors = FetchRs(strsql)
                        For j = 2 To RsVendors.Fields.Count - 1
                            ' Columns 8 (LeadTime) and 10 (Unit_Of_Sale_Equivalent) are never
                            ' logged for saved rows.
                            If (j <> 8) And (j <> 10) Then
                                If Not IsDBNull(RsVendors.Fields(j).Value) Then
                                    If RsVendors.Fields(j).Value <> .Item(x, j) Then
                                        If lMaxLogId = 0 Then
                                            UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                        End If
                                        UpdateLogDetail(lMaxLogId, .Item(0, j), RsVendors.Fields(j).Value, .Item(x, j))
                                    End If
                                Else
                                    ' A database NULL counts as an empty previous value, and only
                                    ' a non-empty grid cell is logged against it.
                                    If Not IsDBNull(.Item(x, j)) Then
                                        If Len(.Item(x, j)) > 0 Then
                                            If lMaxLogId = 0 Then
                                                UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                            End If
                                            UpdateLogDetail(lMaxLogId, .Item(0, j), "", .Item(x, j))
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        RsVendors.Close()
                    Else
                        ' New rows check columns 2 to 13 only, so column 14 is not logged
                        ' for them. Column 13 is logged only when it holds the recommended
                        ' retail price; otherwise it is the worked-out cost per unit.
                        For j = 2 To 13
                            If (j <> 8) And (j <> 10) And (j <> 13 Or SHOWRECOMMENDEDRETAILPRICE = "Yes") Then
                                If Not IsDBNull(.Item(x, j)) And Len(.Item(x, j)) > 0 Then
                                    If lMaxLogId = 0 Then
                                        UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                    End If
                                    UpdateLogDetail(lMaxLogId, .Item(0, j), "", .Item(x, j))
                                End If
                            End If
                        Next j
                    End If
                Next x
            End With


            'Product Pricing Update 
            With grdProductPricing
                For x = 1 To .Rows.Count - 1
                    If (Len(.Item(x, 0)) > 0) Then
                        ' Fields 0 to 4 line up with the grid columns, so the loop compares
                        ' Number_Of_Items (2), Price (3) and ComparisonValue (4).
                        strsql = "SELECT  Product_Qty_Id, '' AS SrNo, Number_Of_Items, Price,'' as ComparisonValue FROM  Product_Qty_PriceList " & _
                   "WHERE  Is_Deleted = 'N' and Product_Qty_Id='" & FixQuotes(.Item(x, 0)) & "'"
                        RsVendors = FetchRs(strsql)
                        For j = 2 To RsVendors.Fields.Count - 1
                            If Not IsDBNull(RsVendors.Fields(j).Value) Then
                                If RsVendors.Fields(j).Value <> .Item(x, j) Then
                                    If lMaxLogId = 0 Then
                                        UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                    End If
                                    ' The quantity break is appended to the column name so that
                                    ' rows can be told apart. For example, a price change on the
                                    ' row for 10 items is logged as "header @ 10". The stored
                                    ' quantity is used, so a changed quantity is labelled with its
                                    ' old value.
                                    UpdateLogDetail(lMaxLogId, .Item(0, j) & " @ " & CStr(RsVendors.Fields(2).Value), RsVendors.Fields(j).Value, .Item(x, j))
                                End If
                            Else
                                If (Not IsDBNull(.Item(x, j))) And Len(.Item(x, j)) > 0 Then
                                    If lMaxLogId = 0 Then
                                        UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                    End If
                                    UpdateLogDetail(lMaxLogId, .Item(0, j) & " @ " & CStr(RsVendors.Fields(2).Value), "", .Item(x, j))
                                End If
                            End If
                        Next
                        RsVendors.Close()
                    Else
                        ' New pricing rows log every non-empty cell from column 2 to the last one,
                        ' labelled with the quantity typed in column 2.
                        For i = 2 To .Cols.Count - 1
                            If Not IsDBNull(.Item(x, i)) And Len(.Item(x, i)) > 0 Then
                                If lMaxLogId = 0 Then
                                    UpdateLogMaster("Modified", "Product_Master", "Central_Product_Code", txtCentralProductCode.Text)
                                End If
                                UpdateLogDetail(lMaxLogId, .Item(0, i) & " @ " & CStr(.Item(x, 2)), "", .Item(x, i))
                            End If
                        Next i
                    End If
                Next x
            End With
            ' This runs when the whole pass succeeds. After an exception, the Catch below resets
            ' lMaxLogId too, so the next save starts a new master id.
            lMaxLogId = 0
        Catch ex As Exception
            ' Resetting here as well stops a failed pass from handing its master id to the next
            ' save. Detail rows written before the failure keep the old id.
            lMaxLogId = 0
        End Try
    End Sub
    ''' <summary>
    ''' Opens Log_Detail through the shared connection only to get an updatable recordset. AddNew
    ''' followed by Update inserts one new row, and the Top 1 row that was read is left unchanged.
    ''' Values are stored as strings, and Br_Code comes from the global gBranchCode rather than from
    ''' GetBranchCode.
    ''' </summary>
    Private Sub UpdateLogDetail(ByVal LogMasterId As Decimal, ByVal ColumnName As String, ByVal PreviousValue As String, ByVal NewValue As String)
        Dim Rs As New ADODB.Recordset
        Rs.Open("Select Top 1 * from Log_Detail", modTeldeNia.Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        Rs.Fields("Log_MasterID").Value = LogMasterId
        Rs.Fields("PreviousValue").Value = PreviousValue
        Rs.Fields("NewValue").Value = NewValue
        Rs.Fields("ColumnName").Value = ColumnName
        Rs.Fields("Br_Code").Value = gBranchCode

        Rs.Update()
        Rs.Close()
    End Sub

    ''' <summary>
    ''' Returns Br_Code from the first row Branch_Information yields. With no rows, the function
    ''' returns Nothing, the default value of a String function.
    ''' </summary>
    Private Function GetBranchCode() As String
        Dim RsTemp As New ADODB.Recordset
        RsTemp = modTeldeNia.FetchRs("Select Br_Code from Branch_Information")
        If RsTemp.EOF = False Then
            GetBranchCode = RsTemp.Fields(0).Value
        End If
        RsTemp.Close()
    End Function

    ''' <summary>
    ''' The next master id is one past the highest LogMaster_Id, or 1 when Log_Master is empty,
    ''' because MAX gives NULL and isNull turns it into 1. For example, a highest id of 41 gives 42.
    ''' Besides returning the id, the function sets lMaxLogId, which the logging pass treats as the
    ''' current master.
    ''' </summary>
    Private Function GetMaxLogID() As Decimal
        Dim RsTemp As New ADODB.Recordset
        RsTemp = modTeldeNia.FetchRs("Select isNull(max(LogMaster_Id)+1,1) from Log_Master")
        If RsTemp.EOF = False Then
            GetMaxLogID = CLng(RsTemp.Fields(0).Value)
            lMaxLogId = GetMaxLogID
            RsTemp.Close()
        End If
    End Function
End Class
