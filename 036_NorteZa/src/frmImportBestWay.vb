''' <summary>
''' Imports the products of a Bestway price file (CSV with a header line and the columns Code,
''' Description, Barcode, Pack Size, Cost Price, Retail Price) for the chosen supplier. A line
''' whose barcode is already linked to a product is left as it is.
''' </summary>
Public Class frmImportBestWay

    Private Sub frmImportBestWay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        FillCombo1(cmbSupplier, "Select Supplier_Code from Supplier_Details where Is_Deleted='N' order by Supplier_Code")
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        If dlg.ShowDialog() = DialogResult.OK Then txtFileName.Text = dlg.FileName
    End Sub

    ''' <summary>
    ''' Returns the number of products added.
    ''' </summary>
    Friend Function ImportProducts() As Integer
        Dim Added As Integer = 0
        Dim Lines() As String = System.IO.File.ReadAllLines(txtFileName.Text)
        For i As Integer = 1 To Lines.Length - 1
            Dim f() As String = Split(Lines(i), ",")
            If f.Length < 6 OrElse Trim(f(0)) = "" Then Continue For
            Dim cmd As New SqlClient.SqlCommand("Select CentralProductCode from Product_Supplier_BarCodes where Supplier_Product_Code=@barcode and Is_Deleted='N'")
            cmd.Parameters.AddWithValue("@code", Trim(f(0)))
            cmd.Parameters.AddWithValue("@description", Trim(f(1)))
            cmd.Parameters.AddWithValue("@barcode", Trim(f(2)))
            cmd.Parameters.AddWithValue("@pack", getDecimalValue(f(3)))
            cmd.Parameters.AddWithValue("@cost", getDecimalValue(f(4)))
            cmd.Parameters.AddWithValue("@price", getDecimalValue(f(5)))
            cmd.Parameters.AddWithValue("@supplier", cmbSupplier.Text)
            cmd.Parameters.AddWithValue("@br", gBranchCode)
            cmd.Parameters.AddWithValue("@user", getStringValue(gUserID, True))
            If LoadDataTableParameterised(cmd).Rows.Count > 0 Then Continue For
            cmd.CommandText = "Insert into Product_Master (Central_Product_Code,Product_Description,Cost_Price,Is_Deleted,Br_Code,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime) values (@code,@description,@cost,'N',@br,@user,getdate(),@user,getdate())"
            ExecuteParameterised(cmd)
            cmd.CommandText = "Insert into Product_Supplier_BarCodes (CentralProductCode,Supplier_Product_Code,Supplier_Description,Supplier_Code,Purchase_Price,Unit_Of_Sale_Equivalent,Is_Deleted,Br_Code,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime) values (@code,@barcode,@description,@supplier,@cost*@pack,@pack,'N',@br,@user,getdate(),@user,getdate())"
            ExecuteParameterised(cmd)
            cmd.CommandText = "Insert into Product_Qty_PriceList (CentralProductCode,Number_Of_Items,Price,Is_Deleted,Br_Code,CreatedBy,CreatedDateTime,ModifiedBy,ModifiedDateTime) values (@code,1,@price,'N',@br,@user,getdate(),@user,getdate())"
            ExecuteParameterised(cmd)
            Added = Added + 1
        Next
        Return Added
    End Function

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If Vldn_CheckNotNull(txtFileName, "Bestway Products File") = False Then Exit Sub
        If Vldn_CheckNotNull(cmbSupplier, "Supplier") = False Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Added As Integer = ImportProducts()
            Me.Cursor = Cursors.Default
            MsgBox(Added & " Products Imported Successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
