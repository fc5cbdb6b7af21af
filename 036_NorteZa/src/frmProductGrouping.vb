Imports System.Data.SqlClient

''' <summary>
''' A product grouping (multi-buy price): any GroupQty of the listed products sell together for
''' GroupPrice between StartDate and EndDate. Kept in Product_DiscountGrouping and its
''' Product_DiscountGrouping_Detail rows. The product screen opens it for its own product
''' (productscreenproductcode, quoted as in an IN list) and the grouping lists open it by id.
''' </summary>
Public Class frmProductGrouping

    Public Mode As String
    Public SelectedFamilyGroupID As Long
    Public productscreenproductcode As String
    Public productscreenDescription As String

    Private Sub frmProductGrouping_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        grdGroupProducts.Cols.Count = 4
        grdGroupProducts.Rows.Count = 1
        grdGroupProducts.Cols(0).Visible = False
        grdGroupProducts.Cols(1).Caption = "Sr.No."
        grdGroupProducts.Cols(1).Width = 50
        grdGroupProducts.Cols(2).Caption = "Product Code"
        grdGroupProducts.Cols(2).Width = 130
        grdGroupProducts.Cols(3).Caption = "Description"
        If Mode = "Modify" Then
            Dim cmd As New SqlCommand("Select * from Product_DiscountGrouping where Product_DiscountGroupingID=@ID")
            cmd.Parameters.AddWithValue("@ID", SelectedFamilyGroupID)
            Dim dt As DataTable = LoadDataTableParameterised(cmd)
            If dt.Rows.Count > 0 Then
                txtGroupName.Text = getStringValue(dt.Rows(0)("Product_DiscountGroupingName"), True)
                txtGroupQty.Text = getDecimalValue(dt.Rows(0)("GroupQty"))
                txtGroupPrice.Text = Format(getDecimalValue(dt.Rows(0)("GroupPrice")), "0.00")
                dtpStartDate.Value = dt.Rows(0)("StartDate")
                dtpEndDate.Value = dt.Rows(0)("EndDate")
            End If
            cmd = New SqlCommand("Select CentralProductCode,(Select Product_Description from Product_Master where Central_Product_Code=CentralProductCode) from Product_DiscountGrouping_Detail where Product_DiscountGrouping_MasterID=@ID")
            cmd.Parameters.AddWithValue("@ID", SelectedFamilyGroupID)
            dt = LoadDataTableParameterised(cmd)
            For i As Integer = 0 To dt.Rows.Count - 1
                AddProductRow(dt.Rows(i)(0), getStringValue(dt.Rows(i)(1), True))
            Next
        Else
            Mode = "Add"
            dtpStartDate.Value = Today
            dtpEndDate.Value = Today.AddMonths(1)
            If Len(productscreenproductcode) > 0 Then
                AddProductRow(Replace(productscreenproductcode, "'", ""), productscreenDescription)
                txtGroupName.Text = productscreenDescription
            End If
        End If
    End Sub

    Private Sub AddProductRow(ByVal Code As String, ByVal Description As String)
        For i As Integer = 1 To grdGroupProducts.Rows.Count - 1
            If CStr(grdGroupProducts(i, 2)) = Code Then Exit Sub
        Next
        grdGroupProducts.Rows.Add()
        Dim r As Integer = grdGroupProducts.Rows.Count - 1
        grdGroupProducts(r, 1) = r
        grdGroupProducts(r, 2) = Code
        grdGroupProducts(r, 3) = Description
    End Sub

    Private Sub cmdAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddProduct.Click
        ' A product is found by its code or by any of its live bar codes.
        Dim cmd As New SqlCommand("Select Central_Product_Code,Product_Description from Product_Master where Is_Deleted='N' and (Central_Product_Code=@Code or Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@Code))")
        cmd.Parameters.AddWithValue("@Code", Trim(txtProductCode.Text))
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count = 0 Then
            MsgBox("Product not found", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        AddProductRow(dt.Rows(0)(0), getStringValue(dt.Rows(0)(1), True))
        txtProductCode.Text = ""
    End Sub

    Private Sub txtProductCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductCode.KeyPress
        If e.KeyChar = Chr(13) Then cmdAddProduct_Click(sender, e)
    End Sub

    Private Sub grdGroupProducts_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdGroupProducts.KeyUp
        If e.KeyCode = Keys.Delete And grdGroupProducts.Row > 0 Then
            grdGroupProducts.RemoveItem(grdGroupProducts.Row)
            Fill_GridIndex(grdGroupProducts)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtGroupName.Text) = "" Then
            MsgBox("Please enter the Group Name", MsgBoxStyle.Information, AppTitle)
            txtGroupName.Focus()
            Exit Sub
        End If
        If getDecimalValue(txtGroupQty.Text) <= 0 Or getDecimalValue(txtGroupPrice.Text) <= 0 Then
            MsgBox("Please enter the Quantity and the Group Price", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If grdGroupProducts.Rows.Count < 2 Then
            MsgBox("Please add the Products of the Group", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If dtpStartDate.Value.Date > dtpEndDate.Value.Date Then
            MsgBox("Start Date cannot be greater than End Date", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Dim cmd As SqlCommand
        If Mode = "Add" Then
            Dim rsMax As ADODB.Recordset = FetchRs("Select isNull(max(Product_DiscountGroupingID)+1,1) from Product_DiscountGrouping")
            SelectedFamilyGroupID = CLng(rsMax.Fields(0).Value)
            rsMax.Close()
            cmd = New SqlCommand("Insert into Product_DiscountGrouping(Product_DiscountGroupingID,Product_DiscountGroupingName,GroupQty,GroupPrice,StartDate,EndDate,CreatedBy,CreatedDateTime) values (@ID,@Name,@Qty,@Price,@Start,@End,@User,getdate())")
        Else
            cmd = New SqlCommand("Update Product_DiscountGrouping set Product_DiscountGroupingName=@Name,GroupQty=@Qty,GroupPrice=@Price,StartDate=@Start,EndDate=@End,ModifiedBy=@User,ModifiedDateTime=getdate() where Product_DiscountGroupingID=@ID")
        End If
        cmd.Parameters.AddWithValue("@ID", SelectedFamilyGroupID)
        cmd.Parameters.AddWithValue("@Name", Trim(txtGroupName.Text))
        cmd.Parameters.AddWithValue("@Qty", getDecimalValue(txtGroupQty.Text))
        cmd.Parameters.AddWithValue("@Price", getDecimalValue(txtGroupPrice.Text))
        cmd.Parameters.AddWithValue("@Start", dtpStartDate.Value.Date)
        cmd.Parameters.AddWithValue("@End", dtpEndDate.Value.Date.AddDays(1).AddSeconds(-1))
        cmd.Parameters.AddWithValue("@User", CStr(gUserID))
        ExecuteParameterised(cmd)
        cmd = New SqlCommand("Delete from Product_DiscountGrouping_Detail where Product_DiscountGrouping_MasterID=@ID")
        cmd.Parameters.AddWithValue("@ID", SelectedFamilyGroupID)
        ExecuteParameterised(cmd)
        For i As Integer = 1 To grdGroupProducts.Rows.Count - 1
            cmd = New SqlCommand("Insert into Product_DiscountGrouping_Detail(Product_DiscountGrouping_MasterID,CentralProductCode) values (@ID,@Code)")
            cmd.Parameters.AddWithValue("@ID", SelectedFamilyGroupID)
            cmd.Parameters.AddWithValue("@Code", CStr(grdGroupProducts(i, 2)))
            ExecuteParameterised(cmd)
        Next
        MsgBox(IIf(Mode = "Add", RecordAdded, RecordUpdated), MsgBoxStyle.Information, AppTitle)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
