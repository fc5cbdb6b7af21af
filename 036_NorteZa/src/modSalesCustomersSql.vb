Imports System.Data.SqlClient

''' <summary>
''' Parameterised SQL for the sales, customers and cash-up screens: the values of a statement are
''' bound in order as @p0, @p1, ... A grid is shown with the first column (the row's ID) hidden.
''' </summary>
Module modSalesCustomersSql

    Public Function ParamTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Return LoadDataTableParameterised(BindParams(New SqlCommand(sql), values))
    End Function

    Public Function ParamExecute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using con As New SqlConnection(sqlstr)
            con.Open()
            Return BindParams(New SqlCommand(sql, con), values).ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>An ADODB command on the program's connection with the values bound in order as @p0, @p1, ...</summary>
    Public Function ParamCommand(ByVal sql As String, ByVal values() As Object) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = Conn
        Cmd.CommandText = sql
        For Each Value As Object In values
            Cmd.Parameters.Append(Cmd.CreateParameter("", , , , Value))
        Next
        Return Cmd
    End Function

    Private Function BindParams(ByVal cmd As SqlCommand, ByVal values() As Object) As SqlCommand
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, IIf(values(i) Is Nothing, DBNull.Value, values(i)))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Column 0 holds the row's ID (hidden); the other columns take the given captions, in order.
    ''' </summary>
    Public Sub ShowTable(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid, ByVal dt As DataTable, ByVal ParamArray captions() As String)
        grd.Clear()
        grd.Cols.Count = dt.Columns.Count
        grd.Rows.Count = dt.Rows.Count + 1
        grd.Cols(0).Visible = False
        For j As Integer = 1 To dt.Columns.Count - 1
            grd.Cols(j).Caption = If(j - 1 <= UBound(captions), captions(j - 1), dt.Columns(j).ColumnName)
            grd.Cols(j).Width = 110
        Next
        For i As Integer = 0 To dt.Rows.Count - 1
            For j As Integer = 0 To dt.Columns.Count - 1
                grd(i + 1, j) = dt.Rows(i)(j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The ID in column 0 of the selected row, or 0 when no data row is selected.
    ''' </summary>
    Public Function SelectedRowID(ByVal grd As C1.Win.C1FlexGrid.C1FlexGrid) As Long
        If grd.Row < grd.Rows.Fixed Then Return 0
        Return CLng(getDecimalValue(grd(grd.Row, 0)))
    End Function

End Module
