Imports System.Data.SqlClient

''' <summary>
''' SQL of the purchase, goods receipt and stock screens with its values as parameters: the values given
''' after the statement travel in order as @p0, @p1, ... (Nothing as NULL), through the module's
''' ExecuteParameterised and LoadDataTableParameterised.
''' </summary>
Module modPurchaseStock

    Private Function ParamCommand(ByVal Sql As String, ByVal Values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(Sql)
        cmd.CommandTimeout = 60000
        For i As Integer = 0 To UBound(Values)
            cmd.Parameters.AddWithValue("@p" & i, IIf(Values(i) Is Nothing, DBNull.Value, Values(i)))
        Next
        Return cmd
    End Function

    Public Function ParamTable(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Return LoadDataTableParameterised(ParamCommand(Sql, Values))
    End Function

    Public Sub ParamExecute(ByVal Sql As String, ByVal ParamArray Values() As Object)
        ExecuteParameterised(ParamCommand(Sql, Values))
    End Sub

    ''' <summary>
    ''' The first column of the first row, or Nothing when no row comes back.
    ''' </summary>
    Public Function ParamScalar(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object
        Dim dt As DataTable = LoadDataTableParameterised(ParamCommand(Sql, Values))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    ''' <summary>
    ''' As FillGrid: the rows from grid row 1 on, column j from query column j, column 1 numbered.
    ''' </summary>
    Public Sub ParamFillGrid(ByVal Sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal ParamArray Values() As Object)
        Try
            Dim dt As DataTable = LoadDataTableParameterised(ParamCommand(Sql, Values))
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
            Dim dt As DataTable = LoadDataTableParameterised(ParamCommand(Sql, Values))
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
        Dim dt As DataTable = LoadDataTableParameterised(ParamCommand(Sql, Values))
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
End Module
