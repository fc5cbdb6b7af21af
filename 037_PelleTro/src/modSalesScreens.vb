Imports System.Data.SqlClient
''' <summary>
''' Members the three sales screens (frmSales, frmSales_V1, frmSales_V1_EV) call unqualified and share.
''' </summary>
Module modSalesScreens

    ''' <summary>
    ''' The sales screens' own message box: the till's pop-up (DialogScreen) with its OK button.
    ''' </summary>
    Public Sub OkMsg(ByVal msg As String)
        DialogScreen(msg)
    End Sub

    ''' <summary>
    ''' Runs a query whose values are passed as @p0, @p1, ... on the till's SQL connection.
    ''' </summary>
    Public Function LoadSalesTable(ByVal qry As String, ByVal ParamArray values() As Object) As DataTable
        Call Open_SqlConnection1()
        Dim da As New SqlDataAdapter(BindParams(New SqlCommand(qry, conn_sql), values))
        Dim dt As New DataTable
        da.Fill(dt)
        da.Dispose()
        Return dt
    End Function

End Module
