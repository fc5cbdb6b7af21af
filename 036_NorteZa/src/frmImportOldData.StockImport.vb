Imports ADODB

Partial Public Class frmImportOldData
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Opens conntemp on the stock workbook through the system DSN named ImportStock (see the
    ''' form's instructions).
    ''' </summary>
    Private Sub ExcelConn()
        If conntemp IsNot Nothing AndAlso conntemp.State = ObjectStateEnum.adStateOpen Then conntemp.Close()
        conntemp = New Connection
        conntemp.Open("DSN=ImportStock")
    End Sub

    ''' <summary>
    ''' Changes the branch code of the company to the code typed in txtBrCode.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cmd As New SqlClient.SqlCommand("Update Branch_Information set Br_Code=@new")
        cmd.Parameters.AddWithValue("@new", txtBrCode.Text)
        ExecuteParameterised(cmd)
        gBranchCode = txtBrCode.Text
    End Sub

    ''' <summary>
    ''' Sets each product's stock at the shop location from the stock sheet (product code and
    ''' stock columns): the difference goes into the location's stock, the product's stock and
    ''' its history, as the stock take does.
    ''' </summary>
    Private Sub ImportStock()
        Try
            ExcelConn()
            Dim ShopLocation As String = getStringValue(ParamScalar("Select Location_Code from Locations_Master where Is_Deleted='N' and ShopFloor='Y'"), True)
            Dim rsStockFile As New ADODB.Recordset
            rsStockFile.Open("Select [Prod Code] as Code,[Stock] as Qty from [Sheet1$] where [Prod Code] is not null", conntemp, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Do While rsStockFile.EOF = False
                Dim Code As String = getStringValue(rsStockFile.Fields("Code").Value, True)
                Dim Diff As Decimal = getDecimalValue(rsStockFile.Fields("Qty").Value) - getDecimalValue(ParamScalar("Select isNull(sum(Quantity),0) from Product_StockList where CentralProductCode=@p0 and Location_Code=@p1", Code, ShopLocation))
                If Diff <> 0 Then AddOrDeductStock(Code, Diff, ShopLocation, "Stock Take", "Stock Imported")
                rsStockFile.MoveNext()
            Loop
            rsStockFile.Close()
            MsgBox("Stock Imported Successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a supplier with this code (named by its code) when Supplier_Details has none.
    ''' </summary>
    Private Sub CheckAndSupplier(ByVal SupplierCode As String)
        Dim cmd As New SqlClient.SqlCommand("Select Supplier_Code from Supplier_Details where Supplier_Code=@code")
        cmd.Parameters.AddWithValue("@code", SupplierCode)
        If LoadDataTableParameterised(cmd).Rows.Count > 0 Then Exit Sub
        cmd.CommandText = "Insert into Supplier_Details (Supplier_Code,Supplier_Name,Is_Deleted,Br_Code,CreatedBy,CreatedDateTime) values (@code,@code,'N',@br,@user,getdate())"
        cmd.Parameters.AddWithValue("@br", gBranchCode)
        cmd.Parameters.AddWithValue("@user", getStringValue(gUserID, True))
        ExecuteParameterised(cmd)
    End Sub

    ''' <summary>
    ''' Returns the Unit_Id of the unit of measure with this name, adding the unit when there is none.
    ''' </summary>
    Private Function GETUNITNAME(ByVal UnitName As String) As Decimal
        Dim cmd As New SqlClient.SqlCommand("Select Unit_Id from Unit_Of_Measure where Unit_Name=@name")
        cmd.Parameters.AddWithValue("@name", UnitName)
        Dim dt As DataTable = LoadDataTableParameterised(cmd)
        If dt.Rows.Count > 0 Then Return getDecimalValue(dt.Rows(0)("Unit_Id"))
        Dim UnitId As Decimal = getDecimalValue(LoadDataTable("Select isNull(max(Unit_Id),0)+1 from Unit_Of_Measure").Rows(0)(0))
        cmd.CommandText = "Insert into Unit_Of_Measure (Unit_Id,Unit_Name) values (@id,@name)"
        cmd.Parameters.AddWithValue("@id", UnitId)
        ExecuteParameterised(cmd)
        Return UnitId
    End Function

End Class
