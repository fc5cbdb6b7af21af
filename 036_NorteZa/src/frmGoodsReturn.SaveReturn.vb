' Saves a goods return that sends stock back to a supplier, in four steps. First it validates the
' form, reads the branch code and works out the next refund ID and reference. It then writes the
' return master through the AddModifyGRVMST procedure, and for each grid row with a positive
' quantity it writes a detail row and deducts stock through MstEntryRec. Last it adds a credit
' Purchase_Inv_Entry_Master row and matching detail rows through ADODB recordsets. All steps read
' the same grid, the total labels and the supplier code from the combo text.
Imports System.Management
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmGoodsReturn
    Inherits System.Windows.Forms.Form

    Private Sub AddRecord()
        Dim iLoop As Integer
        Dim DraftInvoice_ID As Decimal
        Try
            If ValidateForm() = False Then Exit Sub

            ' Disables the form so the user cannot edit or save again while the writes run.
            Me.Enabled = False

            Dim DraftInvoice_No As String
            Dim Branch_Code As String

            Dim TmpSplit As Object
            ' The supplier combo text is split on "-", and element 0 serves as the supplier code
            ' in every record written below.
            TmpSplit = Split(cmbSupplierList.Text, "-")

            Dim rsTemp As New ADODB.Recordset
            ' Only the first Branch_Information row is used; with no rows the save stops before
            ' anything is written.
            rsTemp = FetchRs("Select Br_code from Branch_Information")
            If rsTemp.EOF = False Then
                Branch_Code = rsTemp.Fields("Br_Code").Value
            Else
                MsgBox("Please specify the Branch Details", MsgBoxStyle.Information, AppTitle)
                Me.Enabled = True
                Exit Sub
            End If
            rsTemp.Close()

            ' isNull gives 1 when GoodsReturn_Mst is empty; if the highest Refund_ID is 41, the
            ' query returns 42.
            rsTemp = FetchRs("Select isNull(max(Refund_ID)+1,1) from GoodsReturn_Mst")

            If Mode = "Add" Then
                If rsTemp.EOF = False Then
                    DraftInvoice_ID = rsTemp.Fields(0).Value
                    ' With branch code BR1 and ID 7, the reference becomes "BR1/GR/<today's date
                    ' as text>/7", and the date text follows the current culture.
                    DraftInvoice_No = Branch_Code & "/" & "GR" & "/" & Today.Date & "/" & DraftInvoice_ID
                Else
                    Exit Sub
                End If
                rsTemp.Close()
            Else
                ' Outside Add mode the reference already shown in lblOrderRef is reused.
                DraftInvoice_No = lblOrderRef.Text
            End If


            ' The master is written first, at Level 0. An empty result means success, and any
            ' other text is the exception message shown further down.
            Dim strTemp As String = MstEntryRec(DraftInvoice_ID, DraftInvoice_No, TmpSplit(0))
            If strTemp = "" Then
                Dim rs As ADODB.Recordset
                Dim rsDetail As ADODB.Recordset
                Dim Purchase_Inv_MasterID As Decimal
                ' Grid rows start at 1, so row 0 is skipped.
                For iLoop = 1 To grdPurchaseOrderList.Rows.Count - 1
                    If Len(grdPurchaseOrderList.Item(iLoop, 2)) Or Len(grdPurchaseOrderList.Item(iLoop, 4)) Then
                        ' Only rows with a quantity above zero in column 8 get a return detail and
                        ' a stock deduction.
                        If grdPurchaseOrderList.Item(iLoop, 8) > 0 Then
                            MstEntryRec(DraftInvoice_ID, DraftInvoice_No, TmpSplit(0), 1, iLoop)
                        End If
                    End If
                Next

                rs = New ADODB.Recordset
                rsDetail = New ADODB.Recordset
                ' Top 1 keeps the fetch small, and the dynamic optimistic cursor makes the
                ' recordset updatable so AddNew can insert into the table.
                rs.Open("Select Top 1 * from Purchase_Inv_Entry_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                rs.AddNew()
                ' This ID is also written into every detail row as Pur_Inv_MasterID, which links
                ' the details to this master.
                Purchase_Inv_MasterID = GetMaxID("Purchase_Inv_Entry_Master")
                rs.Fields("PurchaseRefID").Value = Purchase_Inv_MasterID
                rs.Fields("Supplier_Code").Value = TmpSplit(0)
                rs.Fields("PurchaseType").Value = "Credit"
                rs.Fields("InventoryBased").Value = "Inventory Based"
                rs.Fields("Notes").Value = txtNotes.Text
                rs.Fields("InvoicedDate").Value = Date.Now
                ' The totals are taken from the label texts already shown on the form.
                rs.Fields("Nett_Total").Value = lblOrderValue.Text
                rs.Fields("VAT_Total").Value = lblVATTotal.Text
                rs.Fields("Gross_Total").Value = lblTotalIncVAT.Text
                rs.Fields("DeliveryCharges").Value = 0
                rs.Fields("CreatedBy").Value = gUserID
                rs.Fields("BranchCode").Value = gBranchCode
                rs.Fields("NonInventoryBasedReason").Value = ""
                rs.Fields("VATPercentage").Value = "0"
                rs.Update()
                rs.Close()

                rsDetail.Open("Select Top 1 * from Purchase_Inv_Entry_Detail", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                For iLoop = 1 To grdPurchaseOrderList.Rows.Count - 1
                    ' Purchase detail rows are added when column 2 or column 3 has text, with no
                    ' quantity check.
                    If Len(grdPurchaseOrderList.Item(iLoop, 2)) > 0 Or Len(grdPurchaseOrderList.Item(iLoop, 3)) > 0 Then
                        rsDetail.AddNew()
                        ' GetMaxID is called once per row, so each detail row gets its own ID.
                        rsDetail.Fields("Purchase_DetailID").Value = CDec(GetMaxID("Purchase_Inv_Entry_Detail"))
                        rsDetail.Fields("Pur_Inv_MasterID").Value = Purchase_Inv_MasterID
                        rsDetail.Fields("SUPP_PROD_CODE").Value = TmpSplit(0)
                        rsDetail.Fields("Product_Description").Value = grdPurchaseOrderList.Item(iLoop, 3)
                        rsDetail.Fields("CentralProductCode").Value = grdPurchaseOrderList.Item(iLoop, 2)
                        rsDetail.Fields("QTY_IN_UOP").Value = grdPurchaseOrderList.Item(iLoop, 8)
                        rsDetail.Fields("COST_PER_UOP").Value = grdPurchaseOrderList.Item(iLoop, 7)
                        rsDetail.Fields("TOTAL_COST").Value = grdPurchaseOrderList.Item(iLoop, 9)
                        rsDetail.Fields("Vat_Percentage").Value = grdPurchaseOrderList.Item(iLoop, 10)
                        rsDetail.Fields("Total_Cost_IncVAT").Value = grdPurchaseOrderList.Item(iLoop, 12)
                        rsDetail.Update()
                    End If
                Next
                rsDetail.Close()
            Else
                MsgBox(strTemp)
                Me.Enabled = True
                Exit Sub
            End If

            MsgBox("Entry Saved", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
            Me.Enabled = True
            ' The form closes only after every write has finished.
            Me.Close()

        Catch ex As Exception
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal: O'Brien becomes O''Brien.
    ''' Concatenating with "" turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Return Replace(CStr(Value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Level 0 writes the master record and Level 1 writes the detail and stock deduction for grid
    ''' row Grd. The function returns "" on success or the exception text on failure, so callers
    ''' check the result instead of catching.
    ''' </summary>
    Private Function MstEntryRec(ByVal RefID As Integer, ByVal RefRef As String, ByVal SPCode As String, Optional ByVal Level As Integer = 0, Optional ByVal Grd As Integer = 0) As String
        MstEntryRec = ""
        Select Case Level
            Case 0
                Try
                    Dim tmpsplit As Object
                    tmpsplit = Me.cmbSupplierList.Text.Split("-"c)
                    ' The status "N", an empty field and the reason "Sent Back To Supplier" are
                    ' fixed values. The totals are converted with CDec, so label text that is not
                    ' numeric raises an error and that error is returned.
                    ExcuteQry_SqlConn_Scalar("Exec AddModifyGRVMST " & RefID & ",'" & SqlText(RefRef) & "','" & FormatDateAlongTime(DateTime.Now) & "','" & SqlText(txtNotes.Text) & "','" & SqlText(tmpsplit(0)) & "','" & "N" & "','" & "" & "','" & "Sent Back To Supplier" & "','" & SqlText(gUserID) & "'," & CDec(lblOrderValue.Text) & "," & CDec(Me.lblVATTotal.Text) & "," & CDec(lblTotalIncVAT.Text) & ",'" & SqlText(gBranchCode) & "'")
                Catch ex As Exception
                    MstEntryRec = ex.ToString
                End Try
            Case 1
                Try
                    Dim Query As String = ""
                    Dim supplierproductcatalougeid As Integer
                    ' An empty catalogue ID in column 0 is sent as 0.
                    If Me.grdPurchaseOrderList.Item(Grd, 0) = Nothing Or Me.grdPurchaseOrderList.Item(Grd, 0) = "" Then
                        supplierproductcatalougeid = 0
                    Else
                        supplierproductcatalougeid = Me.grdPurchaseOrderList.Item(Grd, 0)
                    End If

                    ' Quantities and amounts are sent with three decimals, so 2.5 becomes 2.500,
                    ' while the VAT percentage in column 10 gets two decimals.
                    Query = "Exec AddModifyGRVDtls '" & SqlText(RefRef) & "', '" & _
                    SqlText(Me.grdPurchaseOrderList.Item(Grd, 2)) & "','" & _
                    SqlText(Me.grdPurchaseOrderList.Item(Grd, 4)) & "','" & _
                    SqlText(Me.grdPurchaseOrderList.Item(Grd, 5)) & "'," & _
                    Format(Me.grdPurchaseOrderList.Item(Grd, 8), "0.000") & "," & _
                    Format(Me.grdPurchaseOrderList.Item(Grd, 7), "0.000") & "," & _
                        Format(Me.grdPurchaseOrderList.Item(Grd, 10), "0.00") & "," & _
                    Format(Me.grdPurchaseOrderList.Item(Grd, 9), "0.000") & "," & _
                    Format(Me.grdPurchaseOrderList.Item(Grd, 11), "0.000") & "," & _
                    Format(Me.grdPurchaseOrderList.Item(Grd, 12), "0.000") & "," & _
                    supplierproductcatalougeid & ",'" & _
                    SqlText(Me.grdPurchaseOrderList.Item(Grd, 13)) & "'"
                    ExcuteQry_SqlConn_Scalar(Query)

                    Query = ""
                    ' The "-" prefix makes the quantity negative, so a return of 3 units calls the
                    ' procedure with -3 for the product in column 2 at stocklocation. It is tagged
                    ' "GRV" with the return reference.
                    Query = "Exec AddOrDeductItemToStock '" & _
                    SqlText(Me.grdPurchaseOrderList.Item(Grd, 2)) & "'," & _
                    "-" & CDec(Me.grdPurchaseOrderList.Item(Grd, 8)) & "," & _
                    "'" & SqlText(stocklocation) & "'," & _
                    "'" & "GRV" & "'," & _
                    "'" & SqlText(gUserID) & "'," & _
                    "'" & SqlText(RefRef) & "'"
                    ExcuteQry_SqlConn_Scalar(Query)
                Catch ex As Exception
                    MstEntryRec = ex.ToString
                End Try
        End Select
    End Function
End Class
