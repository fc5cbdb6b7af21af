' Edits a fixed-price bundle promotion: the header fields, up to three categories in C1flexgrid1,
' and the products of the selected category in C1FlexGrid3. Each category row keeps its products
' as a quoted, comma-separated code list in column 4. C1flexgrid1_Click1 rebuilds C1FlexGrid3 from
' that list and recomputes products1, which the product handlers then use to detect duplicates.
' cmdSave_Click validates the form and calls AddNewRecord, which writes Promotions_Master,
' PromotionProducts and PromotionsBundle. On update, cmdSave_Click first deletes the old rows so
' they can be written again under the same SelectedID. Load fills the store list before modify()
' runs, because modify() ticks stores by their list text.
Imports System.Data.SqlClient
Imports NorteZa.modTeldeNia

Public Class FrmPromoBundle1
    ''' <summary>
    ''' Only the value "Modify" (compared case-insensitively in Load) makes the form load an
    ''' existing promotion, so the caller must set it before the form is shown.
    ''' </summary>
    Public Mode As String = ""
    ''' <summary>
    ''' In modify mode this is the promotion that gets loaded, deleted and re-inserted; AddNewRecord
    ''' reuses it as the id on update.
    ''' </summary>
    Public SelectedID As Decimal
    Private rs As New ADODB.Recordset
    ''' <summary>
    ''' PrevStr holds the last non-empty search string returned by the product search dialog.
    ''' </summary>
    Private str, PrevStr As String
    ''' <summary>
    ''' Concatenation of column 4 of every C1flexgrid1 row, rebuilt at the end of
    ''' C1flexgrid1_Click1; the double-click handler searches it for a quoted code to reject
    ''' products already in any category.
    ''' </summary>
    Private products1 As String
    ''' <summary>
    ''' Captured by modify() so an update keeps the original creator, since the master row is
    ''' deleted and added again.
    ''' </summary>
    Private OrigCreatedBy As Object
    Private OrigCreatedDateTime As Object

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' New promotions cannot start before today; modify() lowers these limits so that past
        ' promotions can be loaded.
        dtpFromDate.MinDate = Date.Today
        dtpToDate.MinDate = Date.Today
        ' Default end is the day before the same date next month, e.g. today 15 Mar gives 14 Apr.
        dtpToDate.Value = DateAdd(DateInterval.Day, -1, Today.AddMonths(1))
        ' Pink marks a required field that is still empty; the TextChanged handlers switch it to
        ' white once text is present.
        txtPromotionName.BackColor = Color.FromArgb(255, 158, 177)
        txtDescription.BackColor = Color.FromArgb(255, 158, 177)
        TextBox1.BackColor = Color.FromArgb(255, 158, 177)
        ComboBox1.BackColor = Color.FromArgb(255, 158, 177)
        ' Row 0 is the header and row 1 is the blank entry row with serial 1; the form keeps one
        ' trailing blank row, so the last category row is always Rows.Count - 2.
        C1flexgrid1.Rows.Count = 2
        C1flexgrid1.Item(1, 1) = 1
        ComboBox1.SelectedIndex = 2
        products1 = ""

        'Add any initialization after the InitializeComponent() call

        txtPromotionName.ReadOnly = False

    End Sub

    Private Sub FillPriceGrid(ByVal CentralCode As String)
    End Sub

    ''' <summary>
    ''' Parses a comma list whose items may be single-quoted (a doubled quote inside quotes is a
    ''' literal quote) and returns it as a SQL-quoted list for an IN clause. Example: 'A1', B 2
    ''' ,'O''K' yields tokens A1, "B 2" and O'K, returned as 'A1','B 2','O''K'.
    ''' </summary>
    Private Function QuotedCodeList(ByVal list As String) As String
        Dim codes As New System.Collections.Generic.List(Of String)
        Dim token As New System.Text.StringBuilder()
        Dim inQuotes As Boolean = False
        Dim quoted As Boolean = False
        Dim hasToken As Boolean = False
        ' A null list is parsed as an empty one, so the result is "''".
        If list Is Nothing Then list = ""
        Dim i As Integer = 0
        While i < list.Length
            Dim c As Char = list(i)
            If inQuotes Then
                If c = "'"c Then
                    ' Inside quotes, two quotes in a row add one literal quote and skip the second
                    ' character.
                    If i + 1 < list.Length AndAlso list(i + 1) = "'"c Then
                        token.Append("'"c)
                        i += 1
                    Else
                        inQuotes = False
                    End If
                Else
                    token.Append(c)
                End If
            ElseIf c = "'"c Then
                inQuotes = True
                quoted = True
                hasToken = True
            ElseIf c = ","c Then
                If hasToken Then codes.Add(If(quoted, token.ToString(), token.ToString().TrimEnd()))
                token.Length = 0
                hasToken = False
                quoted = False
            ElseIf Char.IsWhiteSpace(c) Then
                ' Whitespace inside an unquoted token is kept; whitespace after a quoted token is
                ' dropped.
                If hasToken AndAlso Not quoted Then token.Append(c)
            Else
                token.Append(c)
                hasToken = True
            End If
            i += 1
        End While
        If hasToken Then codes.Add(If(quoted, token.ToString(), token.ToString().TrimEnd()))
        ' An empty input still yields a valid IN list, which matches only an empty code.
        If codes.Count = 0 Then Return "''"
        Dim parts As New System.Collections.Generic.List(Of String)
        For Each code As String In codes
            ' Embedded quotes are doubled again so that each code is a valid SQL string literal.
            parts.Add("'" & code.Replace("'", "''") & "'")
        Next
        Return String.Join(",", parts.ToArray())
    End Function

    ''' <summary>
    ''' Writes one promotion as a master row, one PromotionProducts row per code per category and
    ''' one PromotionsBundle row per category, then links the stores and closes the form. On update,
    ''' cmdSave_Click has already deleted the old rows, so this reinserts them under SelectedID.
    ''' </summary>
    Private Sub AddNewRecord()
        Dim rs1 As ADODB.Recordset = Nothing
        Try

            ' Next id is the current maximum plus 1, or 1 when the table is empty.
            rs = Conn.Execute("Select isNull(max(Promotion_Id)+1,1) from Promotions_Master")
            Dim PromotionID As Decimal
            If Not rs.EOF Then
                PromotionID = rs(0).Value
                ' Ids are raised into the 40000 band: a maximum of 120 gives 40121, an empty table
                ' gives 40001, and a maximum of 40500 gives 40501 unchanged.
                If PromotionID < 40000D Then PromotionID += 40000D
            Else
                ' If the query returns no row, nothing is written and no message is shown.
                Exit Sub
            End If
            rs.Close()

            Dim rsMaster As ADODB.Recordset = New ADODB.Recordset
            ' Top 1 only opens an updatable cursor on the table so that AddNew can append a row.
            rsMaster.Open("Select Top 1 * from Promotions_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsMaster.AddNew()
            If PriceControlledbyStore = "Yes" Then
                ' With PriceControlledbyStore set to "Yes", the id comes from GetMaxID instead of
                ' the computed value; the update check below overrides both.
                PromotionID = GetMaxID("Br_Promotion_Id")
            End If
            ' On update, the existing id is reused so that everything keyed by it (products,
            ' bundle rows, store links) keeps the same promotion id.
            If cmdSave.Text.Equals("&Update") Then
                PromotionID = SelectedID
            End If
            rsMaster.Fields("Promotion_Id").Value = PromotionID
            rsMaster.Fields("Promotion_Name").Value = txtPromotionName.Text
            rsMaster.Fields("Description").Value = txtDescription.Text
            rsMaster.Fields("Promotion_From").Value = dtpFromDate.Value
            rsMaster.Fields("Promotion_To").Value = dtpToDate.Value
            rsMaster.Fields("Type_Of_Promotion").Value = "Bundle For Fixed Price"
            If cmdSave.Text.Equals("&Update") Then
                rsMaster.Fields("CreatedBy").Value = OrigCreatedBy
                rsMaster.Fields("CreatedDateTime").Value = OrigCreatedDateTime
            Else
                rsMaster.Fields("CreatedBy").Value = gUserID
                rsMaster.Fields("CreatedDateTime").Value = Now
            End If
            rsMaster.Fields("ModifiedBy").Value = gUserID
            rsMaster.Fields("ModifiedDateTime").Value = Now
            rsMaster.Fields("Param1OrAmount").Value = TextBox1.Text
            ' Stores the number of category rows, not the ComboBox value: Rows.Count 4 (header,
            ' two categories, trailing blank) gives 2.
            rsMaster.Fields("Param2OrCount").Value = C1flexgrid1.Rows.Count - 2
            Dim rsBr As New ADODB.Recordset
            ' CreatedBranch takes Br_Code from the first row of Branch_Information and is left
            ' unset when that table is empty.
            rsBr = FetchRs("Select Br_Code from Branch_Information")
            If Not rsBr.EOF Then
                rsMaster.Fields("CreatedBranch").Value = rsBr("Br_Code").Value
            End If
            rsBr.Close()

            rsMaster.Update()
            rsMaster.Close()

            rs1 = New ADODB.Recordset
            rs1.Open("Select Top 1 * from PromotionProducts", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim products As String 'STORE SELECTED ITEM ID HERE
            ' Column 4 holds a list such as '100','205'. Trimming the outer quotes gives
            ' 100','205, replacing ',' with # gives 100#205, and the split yields 100 and 205.
            ' Each code is stored with Serial_No equal to the grid row index i.
            For i As Integer = 1 To C1flexgrid1.Rows.Count - 2 Step 1
                If Len(C1flexgrid1.Item(i, 4)) > 0 Then
                    products = C1flexgrid1.Item(i, 4)
                    products = products.Trim.Remove(0, 1)
                    products = products.Remove(products.Length - 1, 1)
                    products = products.Replace("','", "#")
                    For j As Integer = 0 To products.Split("#").Length - 1
                        rs1.AddNew()
                        rs1.Fields("PromotionId").Value = PromotionID
                        rs1.Fields("Product_Id").Value = products.Split("#")(j)
                        rs1.Fields("Serial_No").Value = i.ToString
                        rs1.Update()
                    Next
                End If
            Next
            rs1.Close()



            rs1 = New ADODB.Recordset
            rs1.Open("Select Top 1 * from PromotionsBundle", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' One bundle row per category with a classification, taking the serial, classification
            ' and quantity from columns 1 to 3.
            For i2 As Integer = 1 To C1flexgrid1.Rows.Count - 2 Step 1
                If Len(C1flexgrid1.Item(i2, 2)) > 0 Then
                    rs1.AddNew()
                    rs1.Fields("Promotion_Id").Value = PromotionID
                    rs1.Fields("Serial_No").Value = C1flexgrid1.Item(i2, 1)
                    rs1.Fields("Clasification").Value = C1flexgrid1.Item(i2, 2)
                    rs1.Fields("Quantity").Value = C1flexgrid1.Item(i2, 3)
                    rs1.Update()
                End If
            Next
            rs1.Close()

            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            ' Store links are written only after all three tables succeed; an exception earlier
            ' skips both this step and closing the form.
            If HOPromotionByStoreMgmt = "Yes" Then
                UpdatePromotionBranchLinking(PromotionID)
            End If

            Me.Close()

        Catch ex As Exception
            ' Any failure while writing is reported here and the form stays open; rs1 is closed if
            ' it was opened.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            CloseRecordset(rs1)
        End Try
    End Sub

    ''' <summary>
    ''' For each ticked store, passes the promotion, the store code and gUserID to
    ''' sp_PromotionBranchLinking, and collects the codes into a quoted list. Links of this
    ''' promotion to any other store are then deleted. intCount walks the item indexes in step with
    ''' the For Each so that the check state matches the item.
    ''' </summary>
    Private Sub UpdatePromotionBranchLinking(ByVal promotionid As Integer)
        Try
            Dim strValue As String
            Dim bitstr As String
            Dim intCount As Integer

            ' Returns at once unless store management is on, repeating the caller's check.
            If HOPromotionByStoreMgmt <> "Yes" Then Exit Sub
            'SAVING THE SELECTED ITEMS
            intCount = 0
            For Each strValue In chkStoresList.Items
                If chkStoresList.GetItemCheckState(intCount) = CheckState.Checked Then
                    Dim strValue1 As Object
                    ' List items have the form code-name, as built by the FillList1 query in Load,
                    ' so element 0 is the branch code, e.g. B01-North gives B01.
                    strValue1 = Split(strValue, "-")
                    Dim branchCode As String = Replace(CStr(strValue1(0)), "'", "''")
                    ' bitstr starts as Nothing, which VB compares equal to "", so the first code
                    ' is written without a leading comma.
                    If bitstr = "" Then
                        bitstr = "'" & branchCode & "'"
                    Else
                        bitstr = bitstr & ",'" & branchCode & "'"
                    End If
                    ' Quotes in the code and the user id are doubled before being embedded in the
                    ' command text.
                    ExcuteQry_SqlConn_Scalar("sp_PromotionBranchLinking " & promotionid & ",'" & branchCode & "','" & Replace(CStr(gUserID), "'", "''") & "'")
                End If
                intCount += 1
            Next strValue

            ' Removes links to stores that are no longer ticked. When no store is ticked this is
            ' skipped, so existing links stay.
            If bitstr <> "" Then
                'delete those except these items
                ExcuteQry_SqlConn_Scalar("Delete from PromotionBranchLinking where PromotionID=" & promotionid & " and BranchCode not in (" & bitstr & ")")
            End If


        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure. Each failure shows its own message
    ''' and throws a plain Exception, which the Catch recognises by its exact type so that no second
    ''' message appears. Save checks that the name is unique among overlapping promotions and then
    ''' inserts; Update deletes the old rows and then reinserts.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            If Len(txtPromotionName.Text) = 0 Then
                MsgBox("Enter promotion name", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If

            ' Label9 turns red only in the date handlers, when the end date is before the start or
            ' the two values are the same day at different times.
            If Label9.ForeColor.Equals(Color.Red) Then
                MsgBox("Invalid date selection", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If

            If Len(TextBox1.Text.Trim) = 0 Then
                MsgBox("Enter amount", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If

            If ComboBox1.SelectedIndex < 0 Then
                MsgBox("Enter max number of Products", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If

            ' Row 1 must hold a classification; the loops below check every category row.
            If C1flexgrid1.Item(1, 2) = "" Then
                MsgBox("Select atleast one category", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If
            Dim values As String
            For iT As Integer = 1 To C1flexgrid1.Rows.Count - 2 Step 1
                If C1flexgrid1.Item(iT, 2) <> Nothing Then
                    values = C1flexgrid1.Item(iT, 2)
                    If values.ToString.Trim.Equals("") Then
                        MsgBox("Enter the clasification name of row " & iT.ToString, MsgBoxStyle.Information, AppTitle)
                        Throw New System.Exception
                    End If
                Else
                    MsgBox("Enter the clasification name of row " & iT.ToString, MsgBoxStyle.Information, AppTitle)
                    Throw New System.Exception
                End If
            Next
            For iT As Integer = 1 To C1flexgrid1.Rows.Count - 2 Step 1
                If C1flexgrid1.Item(iT, 3) <> Nothing Then
                    values = C1flexgrid1.Item(iT, 3)
                    ' A quantity that is blank or exactly "0" is rejected.
                    If values.Trim.Equals("") Or values.Trim.Equals("0") Then
                        MsgBox("Enter the no. of itemes of clasification " + C1flexgrid1.Item(iT, 2), MsgBoxStyle.Information, AppTitle)
                        Throw New System.Exception
                    End If
                Else
                    MsgBox("Enter the no. of items of clasification " + C1flexgrid1.Item(iT, 2), MsgBoxStyle.Information, AppTitle)
                    Throw New System.Exception
                End If
            Next
            For iT As Integer = 1 To C1flexgrid1.Rows.Count - 2 Step 1
                If C1flexgrid1.Item(iT, 4) <> Nothing Then
                    values = C1flexgrid1.Item(iT, 4)
                    If values.Trim.Equals("") Then
                        MsgBox("Select the products for clasification " + C1flexgrid1.Item(iT, 2), MsgBoxStyle.Information, AppTitle)
                        Throw New System.Exception
                    End If
                Else
                    MsgBox("Select the products for clasification " + C1flexgrid1.Item(iT, 2), MsgBoxStyle.Information, AppTitle)
                    Throw New System.Exception
                End If
            Next
            ' The trailing row must stay empty. A name or quantity typed there that did not yet
            ' cause a new row to be added blocks the save.
            Dim rowCount As Integer = C1flexgrid1.Rows.Count - 1
            If (CStr(C1flexgrid1.Item(rowCount, 2)) + CStr(C1flexgrid1.Item(rowCount, 3))).Trim.Length > 0 Then
                MsgBox("Please check last category", MsgBoxStyle.Information, AppTitle)
                Throw New System.Exception
            End If
            If cmdSave.Text.Equals("&Save") Then
                Dim fromDate As String = (dtpFromDate.Value.Year.ToString & "-" & dtpFromDate.Value.Month.ToString & "-" & dtpFromDate.Value.Day.ToString)
                Dim toDate As String = (dtpToDate.Value.Year.ToString & "-" & dtpToDate.Value.Month.ToString & "-" & dtpToDate.Value.Day.ToString)

                ' Finds promotions whose period overlaps the new one (new start on or before their
                ' end, and new end on or after their start). Dates are sent as dd/MM/yyyy with
                ' style 103 so that SQL Server reads them day-first. Example: an existing 1–10 Jan
                ' and a new 10–20 Jan overlap.
                Dim dtb As DataTable = LoadDataTable("SELECT Promotion_Name FROM Promotions_Master where  CONVERT(Datetime, '" & dtpFromDate.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', 103) <=Promotion_To and CONVERT(Datetime, '" & dtpToDate.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "', 103) >= Promotion_From")
                If dtb.Rows.Count > 0 Then
                    For i As Integer = 0 To dtb.Rows.Count - 1
                        ' The name comparison ignores case and surrounding spaces; this check runs
                        ' only on Save, not on Update.
                        If CStr(dtb.Rows(i).Item(0)).Trim.ToUpper.Equals(txtPromotionName.Text.Trim.ToUpper) Then
                            MsgBox("Promotion name already exists for this interval", MsgBoxStyle.Information, AppTitle)
                            Throw New System.Exception
                        End If
                    Next
                End If
                AddNewRecord()
            ElseIf cmdSave.Text.Equals("&Update") Then
                ' Update clears the store links, master, bundle and product rows for SelectedID
                ' before AddNewRecord writes them again.
                If HOPromotionByStoreMgmt = "Yes" Then
                    ExcuteQry_SqlConn_Scalar("DELETE FROM  [PromotionBranchLinking] where PromotionID = " & SelectedID.ToString)
                End If
                ExcuteQry_SqlConn_Scalar("DELETE FROM  [Promotions_Master] where Promotion_Id = " & SelectedID.ToString)
                ExcuteQry_SqlConn_Scalar("DELETE FROM  [PromotionsBundle] where Promotion_Id = " & SelectedID.ToString)
                ExcuteQry_SqlConn_Scalar("DELETE FROM  [PromotionProducts] where PromotionId = " & SelectedID.ToString)
                AddNewRecord()
            End If

            Exit Sub
        Catch ex As System.Exception
            ' The plain Exception thrown by the validation checks is silent here, because its
            ' message was already shown; any other exception type shows its message.
            If ex.GetType() IsNot GetType(System.Exception) Then MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End Try
        Exit Sub


    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Lets through only digits, the decimal point and Backspace (code 8), and checks each key
        ' on its own.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Asc(e.KeyChar) = 8)
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtPromotionName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPromotionName.KeyPress
        ' KeyPress fires before the key changes the text, so this sees the previous text;
        ' TextChanged sets the final colour.
        If txtPromotionName.Text.Trim.Length = 0 Then
            txtPromotionName.BackColor = Color.FromArgb(255, 158, 177)
        Else
            txtPromotionName.BackColor = Color.White
        End If
    End Sub

    Private Sub txtPromotionName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPromotionName.TextChanged
        If txtPromotionName.Text.Trim.Length = 0 Then
            txtPromotionName.BackColor = Color.FromArgb(255, 158, 177)
        Else
            txtPromotionName.BackColor = Color.White
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Trim.Length = 0 Then
            TextBox1.BackColor = Color.FromArgb(255, 158, 177)
        Else
            TextBox1.BackColor = Color.White
        End If
    End Sub

    Private Sub BtnAddType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddType.Click
        ' C1 is the number of categories already in the grid, with a limit of 3.
        Dim C1 As Integer = C1flexgrid1.Rows.Count - 2
        ' Writes the new category into the trailing blank row C1+1, then adds a fresh blank row
        ' when that was the last row. Example: Rows.Count 2 gives C1 0, so row 1 is filled and row
        ' 2 is added with serial 2.
        If C1 < 3 Then
            Dim str As String = InputBox("Enter Catergory", "Creating New Category", "")
            ' Cancelling or leaving the category box empty adds nothing; the quantity is not
            ' checked here but at save.
            If str <> "" Then
                Dim str1 As String = InputBox("Enter no. of Products", "Creating New Category", "")
                C1 = C1 + 1
                C1flexgrid1.Item(C1, 1) = C1
                C1flexgrid1.Item(C1, 2) = str.ToUpper
                C1flexgrid1.Item(C1, 3) = str1
                If C1 = C1flexgrid1.Rows.Count - 1 Then
                    C1flexgrid1.Rows.Add()
                    C1flexgrid1.Item(C1 + 1, 1) = C1 + 1
                End If
                BtnAddType.Tag = C1.ToString
            End If
        Else
            MsgBox("Maximum Categories are three")
        End If
    End Sub

    Private Sub C1FlexGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim selectedrow As Integer = C1flexgrid1.RowSel
        LblCategory.Text = C1flexgrid1.Item(selectedrow, 2)
        Dim products1 As String = C1flexgrid1.Item(selectedrow, 4)
        If products1 <> "" Then
            Dim productsfrom1 As String = products1
            Dim rows As Integer
            For iT As Integer = 1 To C1FlexGrid3.Rows.Count - 1 Step 1
                If C1FlexGrid3.Item(iT, 0) = "" Then
                    rows = iT
                    Exit For
                End If
            Next
            FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Price from ViewProductsLinktoPricing where Central_Product_Code in (" & QuotedCodeList(productsfrom1) & ") Order By Product_Name", rows, C1FlexGrid3)

            If C1FlexGrid3.Row > 0 Then
                FillPriceGrid(C1FlexGrid3.Item(C1FlexGrid3.Row, 2))
            End If
            If C1FlexGrid3.Rows.Count >= 2 And CStr(C1FlexGrid3.Item(C1FlexGrid3.Rows.Count - 1, 2)) <> "" Then
                C1FlexGrid3.Rows.Add()
                'fixing serial numbers
                For count As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(count, 1) = count
                Next
            End If
            Dim i As Integer = 1
            Dim k As Integer = C1FlexGrid3.Rows.Count
            Dim str1 As String = ""
            While i < k
                If C1FlexGrid3.Item(i, 2) <> Nothing Then
                    If C1FlexGrid3.Item(i, 2) <> "" Then
                        str1 = str1 + "'" + C1FlexGrid3.Item(i, 2) + "',"
                    End If
                End If
                i = i + 1
            End While
            If i > 1 Then
                str1 = str1.Trim.Remove(str1.Length - 1, 1)
                C1flexgrid1.Item(C1flexgrid1.RowSel, 4) = str1
            End If
        Else
            C1FlexGrid3.Rows.Count = 2
            C1FlexGrid3.Item(1, 1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Opens the product search. A non-empty result is loaded into C1FlexGrid3 from the first row
    ''' whose column 0 is empty; the grid then gets a trailing blank row and new serial numbers. The
    ''' codes now in the grid are joined into a quoted list and written to column 5 of the selected
    ''' category row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim objproducts As frmProductSearch = New frmProductSearch()
        objproducts.ShowDialog()
        If objproducts.SearchStr <> "" Then
            PrevStr = objproducts.SearchStr
            Dim rows As Integer
            ' If no row has an empty column 0, rows stays 0.
            For iT As Integer = 1 To C1FlexGrid3.Rows.Count - 1 Step 1
                If C1FlexGrid3.Item(iT, 0) = "" Then
                    rows = iT
                    Exit For
                End If
            Next
            FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Price from ViewProductsLinktoPricing where Central_Product_Code in (" & QuotedCodeList(PrevStr) & ") Order By Product_Name", rows, C1FlexGrid3)
            ' Adds a blank row only when the last row already holds a code, so exactly one empty
            ' entry row remains at the end.
            If C1FlexGrid3.Rows.Count >= 2 And CStr(C1FlexGrid3.Item(C1FlexGrid3.Rows.Count - 1, 2)) <> "" Then
                C1FlexGrid3.Rows.Add()
                'fixing serial numbers
                For count As Integer = C1FlexGrid3.Rows.Fixed To C1FlexGrid3.Rows.Count - 1
                    C1FlexGrid3.Item(count, 1) = count
                Next
            End If
        End If
        If C1flexgrid1.RowSel > 0 Then
            Dim i As Integer = 1
            Dim k As Integer = C1FlexGrid3.Rows.Count
            Dim str1 As String = ""
            While i < k
                If C1FlexGrid3.Item(i, 2) <> Nothing Then
                    If C1FlexGrid3.Item(i, 2) <> "" Then
                        str1 = str1 + "'" + C1FlexGrid3.Item(i, 2) + "',"
                    End If
                End If
                i = i + 1
            End While
            If str1.Length > 0 Then
                str1 = str1.Trim.Remove(str1.Length - 1, 1)
                C1flexgrid1.Item(C1flexgrid1.RowSel, 5) = str1
            End If
        End If
    End Sub

    Private Sub C1FlexGrid1_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
        Dim selectedRow As Integer = C1flexgrid1.RowSel
        If selectedRow = C1flexgrid1.Rows.Count - 1 Then
            If Not C1flexgrid1.Item(selectedRow, 2).Equals("") And Not C1flexgrid1.Item(selectedRow, 2).Equals("") Then
                C1flexgrid1.Rows.Add()
                C1flexgrid1.Item(selectedRow + 1, 1) = selectedRow + 1
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim s As String = "'12344','23464','09548'"
        s = s.Remove(0, 1)
        s = s.Remove(s.Length - 1, 1)
        s = s.Replace("','", "#")
        Dim arr() As String = s.Split("#")
        For i As Integer = 0 To arr.Length - 1 Step 1

        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If txtDescription.Text.Trim.Length = 0 Then
            txtDescription.BackColor = Color.FromArgb(255, 158, 177)
        Else
            txtDescription.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' DateDiff counts calendar-day boundaries and adding 1 makes the count inclusive: 1 Mar to 10
    ''' Mar gives 10 days. A count below 1 (end before start) shows INVALID in red, which
    ''' cmdSave_Click checks.
    ''' </summary>
    Private Sub dtpFromDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFromDate.ValueChanged
        Try
            Dim days As Integer = DateDiff("d", dtpFromDate.Value, dtpToDate.Value)
            days = days + 1
            ' A count of 1 means the same calendar day; Equals compares full values including
            ' time, so the same day at different times is marked INVALID.
            If days = 1 Then
                If dtpFromDate.Value.Equals(dtpToDate.Value) Then
                    Label9.Text = "1 day"
                    Label9.ForeColor = Color.Black
                Else
                    Label9.Text = "INVALID"
                    Label9.ForeColor = Color.Red
                End If
            ElseIf days > 1 Then
                Label9.Text = days.ToString + " days"
                Label9.ForeColor = Color.Black
            ElseIf days < 1 Then
                Label9.Text = "INVALID"
                Label9.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same calculation as dtpFromDate_ValueChanged so the label is correct whichever
    ''' picker changed last.
    ''' </summary>
    Private Sub dtpToDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpToDate.ValueChanged
        Try
            Dim days As Integer = DateDiff("d", dtpFromDate.Value, dtpToDate.Value)
            days = days + 1
            If days = 1 Then
                If dtpFromDate.Value.Equals(dtpToDate.Value) Then
                    Label9.Text = "1 day"
                    Label9.ForeColor = Color.Black
                Else
                    Label9.Text = "INVALID"
                    Label9.ForeColor = Color.Red
                End If
            ElseIf days > 1 Then
                Label9.Text = days.ToString + " days"
                Label9.ForeColor = Color.Black
            ElseIf days < 1 Then
                Label9.Text = "INVALID"
                Label9.ForeColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not ComboBox1.SelectedIndex < 0 Then
            ComboBox1.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Loads the promotion with id SelectedID into the form. It reads the master row, fills one
    ''' C1flexgrid1 row per bundle row ordered by serial, and rebuilds each row's quoted product
    ''' list from PromotionProducts. It then shows the selected row's products, switches the save
    ''' button to Update and ticks the linked stores. The name is made read-only because Update
    ''' skips the duplicate-name check.
    ''' </summary>
    Public Sub modify()
        If Mode.Equals("Modify") Then
            ' Min dates are lowered first because a DateTimePicker throws when Value is set below
            ' MinDate, and stored dates can be in the past.
            dtpFromDate.MinDate = New Date(1984, 1, 1)
            dtpToDate.MinDate = New Date(1984, 1, 1)

            Dim dtb As DataTable = Global.NorteZa.modTeldeNia.LoadDataTable("SELECT * FROM  [Promotions_Master] where Promotion_Id = " & SelectedID.ToString)
            txtPromotionName.Text = dtb.Rows(0).Item("Promotion_Name")
            txtDescription.Text = dtb.Rows(0).Item("Description")
            dtpFromDate.Value = dtb.Rows(0).Item("Promotion_From")
            dtpToDate.Value = dtb.Rows(0).Item("Promotion_To")
            TextBox1.Text = dtb.Rows(0).Item("Param1OrAmount")
            OrigCreatedBy = dtb.Rows(0).Item("CreatedBy")
            OrigCreatedDateTime = dtb.Rows(0).Item("CreatedDateTime")
            ' Param2OrCount holds the category count written by AddNewRecord, shown here as the
            ' combo box text.
            ComboBox1.Text = dtb.Rows(0).Item("Param2OrCount")
            dtb = Global.NorteZa.modTeldeNia.LoadDataTable("SELECT * FROM  [PromotionsBundle] where Promotion_Id = " & SelectedID.ToString + "order by Serial_No asc")
            Dim products As String = ""
            Dim i As Integer = 0
            ' Leaves room for the header row and the trailing blank row.
            C1flexgrid1.Rows.Count = dtb.Rows.Count + 2
            While i < dtb.Rows.Count
                C1flexgrid1.Item(i + 1, 1) = dtb.Rows(i).Item("Serial_No")
                C1flexgrid1.Item(i + 1, 2) = dtb.Rows(i).Item("Clasification")
                C1flexgrid1.Item(i + 1, 3) = dtb.Rows(i).Item("Quantity")

                i = i + 1
            End While
            products = ""
            i = 1
            While i <= C1flexgrid1.Rows.Count - 2
                ' Relies on AddNewRecord storing Serial_No equal to the grid row index, so row i
                ' reads back the codes it was saved with.
                dtb = Global.NorteZa.modTeldeNia.LoadDataTable("SELECT * FROM [PromotionProducts] where PromotionId = " & SelectedID.ToString + " and Serial_No = '" & i.ToString + "' ")
                For count As Integer = 0 To dtb.Rows.Count - 1 Step 1
                    If products = "" Then
                        ' Codes go through FixQuotes before being wrapped in quotes, giving the
                        ' same quoted list format that the grid handlers build.
                        products = "'" & modTeldeNia.FixQuotes(dtb.Rows(count).Item("Product_Id")) & "'"
                    Else
                        products = products & ",'" & modTeldeNia.FixQuotes(dtb.Rows(count).Item("Product_Id")) & "'"
                    End If
                Next
                C1flexgrid1.Item(i, 4) = products
                products = ""
                i = i + 1
            End While
            ' Shows the products of the currently selected category and rebuilds products1 for the
            ' duplicate checks.
            C1flexgrid1_Click1(Nothing, Nothing)
            C1flexgrid1.Item(C1flexgrid1.Rows.Count - 1, 1) = C1flexgrid1.Rows.Count - 1
            cmdSave.Text = "&Update"
            If HOPromotionByStoreMgmt = "Yes" Then
                'Code for branches
                Dim dt As DataTable = LoadDataTable("SELECT     Branches_List.BranchCode + '-' + Branches_List.BranchName as branch FROM         PromotionBranchLinking INNER JOIN Branches_List ON PromotionBranchLinking.BranchCode = Branches_List.BranchCode where PromotionID=" & SelectedID)
                Dim j As Integer
                For i = 0 To chkStoresList.Items.Count - 1
                    For j = 0 To dt.Rows.Count - 1
                        ' Items match when their text equals the joined code-name string, the same
                        ' format Load used to fill the list.
                        If chkStoresList.Items(i) = dt.Rows(j).Item("branch") Then
                            chkStoresList.SetItemChecked(i, True)
                        End If
                    Next
                Next
                dt.Dispose()
            End If
            txtPromotionName.ReadOnly = True
        End If
    End Sub

    Private Sub BtnShowPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' When the trailing row gets both a classification and a quantity, a new blank row with the
    ''' next serial is appended so that one empty entry row remains. Any exception here is ignored.
    ''' </summary>
    Private Sub C1flexgrid1_CellChanged1(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1flexgrid1.CellChanged
        Try
            Dim selectedRow As Integer = C1flexgrid1.RowSel
            If selectedRow = C1flexgrid1.Rows.Count - 1 Then

                If C1flexgrid1.Item(selectedRow, 2) <> Nothing And C1flexgrid1.Item(selectedRow, 3) <> Nothing Then
                    If Not C1flexgrid1.Item(selectedRow, 2).Equals("") And Not C1flexgrid1.Item(selectedRow, 3).Equals("") Then
                        C1flexgrid1.Rows.Add()
                        C1flexgrid1.Item(selectedRow + 1, 1) = selectedRow + 1
                    End If
                End If

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same rule as the CellChanged handler, applied while the cell is being edited. Once a row is
    ''' added, the selected row is no longer the last one, so the other handler does not add a
    ''' second row.
    ''' </summary>
    Private Sub C1flexgrid1_ChangeEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1flexgrid1.ChangeEdit
        Dim selectedRow As Integer = C1flexgrid1.RowSel
        If selectedRow = C1flexgrid1.Rows.Count - 1 Then

            If C1flexgrid1.Item(selectedRow, 2) <> Nothing And C1flexgrid1.Item(selectedRow, 3) <> Nothing Then
                If Not C1flexgrid1.Item(selectedRow, 2).Equals("") And Not C1flexgrid1.Item(selectedRow, 3).Equals("") Then
                    C1flexgrid1.Rows.Add()
                    C1flexgrid1.Item(selectedRow + 1, 1) = selectedRow + 1
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Delete removes the selected category row, but never the trailing blank row. It then
    ''' renumbers serials 1 to Rows.Count - 1 so that each serial equals its row index, which
    ''' AddNewRecord and modify() rely on.
    ''' </summary>
    Private Sub C1flexgrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1flexgrid1.KeyDown

        If e.KeyCode = Keys.Delete Then
            If C1flexgrid1.RowSel + 1 <> C1flexgrid1.Rows.Count Then
                C1flexgrid1.RemoveItem(C1flexgrid1.RowSel)
                For i As Integer = 1 To C1flexgrid1.Rows.Count - 1 Step 1
                    C1flexgrid1.Item(i, 1) = i
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds searched products to the selected category. ist is the grid's last row before the
    ''' search, so only the newly loaded rows are scanned. A code already quoted anywhere in
    ''' products1 is reported and skipped. Example: column 4 holds 'A' and the search adds A and C;
    ''' A is skipped and column 4 becomes 'A','C'. Click1 then reloads the grid from column 4, which
    ''' removes the skipped rows.
    ''' </summary>
    Private Sub C1FlexGrid3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGrid3.DoubleClick
        Try
            ' LblCategory is filled by C1flexgrid1_Click1, so a category row must have been
            ' clicked first.
            If LblCategory.Text.Trim.Length > 0 Then
                Dim ist As Integer = C1FlexGrid3.Rows.Count - 1
                Dim objproducts As frmProductSearch = New frmProductSearch()
                objproducts.ShowDialog()
                If objproducts.SearchStr <> "" Then
                    PrevStr = objproducts.SearchStr
                    Dim rows As Integer
                    For iT As Integer = 1 To C1FlexGrid3.Rows.Count - 1 Step 1
                        If C1FlexGrid3.Item(iT, 2) = "" Then
                            rows = iT
                            Exit For
                        End If
                    Next
                    FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Price from ViewProductsLinktoPricing where Central_Product_Code in (" & QuotedCodeList(PrevStr) & ") Order By Product_Name", rows, C1FlexGrid3)

                    If C1FlexGrid3.Row > 0 Then
                        FillPriceGrid(C1FlexGrid3.Item(C1FlexGrid3.Row, 2))
                    End If
                End If
                If C1flexgrid1.RowSel > 0 Then
                    Dim i As Integer = ist
                    Dim k As Integer = C1FlexGrid3.Rows.Count
                    Dim allproducts As String
                    If C1flexgrid1.Item(C1flexgrid1.RowSel, 4) <> Nothing Then
                        ' The existing list gets a trailing comma so new codes can be appended;
                        ' the last comma is removed only when at least one code was added.
                        allproducts = CStr(C1flexgrid1.Item(C1flexgrid1.RowSel, 4)).ToString + ","
                    Else
                        allproducts = ""
                    End If

                    Dim str As String = products1
                    Dim icounter As Integer = 0
                    While i < k
                        If C1FlexGrid3.Item(i, 2) <> Nothing Then
                            If C1FlexGrid3.Item(i, 2) <> "" Then
                                If str.IndexOf("'" + C1FlexGrid3.Item(i, 2) + "'") = -1 Then
                                    allproducts = allproducts + "'" + C1FlexGrid3.Item(i, 2) + "',"
                                    icounter = icounter + 1
                                Else
                                    MsgBox("IGNORING PRODUCT " + CStr(C1FlexGrid3.Item(i, 2)) + " AS ALREADY EXISTED")
                                End If

                            End If
                        End If
                        i = i + 1
                    End While
                    ' If every new code was a duplicate, column 4 is left unchanged.
                    If icounter > 0 Then
                        allproducts = allproducts.Trim.Remove(allproducts.Length - 1, 1)
                        C1flexgrid1.Item(C1flexgrid1.RowSel, 4) = allproducts
                    End If
                    C1flexgrid1_Click1(Nothing, Nothing)
                End If

            Else
                MsgBox("CATEGORY NOT DEFINED")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Store selection is shown only when HOPromotionByStoreMgmt is "Yes". The list is filled
    ''' before modify() runs, because modify() ticks stores by matching their text.
    ''' </summary>
    Private Sub FrmPromoBundle1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ModColorSchemes.SetFormColors(Me)

        If HOPromotionByStoreMgmt = "Yes" Then 'TO LOAD STORELIST
            GroupBox3.Visible = True
            FillList1(chkStoresList, "Select BranchCode + '-' + BranchName a,BranchCode + '-' + BranchName b from Branches_List order by branchname")
        Else
            GroupBox3.Visible = False
        End If

        If Mode.ToUpper = UCase("Modify") Then
            modify()
        End If
    End Sub

    ''' <summary>
    ''' Delete removes a product row (but never the trailing blank row) and renumbers the rest. It
    ''' then writes the remaining codes back to column 4 of the selected category, which is empty if
    ''' none remain. Click1 then reloads the grid and products1.
    ''' </summary>
    Private Sub C1FlexGrid3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FlexGrid3.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                If C1FlexGrid3.RowSel + 1 <> C1FlexGrid3.Rows.Count Then
                    C1FlexGrid3.RemoveItem(C1FlexGrid3.RowSel)
                    'fixing serial numbers
                    For count As Integer = 1 To C1FlexGrid3.Rows.Count - 1
                        C1FlexGrid3.Item(count, 1) = count
                    Next

                    If C1flexgrid1.RowSel > 0 Then
                        Dim i As Integer = 1
                        Dim k As Integer = C1FlexGrid3.Rows.Count
                        Dim str1 As String = ""
                        While i < k
                            If C1FlexGrid3.Item(i, 2) <> Nothing Then
                                If C1FlexGrid3.Item(i, 2) <> "" Then
                                    str1 = str1 + "'" + C1FlexGrid3.Item(i, 2) + "',"
                                End If
                            End If
                            i = i + 1
                        End While
                        If str1.Length > 0 Then
                            str1 = str1.Trim.Remove(str1.Length - 1, 1)
                        End If
                        C1flexgrid1.Item(C1flexgrid1.RowSel, 4) = str1
                    End If
                End If
                C1flexgrid1_Click1(Nothing, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Synchronises both grids for the selected category. It shows the category name and reloads
    ''' C1FlexGrid3 from column 4, with columns 0 to 4 holding the code, an empty serial, the code,
    ''' the name and the price. It then rewrites column 4 from the codes now shown, so codes missing
    ''' from the view drop out and the order follows the product name. Finally it rebuilds
    ''' products1.
    ''' </summary>
    Private Sub C1flexgrid1_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1flexgrid1.Click
        Dim selectedrow As Integer = C1flexgrid1.RowSel
        LblCategory.Text = C1flexgrid1.Item(selectedrow, 2)
        LblCategory.Text = LblCategory.Text.ToUpper
        Dim rowProducts As String = C1flexgrid1.Item(selectedrow, 4)
        If rowProducts <> "" Then
            Dim i As Integer
            Dim productsfrom1 As String
            productsfrom1 = rowProducts
            C1FlexGrid3.Rows.Count = 1
            Dim rs As ADODB.Recordset = New ADODB.Recordset
            ' A keyset cursor is used so that RecordCount gives the real row count for the loop
            ' and the final row count.
            rs.Open("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code,Product_Name,Price from ViewProductsLinktoPricing where Central_Product_Code in (" & QuotedCodeList(productsfrom1) & ") Order By Product_Name", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                Dim index2 As Integer
                Dim p As Integer
                index2 = rs.Fields.Count
                For i = 1 To 1 + rs.RecordCount - 1
                    C1FlexGrid3.Rows.Add()
                    For p = 0 To index2 - 1
                        C1FlexGrid3.Item(i, p) = rs.Fields(p).Value
                    Next
                    rs.MoveNext()
                Next
                ' One header row, one row per record and one trailing blank row.
                C1FlexGrid3.Rows.Count = 1 + rs.RecordCount + 1
            End If
            rs.Close()
            'fixing serial numbers
            For count As Integer = 1 To C1FlexGrid3.Rows.Count - 1
                ' Serials are set only on rows that hold a code, so the blank row keeps whatever
                ' serial it had.
                If C1FlexGrid3.Item(count, 2) <> Nothing Then
                    If C1FlexGrid3.Item(count, 2) <> "" Then
                        C1FlexGrid3.Item(count, 1) = count
                    End If
                End If
            Next
            Dim j As Integer = 1
            Dim k As Integer = C1FlexGrid3.Rows.Count
            Dim str1 As String = ""
            While j < k
                If C1FlexGrid3.Item(j, 2) <> Nothing Then
                    If C1FlexGrid3.Item(j, 2) <> "" Then
                        str1 = str1 + "'" + C1FlexGrid3.Item(j, 2) + "',"
                    End If
                End If
                j = j + 1
            End While
            If j > 1 Then
                str1 = str1.Trim.Remove(str1.Length - 1, 1)
                C1flexgrid1.Item(C1flexgrid1.RowSel, 4) = str1
            End If
        Else
            ' A category without products shows a single cleared entry row with serial 1.
            C1FlexGrid3.Rows.Count = 2
            C1FlexGrid3.Item(1, 1) = 1
            C1FlexGrid3.Item(1, 2) = ""
            C1FlexGrid3.Item(1, 3) = ""
            C1FlexGrid3.Item(1, 4) = ""
        End If
        products1 = ""
        ' Lists are joined without a separator, e.g. 'A','B' and 'C' give 'A','B''C'. A search for
        ' the quoted code 'C' still finds it because every code keeps its own quotes.
        For index2 As Integer = 1 To C1flexgrid1.Rows.Count - 1
            products1 = products1 + C1flexgrid1.Item(index2, 4)
        Next
    End Sub

    Private Sub C1FlexGrid3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGrid3.Click

    End Sub

End Class
