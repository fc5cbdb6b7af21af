''' <summary>
''' Form for creating or editing a promotion of type "Free Less Price Products On Purchase": the
''' user adds products to a grid through a search dialog, picks a purchased count and a free count,
''' and sets a date range. When the user saves, cmdSave_Click validates the input, then runs
''' stored-procedure conflict checks for each product. It then calls AddNewRecord, which writes one
''' Promotions_Master row and one PromotionProducts row per product, and
''' UpdatePromotionBranchLinking links the checked stores. In Modify mode, Load first fills the
''' store list and then calls modify(), which loads the saved promotion and changes the save caption
''' to "&amp;Update". cmdSave_Click and AddNewRecord branch on that caption, so an update deletes
''' the old rows and re-inserts them under SelectedID. Label9's fore colour, set by the date
''' handlers, tells cmdSave_Click whether the date range is valid.
''' </summary>
Public Class FrmFreelessPriceProduct
    ''' <summary>
    ''' Compared with "Modify" in Load to decide whether modify() runs.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' On update this is reused as the promotion ID, and it is passed to every conflict-check
    ''' procedure; it stays 0 when the form is opened for a new promotion.
    ''' </summary>
    Public SelectedID As Decimal
    ''' <summary>
    ''' Holds the max-ID query result in AddNewRecord.
    ''' </summary>
    Dim rs As New ADODB.Recordset
    Dim str As String
    ''' <summary>
    ''' The last comma-separated list of quoted product codes placed inside the IN (...) of the
    ''' product query.
    ''' </summary>
    Dim PrevStr As String
    ''' <summary>
    ''' Captured by modify() so that the row re-inserted on update keeps its original creator and
    ''' creation time instead of the current user and Now.
    ''' </summary>
    Dim OrigCreatedBy As Object
    Dim OrigCreatedDateTime As Object

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.dtpFromDate.MinDate = System.DateTime.Today
        Me.dtpToDate.MinDate = System.DateTime.Today
        ' The default end date is one day before the same date next month, e.g. from 10 March the
        ' end date becomes 9 April.
        Me.dtpToDate.Value = DateAdd(DateInterval.Day, -1, Today.AddMonths(1))
        ' Pink marks the required fields that are still empty; the TextChanged and
        ' SelectedIndexChanged handlers turn each one white once it has a value.
        txtPromotionName.BackColor = Color.FromArgb(255, 158, 177)
        txtDescription.BackColor = Color.FromArgb(255, 158, 177)
        ComboBox1.BackColor = Color.FromArgb(255, 158, 177)
        ComboBox2.BackColor = Color.FromArgb(255, 158, 177)
    End Sub

    Private Sub grdPromotionGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPromotionGrid.DoubleClick
        Try
            ' The search dialog's SearchStr is pasted verbatim into the IN (...) clause, so it has
            ' to be a list of SQL literals separated by commas; an empty string means nothing was
            ' chosen.
            Dim poductSearch = New frmProductSearch
            poductSearch.ShowDialog()

            If poductSearch.SearchStr <> "" Then
                PrevStr = poductSearch.SearchStr

                Dim intCount As Integer
                Dim startRow As Integer
                ' Finds the first grid row whose column 0 is empty, so new products are appended
                ' after those already listed; if no such row exists, startRow stays 0.
                For intCount = 1 To grdPromotionGrid.Rows.Count - 1
                    If grdPromotionGrid.Item(intCount, 0) = "" Then
                        startRow = intCount
                        Exit For
                    End If
                Next

                Dim i As Integer
                ' The query returns the code twice, so that its third column, grid column 2,
                ' carries Central_Product_Code; every other part of the form reads column 2 as the
                ' product code.
                FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Product_Description,Price,UnitName,Category_Name1 from ViewProductsLinktoPricing where Central_Product_Code in (" & PrevStr & ") Order By Product_Name", startRow, grdPromotionGrid)

                If grdPromotionGrid.Row > 0 Then
                    FillPriceGrid(grdPromotionGrid.Item(grdPromotionGrid.Row, 2))
                End If

                ' Keeps one blank row at the bottom for further entries, then renumbers column 1
                ' as a serial number starting at Rows.Fixed.
                If grdPromotionGrid.Rows.Count >= 2 And CStr(grdPromotionGrid.Item(grdPromotionGrid.Rows.Count - 1, 2)) <> "" Then

                    grdPromotionGrid.Rows.Add()
                    For i = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
                        grdPromotionGrid.Item(i, 1) = i
                    Next
                End If
            End If
            'Remove Duplicates from Product ID
            Dim ProductStr As String
            ProductStr = ""
            ' Joins the codes of rows 1 to Count-2 with "$", leaving out the trailing blank row;
            ' array index 0 therefore maps to grid row 1.
            If grdPromotionGrid.Rows.Count >= 2 Then
                Dim k As Integer
                For k = 1 To grdPromotionGrid.Rows.Count - 2
                    ProductStr = ProductStr & CStr(grdPromotionGrid.Item(k, 2)) & "$"
                Next
                ProductStr = ProductStr.Remove(ProductStr.Length - 1, 1)
                Dim ArrProduct As String() = ProductStr.Split(New Char() {"$"})

                Dim strdupval As String = ""
                Dim rowdup As String = ""
                Dim z As Integer
                ' Every match after the first occurrence of a code records that match's grid row.
                ' For example, codes A,B,A give "3$3": z=0 and z=2 both find the second A at n=2.
                ' The earliest occurrence is always kept.
                For z = 0 To ArrProduct.Length - 1
                    Dim flag As Integer = 0
                    Dim n As Integer
                    For n = 0 To ArrProduct.Length - 1
                        If ArrProduct(z).Equals(ArrProduct(n)) Then
                            flag = flag + 1
                            If flag > 1 Then
                                strdupval = strdupval & ArrProduct(z) & "$"
                                rowdup = rowdup & (n + 1).ToString & "$"
                            End If
                        End If
                    Next
                Next
                If rowdup.Length > 0 Then
                    rowdup = rowdup.Remove(rowdup.Length - 1, 1)
                    Dim ArrDupRow As String() = rowdup.Split(New Char() {"$"})
                    rowdup = ""
                    Dim cnt As Integer
                    cnt = 0
                    ' The row list is de-duplicated by substring search, and cnt shifts each
                    ' target up by the number of rows already removed, because every removal moves
                    ' the rows below it up by one.
                    For z = 0 To ArrDupRow.Length - 1
                        If rowdup.IndexOf(ArrDupRow(z)) = -1 Then
                            rowdup = rowdup & ArrDupRow(z) & "$"
                            grdPromotionGrid.Rows.Remove(Integer.Parse(ArrDupRow(z)) - cnt)
                            cnt = cnt + 1
                        End If
                    Next
                End If
            End If
        Catch Ex As Exception

        End Try

    End Sub

    Private Sub FillPriceGrid(ByVal CentralCode As String)
    End Sub

    Private Sub AddNewRecord()
        Dim rs3 As ADODB.Recordset = Nothing
        Try
            ' The next ID is max+1, or 1 when the table is empty, and values below 40000 are
            ' raised by 40000: a max of 125 gives 126, which becomes 40126, while a max of 40125
            ' gives 40126 unchanged.
            rs = Conn.Execute("Select isNull(max(Promotion_Id)+1,1) from Promotions_Master")
            Dim id As Decimal
            If Not rs.EOF Then
                id = rs.Fields(0).Value
                If id < 40000 Then
                    id = id + 40000
                End If
            Else
                Exit Sub
            End If

            rs.Close()
            Dim rs1 As New ADODB.Recordset()
            ' The dynamic, optimistic recordset is opened only as a target for AddNew; Top 1 keeps
            ' the read small.
            rs1.Open("Select Top 1 * from Promotions_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rs1.AddNew()
            ' With store-controlled pricing, GetMaxID supplies the ID instead. On update,
            ' SelectedID overrides both, because cmdSave_Click has already deleted the old rows
            ' under that ID and the promotion must keep it.
            If PriceControlledbyStore = "Yes" Then
                id = GetMaxID("Br_Promotion_Id")
            End If
            If cmdSave.Text.Equals("&Update") Then
                id = SelectedID
            End If
            rs1.Fields("Promotion_Id").Value = id
            rs1.Fields("Promotion_Name").Value = txtPromotionName.Text
            rs1.Fields("Description").Value = txtDescription.Text
            rs1.Fields("Promotion_From").Value = dtpFromDate.Value
            rs1.Fields("Promotion_To").Value = dtpToDate.Value
            rs1.Fields("Type_Of_Promotion").Value = "Free Less Price Products On Purchase"
            ' On update, the creator fields come from the values modify() saved; on save, the
            ' current user and time are used.
            If cmdSave.Text.Equals("&Update") Then
                rs1.Fields("CreatedBy").Value = OrigCreatedBy
                rs1.Fields("CreatedDateTime").Value = OrigCreatedDateTime
            Else
                rs1.Fields("CreatedBy").Value = gUserID
                rs1.Fields("CreatedDateTime").Value = Now
            End If
            rs1.Fields("ModifiedBy").Value = gUserID
            rs1.Fields("ModifiedDateTime").Value = Now
            ' The selected combo texts are stored as entered, as the purchased and free product
            ' counts.
            rs1.Fields("Param1OrAmount").Value = ComboBox1.Text
            rs1.Fields("Param2OrCount").Value = ComboBox2.Text
            Dim rs2 As New ADODB.Recordset()
            ' CreatedBranch takes Br_Code from the first Branch_Information row; it is left unset
            ' when the table is empty.
            rs2 = FetchRs("Select Br_Code from Branch_Information")
            If Not rs2.EOF Then
                rs1.Fields("CreatedBranch").Value = rs2.Fields("Br_Code").Value
            End If
            rs2.Close()
            rs1.Update()
            rs1.Close()

            rs3 = New ADODB.Recordset

            rs3.Open("Select Top 1 * from PromotionProducts", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim rowct As Integer
            ' Writes one product row per grid row that has a code in column 2, which skips the
            ' trailing blank row.
            For rowct = 1 To grdPromotionGrid.Rows.Count - 1
                If Len(grdPromotionGrid.Item(rowct, 2)) > 0 Then
                    rs3.AddNew()
                    rs3.Fields("PromotionId").Value = id
                    rs3.Fields("Product_Id").Value = grdPromotionGrid.Item(rowct, 2)
                    rs3.Update()
                End If
            Next
            rs3.Close()
            ' Store links are written after the products. Only when every step succeeds does the
            ' form show RecordAdded and close; an error shows its description and leaves the form
            ' open.
            UpdatePromotionBranchLinking(id)
            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Me.Close()
        Catch Ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            CloseRecordset(rs3)
        End Try
    End Sub

    Private Sub UpdatePromotionBranchLinking(ByVal promotionid As Integer)
        Try
            ' Store linking applies only when head-office promotions are managed per store.
            If HOPromotionByStoreMgmt <> "Yes" Then Exit Sub
            Dim SelectedStores As String
            Dim i As Integer = 0
            ' i follows the item index through the For Each so that GetItemCheckState can be read;
            ' each item is "code-name", and the code is the text before the first "-".
            For Each itm As String In chkStoresList.Items
                If chkStoresList.GetItemCheckState(i) = CheckState.Checked Then
                    Dim strArr = Split(itm, "-")
                    ' SelectedStores starts as Nothing, which VB treats as equal to "", so the
                    ' first checked store starts the quoted list.
                    If SelectedStores = "" Then
                        SelectedStores = "'" & Replace(strArr(0), "'", "''") & "'"
                    Else
                        SelectedStores = SelectedStores & ",'" & Replace(strArr(0), "'", "''") & "'"
                    End If
                    ' Each checked store is linked through the stored procedure, with the
                    ' promotion ID, the branch code and the user ID; quotes are doubled.
                    ExcuteQry_SqlConn_Scalar("sp_PromotionBranchLinking " & promotionid & ",'" & Replace(strArr(0), "'", "''") & "','" & Replace(CStr(gUserID), "'", "''") & "'")
                End If
                i = i + 1
            Next
            ' Links for stores that are not checked are removed afterwards; when no store is
            ' checked the list stays empty and no delete runs.
            If SelectedStores <> "" Then
                ExcuteQry_SqlConn_Scalar("Delete from PromotionBranchLinking where PromotionID=" & promotionid & " and BranchCode not in (" & SelectedStores & ")")
            End If
        Catch Ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Each validation failure shows its own message and then throws a plain Exception; the
            ' final Catch stays silent for that exact type, so the save simply stops.
            If Len(txtPromotionName.Text) = 0 Then
                MsgBox("ENTER PROMOTION NAME", MsgBoxStyle.Information, AppTitle)
                Throw New Exception
            End If
            ' The date handlers turn Label9 red when the range is invalid.
            If Label9.ForeColor.Equals(Color.Red) Then
                MsgBox("INVALID DATE SELECTION", MsgBoxStyle.Information, AppTitle)
                Throw New Exception
            End If
            If ComboBox1.SelectedIndex < 0 Then
                MsgBox("SELECT NUMBER OF PURCHASED PRODUCTS", MsgBoxStyle.Information, AppTitle)
                Throw New Exception
            End If
            If ComboBox2.SelectedIndex < 0 Then
                MsgBox("SELECT NUMBER OF FREE PRODUCTS", MsgBoxStyle.Information, AppTitle)
                Throw New Exception
            End If

            Dim row As Integer
            ' The free-count index sets how many filled rows are needed: with the second entry
            ' chosen (index 1), grid row 2 must hold a product code.
            row = ComboBox2.SelectedIndex + 1

            If Len(grdPromotionGrid.Item(row, 2)).ToString.Trim = 0 Then
                MsgBox("SELECT ATLEAST " & row & " PRODUCTS", MsgBoxStyle.Information, AppTitle)
                Throw New Exception
            End If


            ' For every grid row and every checked store, the conflict procedure receives the
            ' product, branch, SelectedID, dates and both counts; any returned row is a clash, and
            ' its Promotion_Name is shown before the method exits without saving.
            If HOPromotionByStoreMgmt = "Yes" Then
                Try
                    Dim jk As Integer
                    Dim BrIndex As Integer
                    Dim Arrsplit
                    Dim BranchCode As String
                    For jk = 1 To grdPromotionGrid.Rows.Count - 1

                        BrIndex = 0
                        BranchCode = ""
                        For Each itm As String In chkStoresList.Items
                            If chkStoresList.GetItemCheckState(BrIndex) = CheckState.Checked Then
                                Arrsplit = Split(itm, "-")
                                BranchCode = Arrsplit(0)


                                Dim rs4 As DataTable = LoadDataTable("Sp_CheckPromotionExists_CheapestProductfree '" & Replace(CStr(grdPromotionGrid.Item(jk, 2)), "'", "''") & "','" & Replace(Trim(Arrsplit(0)), "'", "''") & "'," & SelectedID & ",'" & FormatDate(dtpFromDate.Value) & "','" & FormatDate(dtpToDate.Value) & "'," & getDecimalValue(ComboBox1.Text) & "," & getDecimalValue(ComboBox2.Text))
                                If rs4.Rows.Count > 0 Then
                                    MsgBox(grdPromotionGrid.Item(jk, 2) & " product exists in different promotion," & CStr(rs4.Rows(0).Item("Promotion_Name")), MsgBoxStyle.Information, AppTitle)
                                    Exit Sub
                                End If
                                rs4.Dispose()
                            End If
                            BrIndex = BrIndex + 1
                        Next
                        ' When no store is checked, the product is checked against every listed
                        ' store and then once more with an empty branch code.
                        If BranchCode = "" Then
                            For Each itm As String In chkStoresList.Items
                                Arrsplit = Split(itm, "-")
                                BranchCode = Arrsplit(0)


                                Dim rs5 As DataTable = LoadDataTable("Sp_CheckPromotionExists_CheapestProductfree '" & Replace(CStr(grdPromotionGrid.Item(jk, 2)), "'", "''") & "','" & Replace(Trim(Arrsplit(0)), "'", "''") & "'," & SelectedID & ",'" & FormatDate(dtpFromDate.Value) & "','" & FormatDate(dtpToDate.Value) & "'," & getDecimalValue(ComboBox1.Text) & "," & getDecimalValue(ComboBox2.Text))
                                If rs5.Rows.Count > 0 Then
                                    MsgBox(grdPromotionGrid.Item(jk, 2) & " product exists in different promotion," & CStr(rs5.Rows(0).Item("Promotion_Name")), MsgBoxStyle.Information, AppTitle)
                                    Exit Sub
                                End If
                                rs5.Dispose()
                            Next
                            Dim rs4 As DataTable = LoadDataTable("Sp_CheckPromotionExists_CheapestProductfree '" & Replace(CStr(grdPromotionGrid.Item(jk, 2)), "'", "''") & "',''," & SelectedID & ",'" & FormatDate(dtpFromDate.Value) & "','" & FormatDate(dtpToDate.Value) & "'," & getDecimalValue(ComboBox1.Text) & "," & getDecimalValue(ComboBox2.Text))
                            If rs4.Rows.Count > 0 Then
                                MsgBox(grdPromotionGrid.Item(jk, 2) & " product exists in different promotion," & CStr(rs4.Rows(0).Item("Promotion_Name")), MsgBoxStyle.Information, AppTitle)
                                Exit Sub
                            End If
                            rs4.Dispose()
                        End If

                    Next
                Catch Ex As Exception
                End Try

            End If
            ' In single-store mode, one procedure call per product with no branch code is used
            ' instead.
            If HOPromotionByStoreMgmt <> "Yes" Then

                For jk = 1 To grdPromotionGrid.Rows.Count - 1

                    Dim rs4 As DataTable = LoadDataTable("Sp_CheckPromotionExists_CheapestProductfree_singlestore '" & Replace(CStr(grdPromotionGrid.Item(jk, 2)), "'", "''") & "'," & SelectedID & ",'" & FormatDate(dtpFromDate.Value) & "','" & FormatDate(dtpToDate.Value) & "'," & getDecimalValue(ComboBox1.Text) & "," & getDecimalValue(ComboBox2.Text))
                    If rs4.Rows.Count > 0 Then
                        MsgBox(grdPromotionGrid.Item(jk, 2) & " product exists in different promotion," & CStr(rs4.Rows(0).Item("Promotion_Name")), MsgBoxStyle.Information, AppTitle)

                        Exit Sub
                    End If
                    rs4.Dispose()
                Next
            End If
            If cmdSave.Text.Equals("&Save") Then
                Dim strsdate As String = dtpFromDate.Value.Year.ToString & "-" & dtpFromDate.Value.Month.ToString & "-" & dtpFromDate.Value.Day.ToString
                Dim streddate As String = dtpToDate.Value.Year.ToString & "-" & dtpToDate.Value.Month.ToString & "-" & dtpToDate.Value.Day.ToString
                ' Finds promotions whose dates overlap the chosen range (start <= their end and
                ' end >= their start). The dates are formatted dd/MM/yyyy with the invariant
                ' culture to match CONVERT style 103, so parsing does not depend on server
                ' settings.
                Dim rs1 As DataTable = LoadDataTable("SELECT Promotion_Name FROM Promotions_Master where  CONVERT(Datetime, '" & dtpFromDate.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', 103) <=Promotion_To and CONVERT(Datetime, '" & dtpToDate.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', 103) >= Promotion_From")
                If rs1.Rows.Count > 0 Then
                    For jk = 0 To rs1.Rows.Count - 1
                        ' The name comparison ignores case and surrounding spaces.
                        If CStr(rs1.Rows(jk).Item(0)).Trim.ToUpper.Equals(txtPromotionName.Text.Trim.ToUpper) Then
                            MsgBox("PROMOTION NAME ALREADY EXISTS FOR THIS INTERVAL", MsgBoxStyle.Information, AppTitle)
                            Throw New Exception
                        End If
                    Next
                End If
                AddNewRecord()
            ElseIf cmdSave.Text.Equals("&Update") Then
                ' An update deletes the links, the master row and the products for SelectedID,
                ' then calls AddNewRecord, which re-inserts them under the same ID because the
                ' caption is "&Update".
                If HOPromotionByStoreMgmt = "Yes" Then
                    ExcuteQry_SqlConn_Scalar("DELETE FROM  [PromotionBranchLinking] where PromotionID = " & SelectedID.ToString)
                End If
                ExcuteQry_SqlConn_Scalar("DELETE FROM  [Promotions_Master] where Promotion_Id = " & SelectedID.ToString)
                ExcuteQry_SqlConn_Scalar("DELETE FROM  [PromotionProducts] where PromotionId = " & SelectedID.ToString)
                AddNewRecord()
            End If
        Catch Ex As Exception
            ' Only exceptions other than the plain ones thrown by the validation steps are shown
            ' here.
            If Ex.GetType() IsNot GetType(System.Exception) Then MsgBox(Ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtPromotionName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPromotionName.TextChanged
        If txtPromotionName.Text.Trim.Length = 0 Then
            txtPromotionName.BackColor = Color.FromArgb(255, 158, 177)
        Else
            txtPromotionName.BackColor = Color.White
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If txtDescription.Text.Trim.Length = 0 Then
            txtDescription.BackColor = Color.FromArgb(255, 158, 177)
        Else
            txtDescription.BackColor = Color.White
        End If
    End Sub

    Private Sub dtpFromDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFromDate.ValueChanged
        Try
            Dim daysdiff As Integer
            ' The +1 makes the count inclusive, so a range from the 1st to the 10th at the same
            ' time of day shows 10 days. A count of 1 is valid only when both values, times
            ' included, are equal; anything less than 1 is invalid.
            daysdiff = DateDiff("d", dtpFromDate.Value, dtpToDate.Value)
            daysdiff = daysdiff + 1
            If daysdiff = 1 Then
                If dtpFromDate.Value.Equals(dtpToDate.Value) Then
                    Label9.Text = "1 day"
                    Label9.ForeColor = Color.Black
                Else
                    Label9.Text = "INVALID"
                    Label9.ForeColor = Color.Red
                End If
            ElseIf daysdiff > 1 Then
                Label9.Text = daysdiff.ToString & " days"
                Label9.ForeColor = Color.Black
            ElseIf daysdiff < 1 Then
                Label9.Text = "INVALID"
                Label9.ForeColor = Color.Red
            End If
        Catch Ex As Exception
        End Try
    End Sub

    Private Sub dtpToDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpToDate.ValueChanged
        Try
            Dim daysdiff As Integer
            ' Repeats the from-date handler's calculation so that Label9 updates whichever picker
            ' changes.
            daysdiff = DateDiff("d", dtpFromDate.Value, dtpToDate.Value)
            daysdiff = daysdiff + 1
            If daysdiff = 1 Then
                If dtpFromDate.Value.Equals(dtpToDate.Value) Then
                    Label9.Text = "1 day"
                    Label9.ForeColor = Color.Black
                Else
                    Label9.Text = "INVALID"
                    Label9.ForeColor = Color.Red
                End If
            ElseIf daysdiff > 1 Then
                Label9.Text = daysdiff.ToString & " days"
                Label9.ForeColor = Color.Black
            ElseIf daysdiff < 1 Then
                Label9.Text = "INVALID"
                Label9.ForeColor = Color.Red
            End If
        Catch Ex As Exception
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' A negative index leaves the pink required-field colour in place.
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        ComboBox1.BackColor = Color.White
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex < 0 Then Exit Sub
        ComboBox2.BackColor = Color.White
    End Sub

    Private Sub BtnAddPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPro.Click
        Try
            Dim dt As DateTime
            Dim str As String
            dt = Date.Today
            str = dt.Year.ToString & "-" & dt.Month.ToString & "-" & dt.Day.ToString

            ' Shows only the number of rows returned by a query for this promotion type, built
            ' from today's year, month and day; errors are ignored, and nothing on the form
            ' changes.
            Dim rs1 As DataTable = LoadDataTable("SELECT Promotion_Id, Promotion_Name FROM Promotions_Master where (Promotion_From <= " & str & " and Promotion_To >= " & str & ") and Type_Of_Promotion='Free Less Price Products On Purchase' order by Promotion_Id desc")
            MsgBox(rs1.Rows.Count)


        Catch
        End Try
    End Sub

    Private Sub BtnDelPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelPro.Click
        ' Removes the row at RowSel; unlike the Delete-key handler, this does not renumber column
        ' 1.
        grdPromotionGrid.RemoveItem(grdPromotionGrid.RowSel)
    End Sub

    Sub modify()
        If Mode.Equals("Modify") Then
            ' Lowers the minimum dates so that a promotion whose stored dates are in the past can
            ' be loaded.
            Me.dtpFromDate.MinDate = New DateTime(1984, 1, 1)
            Me.dtpToDate.MinDate = New DateTime(1984, 1, 1)

            Dim rsTmp As DataTable
            rsTmp = LoadDataTable("SELECT * FROM  [Promotions_Master] where Promotion_Id = " & SelectedID.ToString)
            ' Reads row 0 directly, so the promotion with SelectedID is expected to exist.
            txtPromotionName.Text = rsTmp.Rows(0).Item("Promotion_Name")
            txtDescription.Text = rsTmp.Rows(0).Item("Description")
            dtpFromDate.Value = rsTmp.Rows(0).Item("Promotion_From")
            dtpToDate.Value = rsTmp.Rows(0).Item("Promotion_To")
            ComboBox1.Text = rsTmp.Rows(0).Item("Param1OrAmount")
            ComboBox2.Text = rsTmp.Rows(0).Item("Param2OrCount")
            OrigCreatedBy = rsTmp.Rows(0).Item("CreatedBy")
            OrigCreatedDateTime = rsTmp.Rows(0).Item("CreatedDateTime")

            ' Builds the same quoted, comma-separated code list that the search dialog supplies,
            ' then fills the grid through the same path as the double-click handler.
            rsTmp = LoadDataTable("SELECT * FROM  [PromotionProducts] where PromotionId = " & SelectedID.ToString)
            Dim ProductStr As String
            Dim intCount As Integer

            ProductStr = ""
            For intCount = 0 To rsTmp.Rows.Count - 1
                If ProductStr = "" Then
                    ProductStr = "'" & FixQuotes(rsTmp.Rows(intCount).Item("Product_Id")) & "'"
                Else
                    ProductStr = ProductStr & ",'" & FixQuotes(rsTmp.Rows(intCount).Item("Product_Id")) & "'"
                End If
            Next

            If ProductStr <> "" Then
                PrevStr = ProductStr
                Dim i As Integer
                Dim r As Integer
                For r = 1 To grdPromotionGrid.Rows.Count - 1
                    If grdPromotionGrid.Item(r, 0) = "" Then
                        i = r
                        Exit For
                    End If
                Next
                FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Product_Description,Price,UnitName,Category_Name1 from ViewProductsLinktoPricing where Central_Product_Code in (" & PrevStr & ") Order By Product_Name", i, grdPromotionGrid)
                If grdPromotionGrid.Row > 0 Then
                    FillPriceGrid(grdPromotionGrid.Item(grdPromotionGrid.Row, 2))
                End If

                If grdPromotionGrid.Rows.Count >= 2 And CStr(grdPromotionGrid.Item(grdPromotionGrid.Rows.Count - 1, 2)) <> "" Then
                    grdPromotionGrid.Rows.Add()
                    For intCount = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
                        grdPromotionGrid.Item(intCount, 1) = intCount
                    Next
                End If
            End If

            ' This caption is what switches cmdSave_Click and AddNewRecord to update behaviour.
            cmdSave.Text = "&Update"
            If HOPromotionByStoreMgmt = "Yes" Then

                ' The join yields "code-name" text in the same format as the items Load put into
                ' chkStoresList, so exact string equality ticks the linked stores.
                Dim rs2 As DataTable = LoadDataTable("SELECT     Branches_List.BranchCode + '-' + Branches_List.BranchName as branch FROM         PromotionBranchLinking INNER JOIN Branches_List ON PromotionBranchLinking.BranchCode = Branches_List.BranchCode where PromotionID=" & SelectedID)
                For i = 0 To chkStoresList.Items.Count - 1
                    For j = 0 To rs2.Rows.Count - 1
                        If chkStoresList.Items(i) = rs2.Rows(j).Item("branch") Then
                            chkStoresList.SetItemChecked(i, True)
                        End If
                    Next
                Next
                rs2.Dispose()
            End If

            ' The name cannot be edited on update, which is why only the save path checks name
            ' uniqueness.
            txtPromotionName.ReadOnly = True

        End If

    End Sub

    Private Sub grdPromotionGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPromotionGrid.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The last row is the blank entry row and cannot be deleted; after any removal, column
            ' 1 is renumbered from 1.
            If grdPromotionGrid.RowSel + 1 = grdPromotionGrid.Rows.Count Then
                Exit Sub
            End If
            grdPromotionGrid.RemoveItem(grdPromotionGrid.RowSel)
            Dim intCount As Integer

            For intCount = 1 To grdPromotionGrid.Rows.Count - 1
                grdPromotionGrid.Item(intCount, 1) = intCount
            Next
        End If
    End Sub

    Private Sub FrmFreelessPriceProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If HOPromotionByStoreMgmt = "Yes" Then
            GroupBox3.Visible = True
            ' Each list item is "code-name"; the code before "-" is what the save and linking code
            ' extract.
            FillList1(chkStoresList, "Select BranchCode + '-' + BranchName a,BranchCode + '-' + BranchName b from Branches_List order by branchname")
        Else
            GroupBox3.Visible = False
            ' Without the store list, the grid takes over the group box's height.
            grdPromotionGrid.Height = grdPromotionGrid.Height + GroupBox3.Height

        End If
        ' modify() runs after the store list is filled, so that it can tick the linked stores.
        If Mode = "Modify" Then
            modify()
        End If
        SetFormColors(Me)
    End Sub

    Private Sub grdPromotionGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPromotionGrid.Click
    End Sub
End Class
