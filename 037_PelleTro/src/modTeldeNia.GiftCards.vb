Imports System.Data
Imports System.Data.SqlClient
Imports ADODB

Partial Module modTeldeNia

    Function getPrinterStatus(ByVal printerName1 As String) As String
        Try
            Dim search As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_Printer")
            Dim printerName As String
            Dim count_printers As Integer = 0
            printerName = printerName1.Trim()
            Dim printer As System.Management.ManagementObject
            For Each printer In search.Get()
                If printer("Name").ToString().ToUpper().Equals(printerName.ToUpper()) And _
                    printer("WorkOffline").ToString.ToUpper.Equals("FALSE") Then
                    count_printers += 1
                    Exit For
                End If
            Next printer
            If count_printers > 0 Then
                Return "online"
            Else
                Return "offline"
            End If
        Catch ex As Exception
        End Try
    End Function

    Function VerifyCustomerTypes() As Boolean
        Dim RsCustomer_Type As New ADODB.Recordset
        Try
            VerifyCustomerTypes = True
            Dim DtTbl As DataTable = LoadDataTable_otherdb("Select * from customer_Types Order by ModifiedDateTime Desc", HODBSETTINGS)
            With DtTbl
                If .Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To .Rows.Count - 1
                        RsCustomer_Type.Open("Select Top 1 * From customer_Types Where Customer_TypeId =" & .Rows(i)("Customer_TypeId"), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If RsCustomer_Type.EOF Then RsCustomer_Type.AddNew()
                        RsCustomer_Type.Fields("Customer_TypeId").Value = .Rows(i)("Customer_TypeId") 'Primary Key
                        RsCustomer_Type.Fields("Customer_Type").Value = .Rows(i)("Customer_Type")
                        RsCustomer_Type.Fields("Credit_Available").Value = .Rows(i)("Credit_Available")
                        RsCustomer_Type.Fields("Flat_Discount").Value = CDec(.Rows(i)("Flat_Discount"))
                        RsCustomer_Type.Fields("RegistrationRequired").Value = .Rows(i)("RegistrationRequired")
                        RsCustomer_Type.Fields("Is_Deleted").Value = .Rows(i)("Is_Deleted")
                        RsCustomer_Type.Fields("CreatedBy").Value = .Rows(i)("CreatedBy")
                        RsCustomer_Type.Fields("CreatedDateTime").Value = .Rows(i)("CreatedDateTime")
                        RsCustomer_Type.Fields("ModifiedBy").Value = .Rows(i)("ModifiedBy")
                        RsCustomer_Type.Fields("ModifiedDateTime").Value = .Rows(i)("ModifiedDateTime")
                        RsCustomer_Type.Fields("Br_Code").Value = .Rows(i)("Br_Code")
                        RsCustomer_Type.Update()
                        RsCustomer_Type.Close()
                    Next
                End If
            End With
        Catch ex As Exception
            CloseRecordset(RsCustomer_Type)
            MsgBox(ex.ToString)
            VerifyCustomerTypes = False
        End Try
    End Function


    Function Postgiftcard(ByVal GiftCardReference As String, ByVal val1 As Decimal, ByVal OrderRef As Integer, ByVal TransactionType As String) As String
        Try
            Postgiftcard = ""
            Dim successtrans As Boolean = True
            If GIFTCARDWEBSERVICE <> "" Then
                Try
                    Dim g As New WebReference.ObsatiaStockService
                    g.Url = GIFTCARDWEBSERVICE
                    g.Timeout = 14400000
                    If g.PGC(GiftCardReference, val1, OrderRef, TransactionType, gBranchCode, FixQuotes(gUserID + "-" + gUserName)) = 0 Then successtrans = False
                    g.Dispose()
                Catch ex As Exception
                    successtrans = False
                End Try

            End If
            If successtrans = False Or GIFTCARDWEBSERVICE = "" Then
                Open_SqlConnection1()
                Dim cmd As New SqlCommand("POSTGIFTCARD", conn_sql)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 60000
                cmd.Parameters.Add(New SqlParameter("@GiftCardRef", SqlDbType.NVarChar, 50)).Value = GiftCardReference
                cmd.Parameters.Add(New SqlParameter("@TransactionValue", SqlDbType.Float)).Value = val1
                cmd.Parameters.Add(New SqlParameter("@SalesOrderID", SqlDbType.Int)).Value = OrderRef
                cmd.Parameters.Add(New SqlParameter("@Brcode", SqlDbType.NVarChar, 20)).Value = gBranchCode
                cmd.Parameters.Add(New SqlParameter("@CreatedBy", SqlDbType.NVarChar, 200)).Value = FixQuotes(gUserID + "-" + gUserName)
                cmd.Parameters.Add(New SqlParameter("@TransactionType", SqlDbType.NVarChar, 50)).Value = TransactionType
                cmd.Parameters.Add(New SqlParameter("@Error", SqlDbType.VarChar, 500)).Direction = ParameterDirection.Output
                Dim intRowsAffected As Integer = cmd.ExecuteNonQuery()
                Dim s As String = getStringValue(cmd.Parameters.Item("@Error").Value, True)
                Postgiftcard = s 'successfully posted
                Postgiftcard = s
            End If
        Catch ex As Exception
            Postgiftcard = ex.Message
        End Try

    End Function

    Function GetgiftcardInfo(ByVal GiftCardReference As String, Optional ByVal checkingval As Boolean = False) As DataTable
        Try


            GetgiftcardInfo = Nothing


            Dim DT As DataTable
            Dim successfetch As Boolean = True
            If GIFTCARDWEBSERVICE <> "" Then


                Dim g As New WebReference.ObsatiaStockService
                g.Url = GIFTCARDWEBSERVICE
                g.Timeout = 14400000
                Dim ds As DataSet

                ds = g.getDataset("Select * from GiftCardMaster where GiftCardRef='" + Replace(GiftCardReference, "'", "''") + "'")
                DT = ds.Tables(0)
                If DT IsNot Nothing Then
                    If checkingval = False Then g.Exy("Update GiftCardMaster set Picked=1 where GiftCardRef='" + Replace(GiftCardReference, "'", "''") + "'")
                End If
                g.Dispose()

            ElseIf GIFTCARDWEBSERVICE = "" Then
                DT = LoadDataTable("Select * from GiftCardMaster where GiftCardRef='" + Replace(GiftCardReference, "'", "''") + "'")
                If DT IsNot Nothing Then
                    If checkingval = False Then ExcuteQry_SqlConn_Scalar("Update GiftCardMaster set Picked=1 where GiftCardRef='" + Replace(GiftCardReference, "'", "''") + "'")
                End If
            End If

            GetgiftcardInfo = DT
        Catch ex As Exception
            GetgiftcardInfo = Nothing
        End Try
    End Function



    Function ExcuteQry_SqlConn_Scalar_webservice(ByVal qry As String, ByVal URL As String) As String
        Try
            Dim g As New WebReference.ObsatiaStockService
            g.Url = URL
            g.Timeout = 14400000
            ExcuteQry_SqlConn_Scalar_webservice = g.Exy(qry)
            g.Dispose()
        Catch ex As Exception
            MsgBox("Error excuting data to Head office," & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function

End Module
