Imports Microsoft.Office.Interop

Public Class ClsBookers
    Public SSQl, gDB, gSrvr, gUsr, gPwd As String
    Private sqlConn As New SqlClient.SqlConnection
    ''' <summary>
    ''' Looks up the "Sheets" row in BKConfig and splits its value on "*". It processes only the
    ''' names Club, Premier and Express, each as a worksheet of the workbook at path Xl. For
    ''' example, "Club*Express*Other" processes Club, then Express, and skips Other. The result is
    ''' the last non-empty string ReadExcel returned, or Nothing if every sheet returned nothing. An
    ''' empty BKConfig table gives the configuration message instead.
    ''' </summary>
    Public Function ReadData(ByVal Xl As String) As String
        Dim dt As DataTable
        Dim i As Integer
        dt = LoadDataTable("Select * From BKConfig")
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Column 0 of BKConfig holds the setting name and column 1 its value.
                If dt.Rows(i).Item(0) = "Sheets" Then
                    Dim myArray As Object, j As Integer
                    myArray = Split(dt.Rows(i).Item(1), "*")
                    For j = 0 To UBound(myArray)
                        If myArray(j) = "Club" Or myArray(j) = "Premier" Or myArray(j) = "Express" Then
                            Dim sRes As String = ReadExcel(Xl, myArray(j))
                            ' Processing continues after a sheet reports "Duplicate File", so a
                            ' later sheet's message replaces an earlier one and only the last
                            ' reaches the caller.
                            If sRes <> Nothing Then ReadData = sRes
                        End If
                    Next
                End If
            Next
        Else
            Return "Booker Promotions Configuration Not Done Please Set it first"
        End If
    End Function
    ''' <summary>
    ''' Opens the workbook in a new Excel instance and walks the used range of worksheet WB row by
    ''' row. Rows 1 to 5 of the range are header rows that supply the promotion date range and
    ''' promotion number. Rows from 6 onward are product rows written to BK_DwdMst and BK_DwdDtl.
    ''' Returns "Duplicate File" if this promotion number was already imported for this sheet;
    ''' otherwise it returns nothing.
    ''' </summary>
    Private Function ReadExcel(ByVal Xl As String, ByVal WB As String) As String
        Dim objexcel As New Excel.Application
        Dim objWB As Excel.Workbook
        Dim objWS As Excel.Worksheet
        Dim objRG As Excel.Range
        Dim i, j As Integer

        Dim isRow As Boolean
        Dim SMonth As Integer
        Try
        objWB = objexcel.Workbooks.Open(Xl)
        objWS = objWB.Worksheets(WB)
        objRG = objWS.UsedRange
        ' These locals live across all rows, so values read from the header rows are reused by
        ' every later product row. The same holds for the current master ID, the group prefix and
        ' the last promotion number.
        Dim strPrm, strPrm1, strPrmType, strPrmExp, strPrmCv As String
        Dim strPrmNo As Integer
        Dim strDDesc As String
        Dim datPrmFrm, datPrmTo As Date
        Dim strPrmp1, bPGrp As String
        Dim iPrmNo, iPrmN, bPct As Integer
        Dim PNo, bPrdCd, bPrdCnm, bVolCd, bVolCnm As String
        Dim lngID, PkgAmt, iPrmPkg, acPrmPkg, acGPPkg, iMPPkg As Decimal
        Dim bGcd, dPprd As String
        Dim IsRowStarted As Boolean
        Dim strSQl As String
        IsRowStarted = False
        strSQl = ""
        isRow = False
        Dim rw, cl As Integer
        Dim objcell As Object
        ' Cells(i, j) is relative to UsedRange, so "row 6" is the sixth row of the used range,
        ' which is sheet row 6 only when the used range starts at row 1.
        For i = 1 To objRG.Rows.Count
            If i >= 6 Then
                isRow = True
            Else
                isRow = False
            End If
            If isRow = False Then
                ' Header rows keep only their first five columns. Column 1 holds the label tested
                ' below, and column 4 holds the date text for the "SELLING OUT" row.
                For j = 1 To objRG.Columns.Count
                    objcell = CType(objRG.Cells(i, j), Excel.Range)
                    Select Case j
                        Case 1
                            strPrm = objcell.value
                        Case 2
                            strPrm1 = objcell.value
                        Case 3
                            strDDesc = objcell.value
                        Case 4
                            strPrmExp = objcell.value
                        Case 5
                            strPrmCv = objcell.value
                    End Select
                    ' Each cell Range is released right after it is read, so COM references to
                    ' Excel do not pile up over the whole sheet.
                    If System.Runtime.InteropServices.Marshal.IsComObject(objcell) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objcell)
                Next
                If strPrm <> Nothing Then
                    ' Trimming and uppercasing let the label match whatever its case or
                    ' surrounding spaces.
                    If LTrim(RTrim(UCase(strPrm))) = "SELLING OUT" Then
                        Dim arr, arr1 As Object
                        ' The text is expected as "<day> <Mon> <year> to <day> <Mon> <year>".
                        ' Splitting on "to" and then on spaces gives day, month and year at
                        ' indexes 0, 1 and 2 for the first part. The second part begins with a
                        ' space, so its first element is empty and the values sit at indexes 1, 2
                        ' and 3.
                        arr = Split(strPrmExp, "to")
                        arr1 = Split(arr(0), " ")
                        SMonth = mMonth(arr1(1))
                        ' Only the first two characters of the day token are used, so a suffix
                        ' such as "st" or "th" after a two-digit day is dropped.
                        datPrmFrm = DateSerial(arr1(2), SMonth, Left(arr1(0), 2))
                        arr1 = Nothing
                        arr1 = Split(arr(1), " ")
                        SMonth = mMonth(arr1(2))
                        datPrmTo = DateSerial(arr1(3), SMonth, Left(arr1(1), 2))
                    ElseIf Left(UCase(strPrm), 12) = "PROMOTION NO" Then
                        Dim iarr As Object
                        iarr = Split(strPrm, " ")
                        strPrmNo = iarr(2)
                        ' If BK_DwdMst already holds rows with this Period and sheet name, Excel
                        ' is shut down and its COM objects released before returning, and no
                        ' product rows of this sheet are read.
                        If CheckDuplicateFile(strPrmNo, WB) Then
                            objWB.Close()
                            objexcel.Quit()
                            releaseObject(objexcel)
                            releaseObject(objWB)
                            releaseObject(objWS)
                            releaseObject(objRG)
                            Return "Duplicate File"
                        End If
                        ' gUsr is overwritten with the promotion number read from the sheet.
                        Me.gUsr = strPrmNo
                    End If
                End If
            Else
                ' Product rows are read over 14 fixed columns. IIf evaluates both branches, so
                ' each conversion runs on every cell, and an empty cell becomes 0 in the numeric
                ' columns.
                For j = 1 To objRG.Columns.Count
                    objcell = CType(objRG.Cells(i, j), Excel.Range)
                    Select Case j
                        Case 1
                            iPrmNo = IIf(IsDBNull(objcell.value), 0, CInt(objcell.value))
                        Case 2
                            PNo = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 3
                            bPrdCnm = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 4
                            bPrdCd = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 5
                            acPrmPkg = IIf(IsDBNull(objcell.value), 0, CDec(objcell.value))
                        Case 6
                            dPprd = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 7
                            acGPPkg = IIf(IsDBNull(objcell.value), 0, CDec(objcell.value))
                        Case 8
                            iMPPkg = IIf(IsDBNull(objcell.value), 0, CDec(objcell.value))
                        Case 9
                            bVolCd = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 10
                            bPct = IIf(IsDBNull(objcell.value), 0, CInt(objcell.value))
                        Case 11
                            bVolCnm = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 12
                            bGcd = IIf(IsDBNull(objcell.value), "", CStr(objcell.value))
                        Case 13
                            iPrmPkg = IIf(IsDBNull(objcell.value), 0, CDec(objcell.value))
                        Case 14
                            PkgAmt = IIf(IsDBNull(objcell.value), 0, CDec(objcell.value))
                    End Select
                    If System.Runtime.InteropServices.Marshal.IsComObject(objcell) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objcell)
                Next
                If isRow = True Then
                    ' A row with no promotion number and no product number is a group heading; its
                    ' column-3 text becomes the prefix for the names of the promotions that
                    ' follow. A promotion number that differs from the previous one makes the next
                    ' stored row create a new master. For example, numbers 7, 7, 8 give a master
                    ' for the first 7, a detail line added to it for the second 7, and a new
                    ' master for 8.
                    If (iPrmNo = 0 AndAlso PNo = "") Then
                        strPrmp1 = bPrdCnm
                    ElseIf iPrmNo <> iPrmN Then
                        iPrmN = iPrmNo
                        IsRowStarted = True
                    End If
                    ' Column 12 picks the handler. Rows with any other group value are not stored,
                    ' and IsRowStarted stays set, so the next stored row of the same promotion
                    ' still creates the master.
                    Select Case bGcd
                        Case "FMGP"
                            ' A row is stored only with a positive quantity (column 13), a
                            ' positive amount (column 14) and a product number.
                            If Not (iPrmPkg <= 0 OrElse PkgAmt <= 0) And Not (PNo = "") Then
                                If IsRowStarted Then
                                    IsRowStarted = False
                                    Dim strVlCnm As String
                                    Dim IsVlCode As Boolean = False
                                    ' The name is cut at the first "(" and its asterisks removed,
                                    ' so "Cola (x6)" becomes "Cola " with the trailing space kept.
                                    ' IndexOf > 0 means a "(" in the first position leaves the
                                    ' name unchanged.
                                    If bPrdCnm.IndexOf("(") > 0 Then
                                        Dim bPrdarr As Object
                                        bPrdarr = Split(bPrdCnm, "(")
                                        strVlCnm = Replace(bPrdarr(0), "*", "")
                                    Else
                                        strVlCnm = bPrdCnm
                                    End If
                                    Dim strVlCd As String
                                    Dim IsVcode As Boolean = False
                                    ' Only the part before the first "/" is kept, so "A12/B" gives
                                    ' "A12".
                                    If dPprd.IndexOf("/") > 0 Then
                                        Dim Vcarr As Object
                                        Vcarr = Split(dPprd, "/")
                                        strVlCd = Vcarr(0)
                                    Else
                                        strVlCd = dPprd
                                    End If
                                    ' The new ID is the current maximum plus one, read before the
                                    ' insert. lngID then stays set for the detail rows that follow
                                    ' under the same promotion.
                                    lngID = GetMaxIDTable("BK_DwdMst", "Promotion_Id")
                                    strSQl = ""
                                    strSQl = strSQl & "Insert Into BK_DwdMst(Promotion_Id,NSPID,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,CreatedBy,CreatedDateTime,Period,PType,PGroup,PSht) Values ( "
                                    ' The sheet's promotion number fills Period and the row's
                                    ' promotion number fills NSPID. The parameters p0 to p6 are:
                                    ' name "prefix-name-code", description "prefix-name",
                                    ' formatted start and end dates, the group code, the column-11
                                    ' text, and the sheet name, which the duplicate check later
                                    ' matches on.
                                    strSQl = strSQl & "" & lngID & "," & iPrmNo & ",@p0,@p1,@p2,@p3,'','0001',getdate()," & strPrmNo & ",@p4,@p5,@p6)"
                                    ExcuteQry_SqlConn_Scalar(strSQl, strPrmp1 & "-" & strVlCnm & "-" & strVlCd, strPrmp1 & "-" & strVlCnm, FormatDateAlongTime(datPrmFrm), FormatDateAlongTime(datPrmTo), bGcd, bVolCnm, WB)
                                End If
                                strSQl = ""
                                ' Each stored row adds one detail line under the most recent
                                ' master ID. The product number is bound as @p0, while quantity
                                ' and amount are concatenated into the SQL text.
                                strSQl = strSQl & "Insert Into BK_DwdDtl (Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Getting_Qty,Getting_CentralProductCode,PkgAmt,Type,DisType,IsBoGoF,CreatedBy,CreatedDateTime) values ("
                                strSQl = strSQl & "" & lngID & ",@p0," & iPrmPkg & ",0,''," & PkgAmt & ",'F','B','N','0001',getdate())"
                                ExcuteQry_SqlConn_Scalar(strSQl, PNo)
                            End If
                        ' Handled exactly like FMGP; only the stored group code tells these rows
                        ' apart.
                        Case "DOP"
                            If Not (iPrmPkg <= 0 OrElse PkgAmt <= 0) And Not (PNo = "") Then
                                If IsRowStarted Then
                                    IsRowStarted = False
                                    Dim strVlCnm As String
                                    Dim IsVlCode As Boolean = False
                                    If bPrdCnm.IndexOf("(") > 0 Then
                                        Dim bPrdarr As Object
                                        bPrdarr = Split(bPrdCnm, "(")
                                        strVlCnm = Replace(bPrdarr(0), "*", "")
                                    Else
                                        strVlCnm = bPrdCnm
                                    End If
                                    Dim strVlCd As String
                                    Dim IsVcode As Boolean = False
                                    If dPprd.IndexOf("/") > 0 Then
                                        Dim Vcarr As Object
                                        Vcarr = Split(dPprd, "/")
                                        strVlCd = Vcarr(0)
                                    Else
                                        strVlCd = dPprd
                                    End If
                                    lngID = GetMaxIDTable("BK_DwdMst", "Promotion_Id")
                                    strSQl = ""
                                    strSQl = strSQl & "Insert Into BK_DwdMst(Promotion_Id,NSPID,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,CreatedBy,CreatedDateTime,Period,PType,PGroup,PSht) Values ( "
                                    strSQl = strSQl & "" & lngID & "," & iPrmNo & ",@p0,@p1,@p2,@p3,'','0001',getdate()," & strPrmNo & ",@p4,@p5,@p6)"
                                    ExcuteQry_SqlConn_Scalar(strSQl, strPrmp1 & "-" & strVlCnm & "-" & strVlCd, strPrmp1 & "-" & strVlCnm, FormatDateAlongTime(datPrmFrm), FormatDateAlongTime(datPrmTo), bGcd, bVolCnm, WB)
                                End If

                                strSQl = ""
                                strSQl = strSQl & "Insert Into BK_DwdDtl (Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Getting_Qty,Getting_CentralProductCode,PkgAmt,Type,DisType,IsBoGoF,CreatedBy,CreatedDateTime) values ("
                                strSQl = strSQl & "" & lngID & ",@p0," & iPrmPkg & ",0,''," & PkgAmt & ",'F','B','N','0001',getdate())"
                                ExcuteQry_SqlConn_Scalar(strSQl, PNo)

                            End If
                        Case "BOGOF"
                            If Not (iPrmPkg <= 0 OrElse PkgAmt <= 0) And Not (PNo = "") Then
                                If IsRowStarted Then
                                    IsRowStarted = False
                                    Dim strVlCnm As String
                                    Dim IsVlCode As Boolean = False
                                    If bPrdCnm.IndexOf("(") > 0 Then
                                        Dim bPrdarr As Object
                                        bPrdarr = Split(bPrdCnm, "(")
                                        strVlCnm = Replace(bPrdarr(0), "*", "")
                                    Else
                                        strVlCnm = bPrdCnm
                                    End If
                                    Dim strVlCd As String
                                    Dim IsVcode As Boolean = False
                                    If dPprd.IndexOf("/") > 0 Then
                                        Dim Vcarr As Object
                                        Vcarr = Split(dPprd, "/")
                                        strVlCd = Vcarr(0)
                                    Else
                                        strVlCd = dPprd
                                    End If
                                    lngID = GetMaxIDTable("BK_DwdMst", "Promotion_Id")
                                    strSQl = ""
                                    ' Same as the other branches, except that the master also sets
                                    ' CONSUMERPROMOTIONNUMBER to 0.
                                    strSQl = strSQl & "Insert Into BK_DwdMst(Promotion_Id,NSPID,CONSUMERPROMOTIONNUMBER,Promotion_Name,Description,Promotion_From,Promotion_To,Type_Of_Promotion,CreatedBy,CreatedDateTime,Period,PType,PGroup,PSht) Values ( "
                                    strSQl = strSQl & "" & lngID & "," & iPrmNo & ",0,@p0,@p1,@p2,@p3,'','0001',getdate()," & strPrmNo & ",@p4,@p5,@p6)"
                                    ExcuteQry_SqlConn_Scalar(strSQl, strPrmp1 & "-" & strVlCnm & "-" & strVlCd, strPrmp1 & "-" & strVlCnm, FormatDateAlongTime(datPrmFrm), FormatDateAlongTime(datPrmTo), bGcd, bVolCnm, WB)
                                End If
                                strSQl = ""
                                strSQl = strSQl & "Insert Into BK_DwdDtl (Promotion_MasterID,Buying_CentralProductCode,Buying_Qty,Getting_Qty,Getting_CentralProductCode,PkgAmt,Type,DisType,IsBoGoF,CreatedBy,CreatedDateTime) values ("
                                ' @p0 is used twice, so the buying and getting product codes are
                                ' both the row's product number.
                                strSQl = strSQl & "" & lngID & ",@p0," & iPrmPkg & ",0,@p0," & PkgAmt & ",'F','B','N','0001',getdate())"
                                ExcuteQry_SqlConn_Scalar(strSQl, PNo)
                            End If
                    End Select
                End If

            End If
        Next
        Catch ex As Exception
            ' On any error Excel is closed without saving, quit and released, and the exception is
            ' rethrown, which stops ReadData from processing further sheets. Rows already inserted
            ' stay in the database because no transaction wraps them.
            If objWB IsNot Nothing Then objWB.Close(False)
            objexcel.Quit()
            releaseObject(objRG)
            releaseObject(objWS)
            releaseObject(objWB)
            releaseObject(objexcel)
            Throw
        End Try
        ' Normal exit: Excel is shut down and released, and the function returns nothing.
        objWB.Close()
        objexcel.Quit()
        releaseObject(objexcel)
        releaseObject(objWB)
        releaseObject(objWS)
        releaseObject(objRG)
    End Function
    ''' <summary>
    ''' Releases the COM reference and forces a garbage collection, so the Excel process can exit.
    ''' Setting obj to Nothing clears only this ByVal copy. Release errors are ignored.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the column maximum plus one, or 1 for an empty table; a maximum of 41 gives 42. The
    ''' table and column names are placed directly into the SQL text.
    ''' </summary>
    Public Function GetMaxIDTable(ByVal TableName As String, ByVal Col As String) As Long
        Dim dt As DataTable
        dt = LoadDataTable("Select isNull(max(" & Col & ")+1,1) from " & TableName & "")
        If dt.Rows.Count > 0 Then
            GetMaxIDTable = dt.Rows(0).Item(0)
        Else
            GetMaxIDTable = 0
        End If
        dt.Dispose()
    End Function
    ''' <summary>
    ''' Reopens the shared connection, fills a DataSet with the query, and returns its first table;
    ''' the connection is left open.
    ''' </summary>
    Private Function LoadDataTable(ByVal qry As String) As DataTable
        Dim da1 As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        OpenSQLConnection()
        da1 = New SqlClient.SqlDataAdapter(qry, sqlConn)
        ds = New DataSet()
        da1.Fill(ds)
        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Closing first means every caller gets a freshly opened connection that uses the current
    ''' SSQl.
    ''' </summary>
    Private Sub OpenSQLConnection()
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
        sqlConn.ConnectionString = SSQl
        sqlConn.Open()
    End Sub
    Private Sub CloseSQLConnection()
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
    End Sub
    Private Sub ExcuteQry_SqlConn_Scalar(ByVal qry As String, ByVal ParamArray values() As Object)
        OpenSQLConnection()
        Try
            Dim scmd As SqlClient.SqlCommand
            scmd = New SqlClient.SqlCommand(qry, sqlConn)
            Dim k As Integer
            For k = 0 To UBound(values)
                If values(k) Is Nothing Then values(k) = ""
                scmd.Parameters.Add(New SqlClient.SqlParameter("@p" & k, values(k)))
            Next
            scmd.ExecuteScalar()
            CloseSQLConnection()
        Catch ev As Exception
            MsgBox(qry & ev.ToString)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Only exact, case-sensitive three-letter English abbreviations match; any other text falls
    ''' through and returns 0.
    ''' </summary>
    Private Function mMonth(ByVal month As String) As Integer
        Select Case month
            Case "Jan"
                Return 1
            Case "Feb"
                Return 2
            Case "Mar"
                Return 3
            Case "Apr"
                Return 4
            Case "May"
                Return 5
            Case "Jun"
                Return 6
            Case "Jul"
                Return 7
            Case "Aug"
                Return 8
            Case "Sep"
                Return 9
            Case "Oct"
                Return 10
            Case "Nov"
                Return 11
            Case "Dec"
                Return 12
        End Select
    End Function
    ''' <summary>
    ''' The string is converted to a Date to call FormatDateAlongTime, and the resulting text is
    ''' converted back to a Date.
    ''' </summary>
    Private Function GetDate(ByVal Mps As String) As Date
        Return FormatDateAlongTime(Mps)
    End Function
    ''' <summary>
    ''' Returns the long date followed by the long time in the current culture's format. Callers
    ''' pass this text as a query parameter, so SQL Server has to parse it back into a date.
    ''' </summary>
    Public Function FormatDateAlongTime(ByVal dt As Date) As String
        Dim arrSplit As Object
        arrSplit = Split(dt, "/")
        Return FormatDateTime(dt, DateFormat.LongDate) + " " + FormatDateTime(dt, DateFormat.LongTime)
    End Function
    ''' <summary>
    ''' Counts the masters already stored with this Period and sheet name; a count above zero means
    ''' the sheet was imported before.
    ''' </summary>
    Private Function CheckDuplicateFile(ByVal Prno As Integer, ByVal Sht As String) As Boolean
        Dim dt As DataTable
        dt = LoadDataTable("Select Count(*) From BK_DwdMst Where Period = " & Prno & " And Psht = '" & Sht & "'")
        If dt.Rows.Count > 0 Then
            If IIf(IsDBNull(dt.Rows(0).Item(0)), 0, dt.Rows(0).Item(0)) = 0 Then Return False
            If IIf(IsDBNull(dt.Rows(0).Item(0)), 0, dt.Rows(0).Item(0)) > 0 Then Return True
        Else
            Return False
        End If
    End Function
End Class
