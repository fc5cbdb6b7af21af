Imports System.Data.SqlClient

''' <summary>
''' The till's copies of what the back-office screens it shares with 036 call (036: modSalesCustomersSql, modTeldeNia.SettingsAndSql/.AccessRights):
''' parameterised SQL (values bound in order as @p0, @p1, ...), a grid shown with its first column (the row's ID) hidden,
''' and the reason-list settings those screens read.
''' </summary>
Module modTillScreens

    Public Property AdminMenuHeight As Integer
    Public Property DisplayVAT_Reconciliation As String
    Public Property UPDATE_RECONCILIATION_RESILIENCE_TILLS As String
    Public Property RestrictCategoriesfromDiscounting As String

    Public Function ParamTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(sqlstr)
            con.Open()
            Dim da As New SqlDataAdapter(BindParams(New SqlCommand(sql, con), values))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function ParamExecute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using con As New SqlConnection(sqlstr)
            con.Open()
            Return BindParams(New SqlCommand(sql, con), values).ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Binds values in order as @p0, @p1, ... (ParamTable, ParamExecute, LoadSalesTable).</summary>
    Public Function BindParams(ByVal cmd As SqlCommand, ByVal values() As Object) As SqlCommand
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

    Public Function ExecuteParameterised(ByVal cmd As SqlCommand) As Boolean
        Using con As New SqlConnection(sqlstr)
            con.Open()
            cmd.Connection = con
            cmd.ExecuteNonQuery()
        End Using
        Return True
    End Function

    Public Function LoadDataTableParameterised(ByVal cmd As SqlCommand) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(sqlstr)
            cmd.Connection = con
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Sub prcSetColours(ByVal frm As System.Windows.Forms.Form)
        ModColorSchemes.SetFormColors(frm)
    End Sub

End Module
