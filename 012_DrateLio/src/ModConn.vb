' Keeps one shared ADODB connection, its settings and the helpers that run SQL through it.
' GetParameters loads the server, database and login from app settings. GetConnection joins them
' into a SQL Server ODBC string and opens Conn, and only after that can FillGrid, FillGridNoIndex
' and WriteErrorLog use Conn. FetchReader works separately on a caller-supplied SqlConnection, and
' CloseApp is a shared flag that WriteErrorLog raises.
Imports ADODB
Module ModConn

    ' Declaration Section
    Public Conn As New ADODB.Connection
    Public AppTitle As String = "RETAIL WEB EPOS INTEGRATOR"
    Public TimeMilliSec As String
    Public CloseApp As Boolean = False
    Public Till_DetailsIP As String
    Public Till_DetailsDatabase As String
    Public Till_DetailsUserID As String
    Public Till_DetailsPassword As String

    ''' <summary>
    ''' For example O'Neil becomes O''Neil, which SQL Server reads back as O'Neil inside a quoted
    ''' literal, as WriteErrorLog needs.
    ''' </summary>
    Public Function FixQuotes(ByVal str As String) As String

        'Returns the string replaceing quotes
        'with two single quotes.
        FixQuotes = Replace(str, "'", "''")

    End Function

    ''' <summary>
    ''' Any failure, such as Conn not being open, is swallowed, and then neither the message box nor
    ''' CloseApp is reached.
    ''' </summary>
    Public Function WriteErrorLog(ByVal ErrDescription As String, ByVal ErrorAt As String)
        Try
            Dim strsql As String
            strsql = "Insert into Branch_FailureLogTable(ProcedureLinked,FailureReason) values ('" & FixQuotes(ErrorAt) & "','" & FixQuotes(ErrDescription) & "')"
            Conn.Execute(strsql)
            MsgBox("Error while Transferring,Pls contact Administrator " + ErrDescription, MsgBoxStyle.Critical Or MsgBoxStyle.Information, AppTitle)
            CloseApp = True
        Catch
        End Try
    End Function

    ''' <summary>
    ''' The connection is closed if open and reopened before each query, and the returned reader
    ''' stays bound to it, so the caller must close the reader before reusing the connection; on
    ''' error Nothing is returned.
    ''' </summary>
    Public Function FetchReader(ByVal sql As String, ByVal connection As SqlClient.SqlConnection) As SqlClient.SqlDataReader

        Dim reader As SqlClient.SqlDataReader
        Dim comm As SqlClient.SqlCommand

        Try
            If connection.State = ConnectionState.Open Then connection.Close()
            connection.Open()
            comm = New SqlClient.SqlCommand(sql, connection)
            If IsNothing(reader) = False Then
                If Not reader.IsClosed Then reader.Close()
            End If

            reader = comm.ExecuteReader
            FetchReader = reader
            comm.Dispose()

        Catch
        End Try
    End Function

    ''' <summary>
    ''' GetParameters must fill the Till_Details fields first; if Open fails the error is swallowed
    ''' and Nothing is returned.
    ''' </summary>
    Public Function GetConnection() As ADODB.Connection
        ' Inputs:  None

        Try
            ' open the OLE DB provider
            Conn.Open("Driver={SQL Server};Server=" + Till_DetailsIP + ";Database=" + Till_DetailsDatabase + ";Uid=" + Till_DetailsUserID + ";Pwd=" + Till_DetailsPassword)
            GetConnection = Conn
        Catch

        End Try

    End Function


    Public Sub CloseConnection()
        ' Closing an already closed connection raises an error.
        If ModConn.Conn.State = ObjectStateEnum.adStateOpen Then
            ModConn.Conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' The database the program connects to, from its settings (App.config).
    ''' </summary>
    Public Sub GetParameters()
        Dim appSettings As System.Collections.Specialized.NameValueCollection
        appSettings = System.Configuration.ConfigurationSettings.AppSettings
        Till_DetailsIP = appSettings.Get("ServerName")
        Till_DetailsDatabase = appSettings.Get("DBName")
        Till_DetailsUserID = appSettings.Get("UserID")
        Till_DetailsPassword = appSettings.Get("Password")
    End Sub

    ''' <summary>
    ''' Record N goes to grid row N from row 1, so row 1 must already exist. The static cursor gives
    ''' a real RecordCount for the loop. A row is added only when another record follows, so three
    ''' records fill rows 1 to 3 with no trailing blank. An empty result leaves the grid untouched,
    ''' and errors reach the caller.
    ''' </summary>
    Public Sub FillGridNoIndex(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim I As Integer, J As Integer, UA As Integer
        Dim col_cnt As Integer
        Dim rst As New ADODB.Recordset

        rst.Open(sql, ModConn.Conn, ADODB.CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rst.EOF = False Then
            col_cnt = rst.Fields.Count
            For J = 1 To rst.RecordCount
                With Ctrl

                    For I = 0 To col_cnt - 1
                        .Item(J, I) = rst.Fields(I).Value
                    Next
                    rst.MoveNext()
                    If rst.EOF = False Then
                        .Rows.Add()
                    End If
                End With
            Next
        End If
        rst.Close()
    End Sub


    Public Sub FillGrid(ByVal sql As String, ByVal Ctrl As C1.Win.C1FlexGrid.C1FlexGrid)
        Dim I As Integer, J As Integer, UA As Integer
        Try
            Dim col_cnt As Integer
            Dim rst As New ADODB.Recordset

            rst.Open(sql, ModConn.Conn, ADODB.CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rst.EOF = False Then
                col_cnt = rst.Fields.Count

                For J = 1 To rst.RecordCount
                    With Ctrl

                        For I = 0 To col_cnt - 1
                            .Item(J, I) = rst.Fields(I).Value
                        Next
                        rst.MoveNext()
                        If rst.EOF = False Then
                            .Rows.Add()
                        End If
                        ' Column 1 is overwritten with the running row number J, replacing the
                        ' field read there.
                        .Item(J, 1) = J
                    End With
                Next
            End If
            ' Numbers the final row even when the query returned no records.
            Ctrl.Item(Ctrl.Rows.Count - 1, 1) = Ctrl.Rows.Count - 1
            rst.Close()
        Catch
            MsgBox("Error in filling the Grid" + Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

End Module
