''' <summary>
''' Helpers of the purchase, goods receipt and stock screens: their SQL goes through ParamTable and
''' ParamExecute (modSalesCustomersSql), the values given after the statement bound in order as @p0, @p1, ...
''' </summary>
Module modPurchaseStock

    ''' <summary>
    ''' The first column of the first row, or Nothing when no row comes back.
    ''' </summary>
    Public Function ParamScalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Dim dt As DataTable = ParamTable(Sql, Values)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    ''' <summary>
    ''' As FillGrid: the rows from grid row 1 on, column j from query column j, column 1 numbered.
    ''' </summary>
    Public Sub ParamFillGrid(ByVal Sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ParamArray Values() As Object)
        Try
            Dim dt As DataTable = ParamTable(Sql, Values)
            For i As Integer = 0 To dt.Rows.Count - 1
                If Ctrl.Rows.Count < i + 2 Then Ctrl.Rows.Add()
                For j As Integer = 0 To dt.Columns.Count - 1
                    Ctrl(i + 1, j) = dt.Rows(i).Item(j)
                Next
                Ctrl(i + 1, 1) = i + 1
            Next
            dt.Dispose()
        Catch exc As System.Exception
            MsgBox("Error in filling the Grid" & exc.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' As FillGridAddFromRow: the rows from RowStart on, with as many rows added to the grid as came back.
    ''' </summary>
    Public Sub ParamFillGridAddFromRow(ByVal Sql As String, ByVal RowStart As Integer, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ParamArray Values() As Object)
        Try
            Dim dt As DataTable = ParamTable(Sql, Values)
            For i As Integer = 0 To dt.Rows.Count - 1
                Ctrl.Rows.Add()
                For j As Integer = 0 To dt.Columns.Count - 1
                    Ctrl(RowStart + i, j) = dt.Rows(i).Item(j)
                Next
            Next
            dt.Dispose()
        Catch ex As Exception
            MsgBox("Error filling data into grid. Error: " & ex.Message)
        End Try
    End Sub

    Public Sub ParamFillCombo(ByVal Combo As ComboBox, ByVal Sql As String, ByVal ParamArray Values() As Object)
        Combo.Items.Clear()
        Dim dt As DataTable = ParamTable(Sql, Values)
        For Each dr As DataRow In dt.Rows
            Combo.Items.Add(dr(0) & "")
        Next
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' The supplier code of a "code-name" entry of the supplier lists.
    ''' </summary>
    Public Function SupplierCodeOf(ByVal SupplierText As String) As String
        Return Split(SupplierText & "", "-")(0)
    End Function
    ''' <summary>
    ''' The product a typed or scanned code names (its own code or a supplier's barcode): code and description,
    ''' or Nothing.
    ''' </summary>
    Public Function ProductByCode(ByVal Code As String) As DataRow
        Dim dt As DataTable = ParamTable("Select Central_Product_Code,Product_Description from Product_Master where Is_Deleted='N' and (Central_Product_Code=@p0 or Central_Product_Code in (Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and Supplier_Product_Code=@p0))", Trim(Code))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' The stock locations, the shop floor first and chosen (FillCombo puts a blank entry before them).
    ''' </summary>
    Public Sub FillLocationsCombo(ByVal Combo As ComboBox)
        FillCombo(Combo, "Select Location_Code from Locations_Master where Is_Deleted='N' Order By case when ShopFloor='Y' then 0 else 1 end,Location_Code")
        If Combo.Items.Count > 1 Then Combo.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Adds Qty (less when negative) of a product at a location: the location's stock, the product's stock and
    ''' a Stock_Transactions row of the given type and reference.
    ''' </summary>
    Public Sub AddOrDeductStock(ByVal Code As String, ByVal Qty As Decimal, ByVal Location As String, ByVal TransactionType As String, ByVal Reference As String)
        ParamExecute("Exec AddOrDeductItemToStock @p0,@p1,@p2,@p3,@p4,@p5", Code, Qty, Location, TransactionType, gUserID, Reference)
    End Sub
End Module
