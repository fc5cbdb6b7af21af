#Region "Imports "
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Data.SqlClient
#End Region

''' <summary>
''' Edits one promotion of type "Discount on Product/s": a Promotions_Master row plus one
''' Promotions_Detail row per product and quantity that has a discount. In the grid, column 0 holds
''' the product code, or "¬" plus a saved detail id. Column 1 holds the serial number and column 2
''' holds "code ~ description". After these come one read-only normal-price column per distinct
''' quantity, then one editable promotional-price and " disc % " pair per quantity.
''' </summary>
Public Class frmPromotionProductsDiscount
    Inherits NorteZa.frmPromotionsHeader

    ''' <summary>
    ''' Only "Add" and "Modify" are acted on by Load, Save, the double-click search and validation,
    ''' so the caller must set this before the form loads; any other value leaves the form empty and
    ''' makes Save do nothing.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Promotion_Id of the promotion being edited in Modify mode; it is concatenated straight into
    ''' the SQL text of several queries.
    ''' </summary>
    Public SelectedID As Long

#Region " Private Variables "

    ''' <summary>
    ''' Recordset shared by loading, searching, validating and saving. ADO refuses to Open a
    ''' recordset that is already open, so each user either reassigns it from Conn.Execute or closes
    ''' it first, as the State checks do.
    ''' </summary>
    Dim rs As New ADODB.Recordset
    ''' <summary>
    ''' Comma-separated list of quoted product codes, e.g. 'A1','B''2'. It grows with every load and
    ''' search and is used as an IN list to decide which quantity columns the grid needs.
    ''' </summary>
    Dim PrevStr As String
    Dim Str As String
    Dim FixedRowValue As Integer

#End Region

#Region " Form Events "

    Private Sub frmPromotionProductsDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A new promotion starts with an empty grid and a validity window running from today to
        ' one month later.
        If Mode = "Add" Then
            Call IntializeGrids()
            dtpFromDate.Value = Date.Today
            dtpToDate.Value = DateAdd(DateInterval.Month, 1, Date.Today)

        ElseIf Mode = "Modify" Then
            ' FillRecord rebuilds the whole grid from the saved promotion before the name box gets
            ' focus.
            Call FillRecord()
            Call txtPromotionName.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Resets the grid to its three fixed-purpose columns and a single data row under the header.
    ''' Every quantity column is added later, by raising Cols.Count and then captioning the new
    ''' columns in AddColumnstoGrid.
    ''' </summary>
    Private Sub IntializeGrids()

        grdPromotionGrid.Clear()
        grdPromotionGrid.Cols.Count = 3
        grdPromotionGrid.Rows.Count = 2

        grdPromotionGrid.Cols(0).Caption = "code"
        grdPromotionGrid.Cols(0).Width = 100
        grdPromotionGrid.Cols(0).AllowEditing = False

        grdPromotionGrid.Cols(1).Caption = "Sr.No."
        grdPromotionGrid.Cols(1).Width = 50
        grdPromotionGrid.Cols(1).AllowEditing = False

        grdPromotionGrid.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        ' Numbers data rows 1, 2, ... from the first non-fixed row. The same renumbering loop
        ' follows every row add or removal elsewhere in the form.
        For i As Integer = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
            grdPromotionGrid(i, 1) = i
        Next

        grdPromotionGrid.Cols(2).Caption = "Product Description"
        grdPromotionGrid.Cols(2).Width = 180
        grdPromotionGrid.Cols(2).AllowEditing = False
        grdPromotionGrid.Cols(2).DataType = GetType(System.String)
        grdPromotionGrid.Cols(2).TextAlign = TextAlignEnum.CenterCenter

    End Sub

    ''' <summary>
    ''' Modify-mode load, in a fixed order: master fields, then the saved product codes, grid
    ''' sizing, normal prices, editable columns and finally the saved discounts.
    ''' UpdateWithSavedValues finds columns by caption, so it must run after the columns exist.
    ''' </summary>
    Private Sub FillRecord()

        rs = Conn.Execute("Select * from Promotions_Master where Promotion_Id=" & SelectedID)


        If Not rs.EOF Then

            txtPromotionName.Text = rs.Fields("Promotion_Name").Value
            ' A NULL Description shows as an empty box instead of raising a conversion error.
            txtDescription.Text = IIf(rs.Fields("Description").Value Is System.DBNull.Value, "", rs.Fields("Description").Value)
            dtpFromDate.Value = rs.Fields("Promotion_From").Value
            dtpToDate.Value = rs.Fields("Promotion_To").Value

        End If

        rs.Close()

        '---- filing Main grid with Selected Products ------

        rs = Conn.Execute("Select Buying_CentralProductCode from Promotions_Detail where Promotion_MasterID=" & SelectedID)

        ' This local shadows the Str field. It starts as Nothing, which VB compares equal to "",
        ' so the first code is written without a leading comma.
        Dim Str As String


        While Not rs.EOF
            If Str = "" Then
                ' Embedded quotes are doubled for the SQL literal, so a code O'K becomes 'O''K'.
                Str = "'" & Replace(rs.Fields("Buying_CentralProductCode").Value & "", "'", "''") & "'"
            Else
                Str = Str & ",'" & Replace(rs.Fields("Buying_CentralProductCode").Value & "", "'", "''") & "'"
            End If
            rs.MoveNext()
        End While

        rs.Close()


        ' When the promotion has no detail rows, the grid is left as it is and no columns are
        ' built.
        If Str <> "" Then

            If PrevStr = "" Then
                PrevStr = Str
            Else
                PrevStr = PrevStr & "," & Str
            End If

            '-- Filling Columns headers of the main grid --

            rs.Open("SELECT Distinct(Number_Of_Items) FROM  ViewProductsLinktoPricing where Central_Product_Code in (" & PrevStr & ") order by Number_Of_Items", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Dim Times As Integer
            Dim lngTotalCols As Long

            If Not rs.EOF Then

                ' The grid is reset before it is widened, so it ends up with exactly 3 + 3K
                ' columns.
                Call IntializeGrids()

                ' Each distinct quantity needs three columns: a normal price, a promotional price
                ' and a discount. With K = 2 this gives 3 + 6 = 9 columns.
                lngTotalCols = grdPromotionGrid.Cols.Count + (3 * rs.RecordCount)

                grdPromotionGrid.Cols.Count = lngTotalCols
                FixedRowValue = 3 + rs.RecordCount

                '-- Adding Columns and filling them with values---

                AddColumnstoGrid(rs.RecordCount, 3, PrevStr, rs.RecordCount, False)
                ' Prices are filled before the editable captions are written. FillValuesinGrid
                ' only touches columns 3 to FixedRowValue - 1, which are already captioned.
                FillValuesinGrid(PrevStr, 3, lngTotalCols)

                ' The editable price/discount pairs start right after the K normal-price columns.
                AddColumnstoGrid(rs.RecordCount, 3 + rs.RecordCount, PrevStr, rs.RecordCount, True)

            End If

            rs.Close()

            ' Adds a trailing blank row where the next product can be picked by double-clicking
            ' column 2.
            grdPromotionGrid.Rows.Add()

            For Times = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
                grdPromotionGrid(Times, 1) = Times
            Next

            '---- filling values of promotion which are saved-----

            Call UpdateWithSavedValues()

        End If

    End Sub

    ''' <summary>
    ''' For each saved detail, finds the grid row whose code (the text before " ~ ") matches,
    ''' ignoring case, and the editable column whose "@" caption equals Buying_Qty. Only the
    ''' discount is stored, so the promotional price is recomputed from the current non-deleted list
    ''' price: a price of 10 with 15% gives 8.5.
    ''' </summary>
    Private Sub UpdateWithSavedValues()

        rs = Conn.Execute("Select Promotion_DetailId,Buying_CentralProductCode,Buying_Qty,Discount_Percentage,(Select Price from Product_Qty_PriceList where CentralProductCode=Buying_CentralProductCode and Number_Of_Items=Buying_Qty and Is_Deleted='N') as Price from Promotions_Detail where Promotion_MasterID=" & SelectedID)

        While Not rs.EOF

            '-- filling grid with Saved values---
            For Times As Integer = 1 To grdPromotionGrid.Rows.Count - 1
                Dim strArray

                strArray = Split(grdPromotionGrid(Times, 2), " ~ ")
                If StrComp(strArray(0), rs.Fields("Buying_CentralProductCode").Value, vbTextCompare) = 0 Then

                    For Cols As Integer = FixedRowValue To grdPromotionGrid.Cols.Count - 1

                        If InStr(grdPromotionGrid.Cols(Cols).Caption, "@") > 0 Then

                            If CInt(Trim(Replace(grdPromotionGrid.Cols(Cols).Caption, "@", ""))) = rs.Fields("Buying_Qty").Value Then

                                If Not IsDBNull(rs.Fields("Price").Value) And Not IsDBNull(rs.Fields("Discount_Percentage").Value) Then
                                    grdPromotionGrid(Times, Cols) = rs.Fields("Price").Value - ((rs.Fields("Price").Value * rs.Fields("Discount_Percentage").Value) / 100)
                                    ' The "¬" prefix marks the row as saved; the Delete key
                                    ' handler splits on it to delete that detail row from the
                                    ' database.
                                    grdPromotionGrid(Times, 0) = "¬" & CStr(rs.Fields("Promotion_DetailId").Value)

                                End If

                                ' The discount is written even when the price or the discount is
                                ' NULL, so a discount cell can be filled while its price cell
                                ' stays empty.
                                grdPromotionGrid(Times, Cols + 1) = rs.Fields("Discount_Percentage").Value

                                ' Advances past the " disc % " column that was just filled.
                                Cols = Cols + 1

                            End If

                        End If

                    Next Cols

                End If

            Next Times

            rs.MoveNext()

        End While

        rs.Close()

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On any column other than 2 this only runs ValidateCell. On column 2 it opens the product
    ''' search and merges the chosen products, their quantity columns and their prices into the
    ''' grid.
    ''' </summary>
    Private Sub grdPromotionGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPromotionGrid.DoubleClick

        If grdPromotionGrid.Col <> 2 Then
            ValidateCell()
            Exit Sub
        End If

        Dim frmObj As New frmProductSearch     '---- Product Search form ---
        Dim Str As String


        frmObj.ShowDialog()

        ' SearchStr is appended to PrevStr as it is, so it must already be in the quoted
        ' comma-separated form that the IN clauses expect.
        If frmObj.SearchStr <> "" Then

            If PrevStr = "" Then
                Str = frmObj.SearchStr
                PrevStr = frmObj.SearchStr
            Else
                Str = PrevStr & "," & frmObj.SearchStr
                PrevStr = Str
            End If

            '-- Filling Columns headers of the grid --

            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

            ' This query has no ORDER BY; it is used only to count quantities and to size
            ' FixedRowValue.
            rs.Open("SELECT Distinct(Number_Of_Items) FROM  ViewProductsLinktoPricing where Central_Product_Code in (" & PrevStr & ")", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Dim Times As Integer
            Dim NoOfNewCols As Integer
            Dim AlreadyExists As Boolean

            If Not rs.EOF Then

                ' Counts the quantities that have no " @ N" column yet, by comparing the trimmed
                ' caption text with the quantity value.
                While Not rs.EOF
                    AlreadyExists = False
                    For Times = 3 To grdPromotionGrid.Cols.Count - 1

                        If InStr(grdPromotionGrid.Cols(Times).Caption, "@ ") > 0 Then

                            If Trim(Replace(grdPromotionGrid.Cols(Times).Caption, "@ ", "")) = rs.Fields(0).Value Then
                                AlreadyExists = True
                            End If

                        End If

                    Next Times

                    If AlreadyExists = False Then NoOfNewCols += 1

                    rs.MoveNext()
                End While

                Dim lngTotalCols As Long

                ' Each new quantity adds three columns: normal price, promotional price and
                ' discount.
                lngTotalCols = grdPromotionGrid.Cols.Count + (3 * NoOfNewCols)

                grdPromotionGrid.Cols.Count = lngTotalCols
                ' FixedRowValue never shrinks. Otherwise it becomes 3 plus the number of distinct
                ' quantities across every code selected so far.
                If FixedRowValue > 3 + rs.RecordCount Then


                Else
                    FixedRowValue = 3 + rs.RecordCount
                End If

                '-- Adding Columns and filling them with values---

                AddColumnstoGrid(rs.RecordCount, 3, PrevStr, rs.RecordCount, False)
                ' Only the newly searched codes are added as rows, starting at the grid's current
                ' Row. Earlier rows keep their values.
                FillValuesinGrid(frmObj.SearchStr, 3, lngTotalCols)

                Dim rs1 As New ADODB.Recordset

                ' This recordset covers the full accumulated list (Str equals PrevStr here). Its
                ' count places the editable pairs right after the normal-price columns.
                rs1.Open("SELECT Distinct(Number_Of_Items) FROM  ViewProductsLinktoPricing where Central_Product_Code in (" & Str & ")", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                If Not rs1.EOF Then
                    AddColumnstoGrid(rs1.RecordCount, 3 + rs1.RecordCount, PrevStr, rs1.RecordCount, True)
                End If

            End If

            rs.Close()


            ' In Modify mode, the saved discounts are reapplied after the captions have been
            ' rewritten for the widened grid.
            If Mode = "Modify" Then Call FillGridWithPreviousValues()

            ' Keeps exactly one blank trailing row: a new one is added only when the last row has
            ' received a product.
            If Len(grdPromotionGrid(grdPromotionGrid.Rows.Count - 1, 2)) > 0 Then
                grdPromotionGrid.Rows.Add()
            End If
            For Times = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
                grdPromotionGrid(Times, 1) = Times
            Next

        End If

    End Sub

    ''' <summary>
    ''' Works like UpdateWithSavedValues, with four differences: it splits on "~" and trims, it
    ''' formats the price as "00.00", and it writes the price, discount and id only when both the
    ''' price and the discount are non-NULL. Details are read in id order, so a later detail for the
    ''' same cell overwrites an earlier one. A price of 12.5 with 20% shows as "10.00".
    ''' </summary>
    Private Sub FillGridWithPreviousValues()

        Dim rs1 As New ADODB.Recordset

        rs1 = Conn.Execute("Select Promotion_DetailId,Buying_CentralProductCode,Buying_Qty,Discount_Percentage,(Select Price from Product_Qty_PriceList where CentralProductCode=Buying_CentralProductCode and Number_Of_Items=Buying_Qty and Is_Deleted='N') as ActPrice from Promotions_Detail where Promotion_MasterID in (" & SelectedID & ") Order By Promotion_DetailId")

        If Not rs1.EOF Then
            While Not rs1.EOF

                '-- filling grid with Previous values---
                For Times As Integer = 1 To grdPromotionGrid.Rows.Count - 1

                    Dim strArray
                    strArray = Split(grdPromotionGrid(Times, 2), "~")

                    If StrComp(Trim(strArray(0)), rs1.Fields("Buying_CentralProductCode").Value, vbTextCompare) = 0 Then
                        For Cols As Integer = FixedRowValue To grdPromotionGrid.Cols.Count - 1


                            If Not IsDBNull(rs1.Fields("ActPrice").Value) And Not IsDBNull(rs1.Fields("Discount_Percentage").Value) Then

                                ' " disc % " captions become "disc %" after the replace, which
                                ' never equals a quantity, so only promotional-price columns
                                ' match.
                                If StrComp(Trim(Replace(grdPromotionGrid.Cols(Cols).Caption, "@", "")), rs1.Fields("Buying_Qty").Value, vbTextCompare) = 0 Then

                                    grdPromotionGrid(Times, 0) = "¬" & CStr(rs1.Fields("Promotion_DetailId").Value)
                                    grdPromotionGrid(Times, Cols) = Format((rs1.Fields("ActPrice").Value - ((rs1.Fields("ActPrice").Value * rs1.Fields("Discount_Percentage").Value) / 100)), "00.00")
                                    grdPromotionGrid(Times, Cols + 1) = rs1.Fields("Discount_Percentage").Value
                                End If
                            End If


                        Next Cols

                    End If

                Next Times

                rs1.MoveNext()

            End While
        End If

        rs1.Close()

    End Sub

    ''' <summary>
    ''' Str is a quoted code list and StartFrom is the first normal-price column. Product rows are
    ''' written from the grid's current Row onward, then the normal price of each product at each
    ''' quantity is placed under the matching " @ N" caption.
    ''' </summary>
    Private Sub FillValuesinGrid(ByVal Str As String, ByVal StartFrom As Integer, ByVal TotalFields As Integer)

        ' The select list's three columns line up with grid columns 0, 1 and 2: the raw code, an
        ' empty serial number and "code ~ description".
        FillGridFromRow("SELECT DISTINCT(Central_Product_Code),'' as SrNo,Central_Product_Code + ' ~ ' + Product_Description from ViewProductsLinktoPricing where Central_Product_Code in (" & Str & ") ", grdPromotionGrid.Row, grdPromotionGrid)
        Dim rs1 As New ADODB.Recordset

        rs1 = Conn.Execute("Select Central_Product_Code,Number_Of_items,Price,(SELECT count(Distinct(Number_Of_Items)) FROM  ViewProductsLinktoPricing where Central_Product_Code=a.Central_Product_Code) as ColCount from ViewProductsLinktoPricing as a where Central_Product_Code in (" & Str & ") Order By Product_Name")

        If Not rs1.EOF Then
            While Not rs1.EOF

                For Times As Integer = 1 To grdPromotionGrid.Rows.Count - 1

                    ' The match is on the raw code in column 0. Rows whose column 0 already holds
                    ' "¬" plus an id do not match and keep their prices.
                    If StrComp(grdPromotionGrid(Times, 0), rs1.Fields("Central_Product_Code").Value, vbTextCompare) = 0 Then
                        For Cols As Integer = StartFrom To FixedRowValue - 1

                            ' A caption " @ 6" becomes "6" after the replace and trim, and matches
                            ' a Number_Of_Items of 6.
                            If StrComp(Trim(Replace(grdPromotionGrid.Cols(Cols).Caption, "@", "")), rs1.Fields("Number_Of_Items").Value, vbTextCompare) = 0 Then
                                grdPromotionGrid(Times, Cols) = rs1.Fields("Price").Value
                            End If
                        Next
                    End If

                Next Times

                rs1.MoveNext()

            End While
        End If

        rs1.Close()

    End Sub

    ''' <summary>
    ''' Writes captions and editing settings for each distinct quantity of SelectedCodes, in
    ''' ascending order, starting at column ColsCount. The grid must already have enough columns.
    ''' With editable False it writes one read-only column per quantity; with True it writes a
    ''' promotional-price and " disc % " pair per quantity.
    ''' </summary>
    Private Sub AddColumnstoGrid(ByVal RowsCount As Integer, ByVal ColsCount As Integer, ByVal SelectedCodes As String, ByVal TotalValues As Integer, ByVal editable As Boolean)

        ' The index is decremented first because the loop increments it before each use.
        ColsCount = ColsCount - 1


        ' Returns before building a query with an empty IN () list.
        If SelectedCodes = "" Then Exit Sub

        Dim rs1 As New ADODB.Recordset
        Dim Times As Integer

        rs1 = Conn.Execute("SELECT Distinct(Number_Of_Items),'%' as Perc  FROM  ViewProductsLinktoPricing where Central_Product_Code in (" & SelectedCodes & ") order by Number_Of_Items")


        If Not rs1.EOF Then

            While Not rs1.EOF

                ColsCount = ColsCount + 1
                ' The " @ N" caption format is the key that every other method parses, by removing
                ' "@" and trimming or converting with CInt.
                grdPromotionGrid.Cols(ColsCount).Caption = " @ " & CStr(rs1.Fields(0).Value)
                grdPromotionGrid.Cols(ColsCount).Width = 60

                If editable = False Then
                    grdPromotionGrid.Cols(ColsCount).AllowEditing = False
                    grdPromotionGrid.Cols(ColsCount).TextAlign = TextAlignEnum.CenterCenter
                Else
                    grdPromotionGrid.Cols(ColsCount).DataType = GetType(System.Decimal)
                    ' Editable cells are Decimal, so AfterEdit can do arithmetic on them directly.
                    grdPromotionGrid.Cols(ColsCount).Format = "##.##"
                    grdPromotionGrid.Cols(ColsCount).AllowEditing = True
                    grdPromotionGrid.Cols(ColsCount).TextAlign = TextAlignEnum.CenterCenter

                    grdPromotionGrid.Cols(ColsCount + 1).Caption = " disc % "
                    grdPromotionGrid.Cols(ColsCount + 1).Width = 60
                    grdPromotionGrid.Cols(ColsCount + 1).DataType = GetType(System.Decimal)
                    grdPromotionGrid.Cols(ColsCount + 1).Format = "##.##"
                    grdPromotionGrid.Cols(ColsCount + 1).AllowEditing = True
                    grdPromotionGrid.Cols(ColsCount + 1).TextAlign = TextAlignEnum.CenterCenter
                    ' Moves past the discount column so the next quantity starts a fresh pair.
                    ColsCount = ColsCount + 1
                End If

                rs1.MoveNext()

            End While

        End If
            rs1.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Mode = "Add" Then
            If ValidateForm() Then Call AddNewRecord()
        ElseIf Mode = "Modify" Then
            If ValidateForm() Then Call UpdateRecord()
        End If

    End Sub

    ''' <summary>
    ''' Creates the master row with a new id of max + 1, then inserts one detail row for each
    ''' product row and each promotional-price cell that holds a number. Only the discount is stored
    ''' with the quantity, not the promotional price.
    ''' </summary>
    Private Sub AddNewRecord()

        Dim lngID As Decimal
        Dim rsMaster As ADODB.Recordset
        Dim rsGrid As ADODB.Recordset

        Try

            ' isNull makes the first promotion in an empty table get id 1.
            rs = Conn.Execute("Select isNull(max(Promotion_Id)+1,1) from Promotions_Master")

            If Not rs.EOF Then
                lngID = CLng(rs(0).Value)
            Else
                ' Jumps past the save and the close without showing a message.
                GoTo Skip
            End If
            rs.Close()

            rsMaster = New ADODB.Recordset

            ' The full table is opened only so that AddNew can append to it.
            rsMaster.Open("Select * from Promotions_Master", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            rsMaster.AddNew()
            rsMaster.Fields("Promotion_Id").Value = lngID
            rsMaster.Fields("Promotion_Name").Value = txtPromotionName.Text
            rsMaster.Fields("Description").Value = txtDescription.Text
            rsMaster.Fields("Promotion_From").Value = FormatDate(dtpFromDate.Value)
            rsMaster.Fields("Promotion_To").Value = FormatDate(dtpToDate.Value)
            rsMaster.Fields("Type_Of_Promotion").Value = "Discount on Product/s"
            rsMaster.Fields("CreatedBy").Value = gUserID
            rsMaster.Fields("CreatedDateTime").Value = Now
            rsMaster.Fields("ModifiedBy").Value = gUserID
            rsMaster.Fields("ModifiedDateTime").Value = Now
            rsMaster.Update()
            rsMaster.Close()

            rs.Open("Select * from Promotions_Detail", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


            ' Row loop; rows with an empty description, such as the trailing blank row, are
            ' skipped.
            For Times As Integer = 1 To grdPromotionGrid.Rows.Count - 1


                Dim strArray
                ' strArray(0) still ends with the space before "~", which is why it is trimmed
                ' when stored.
                strArray = Split(grdPromotionGrid(Times, 2), "~")

                If Len(grdPromotionGrid(Times, 2)) > 0 Then
                    For Cols As Integer = FixedRowValue To grdPromotionGrid.Cols.Count - 1

                        ' A numeric promotional price produces one detail row, with its discount
                        ' taken from the column to its right.
                        If IsNumeric(grdPromotionGrid(Times, Cols)) Then

                            rs.AddNew()

                            rs.Fields("Promotion_MasterID").Value = lngID
                            rs.Fields("Buying_CentralProductCode").Value = Trim(strArray(0))
                            ' " @ 6" becomes " 6", and CInt gives 6.
                            rs.Fields("Buying_Qty").Value = CInt(Replace(grdPromotionGrid.Cols(Cols).Caption, "@", ""))
                            rs.Fields("Discount_Percentage").Value = grdPromotionGrid(Times, Cols + 1)
                            rs.Fields("CreatedBy").Value = gUserID
                            rs.Fields("CreatedDateTime").Value = Now
                            rs.Fields("ModifiedBy").Value = gUserID
                            rs.Fields("ModifiedDateTime").Value = Now
                            rs.Update()

                            ' Skips the discount column that belongs to this price.
                            Cols = Cols + 1

                        End If
                    Next
                End If

            Next
            rs.Close()


            MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            ' The form closes only after a successful save. An error shows its message and leaves
            ' the form open with its data.
            Me.Close()

Skip:

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Saves in Modify mode as a full replacement: it updates the master row, deletes every detail
    ''' row of the promotion and reinserts them from the grid, all inside one transaction.
    ''' </summary>
    Private Sub UpdateRecord()

        Dim rsMaster As New ADODB.Recordset
        Dim inTrans As Boolean = False

        Try

            ' The master, the removal of the old details and the new ones are saved together or not at all.
            Conn.BeginTrans()
            inTrans = True
            rsMaster.Open("Select * from Promotions_Master where Promotion_Id=" & SelectedID, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            rsMaster.Fields("Promotion_Name").Value = txtPromotionName.Text
            rsMaster.Fields("Description").Value = txtDescription.Text
            rsMaster.Fields("Promotion_From").Value = FormatDate(dtpFromDate.Value)
            rsMaster.Fields("Promotion_To").Value = FormatDate(dtpToDate.Value)
            rsMaster.Fields("Type_Of_Promotion").Value = "Discount on Product/s"
            rsMaster.Fields("ModifiedBy").Value = gUserID
            rsMaster.Fields("ModifiedDateTime").Value = Now
            rsMaster.Update()
            rsMaster.Close()

            ' Because the details are reinserted, every save gives them new Promotion_DetailId
            ' values.
            Conn.Execute("Delete from Promotions_Detail where Promotion_MasterID=" & SelectedID)

            rs.Open("Select * from Promotions_Detail", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            For Times As Integer = 1 To grdPromotionGrid.Rows.Count - 1

                Dim strArray
                strArray = Split(grdPromotionGrid(Times, 2), "~")

                If Len(grdPromotionGrid(Times, 2)) > 0 Then
                    For Cols As Integer = FixedRowValue To grdPromotionGrid.Cols.Count - 1

                        If IsNumeric(grdPromotionGrid(Times, Cols)) Then

                            rs.AddNew()

                            rs.Fields("Promotion_MasterID").Value = CDec(SelectedID)
                            rs.Fields("Buying_CentralProductCode").Value = Trim(strArray(0))
                            ' Buying_Qty is set only when the column caption carries "@".
                            If InStr(grdPromotionGrid.Cols(Cols).Caption, "@") > 0 Then
                                rs.Fields("Buying_Qty").Value = CInt(Replace(grdPromotionGrid.Cols(Cols).Caption, "@", ""))
                            End If

                            rs.Fields("Discount_Percentage").Value = grdPromotionGrid(Times, Cols + 1)
                            rs.Fields("CreatedBy").Value = gUserID
                            rs.Fields("CreatedDateTime").Value = Now
                            rs.Fields("ModifiedBy").Value = gUserID
                            rs.Fields("ModifiedDateTime").Value = Now
                            rs.Update()

                            Cols = Cols + 1

                        End If

                    Next
                End If
            Next

            rs.Close()
            Conn.CommitTrans()
            inTrans = False

            MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)

            Me.Close()

        Catch ex As Exception
            ' Rolls back only once BeginTrans has succeeded, so a failure to start the transaction
            ' does not call RollbackTrans.
            If inTrans Then Conn.RollbackTrans()
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try

    End Sub


    ''' <summary>
    ''' Runs its checks in a fixed order: name present, end date not in the past, at least one
    ''' product, no repeated product, promotions entered, and no overlap with another promotion. The
    ''' first failure shows a message and returns False.
    ''' </summary>
    Private Function ValidateForm() As Boolean

        Dim Str As String
        Dim i As Integer
        Dim j As Integer
        Dim NoOfNewCols As Integer
        Dim ColFound As Boolean

        ValidateForm = True

        If Vldn_CheckNotNull(txtPromotionName, "Promotion Name") = False Then
            ValidateForm = False
            Exit Function
        End If

        ' Only the end date is compared with today.
        If dtpToDate.Value < Date.Today Then
            MsgBox("Please select Promotion End Date which is greater than or equal to current date", MsgBoxStyle.Information, AppTitle)
            dtpToDate.Focus()
            ValidateForm = False
            Exit Function
        End If


        ' A grid with just the header and one blank row has no products.
        If grdPromotionGrid.Rows.Count < 3 And Len(grdPromotionGrid(1, 2)) = 0 Then
            MsgBox("Please enter atleast Record ", MsgBoxStyle.Information, AppTitle)
            ValidateForm = False
            Exit Function
        Else


            For i = 1 To grdPromotionGrid.Rows.Count - 1

                For j = 1 To grdPromotionGrid.Rows.Count - 1

                    If i <> j Then

                        ' Compares the whole "code ~ description" text of every pair of rows. On a
                        ' match, the cursor moves to the later of the two rows.
                        If grdPromotionGrid(i, 2) = grdPromotionGrid(j, 2) Then
                            MsgBox("Same Product is repeating more than once", MsgBoxStyle.Information, AppTitle)
                            grdPromotionGrid.Row = j
                            grdPromotionGrid.Col = 2
                            ValidateForm = False
                            Exit Function
                        End If

                    End If
                Next


            Next

            For i = 1 To grdPromotionGrid.Rows.Count - 1

                ColFound = False
                For j = FixedRowValue To grdPromotionGrid.Cols.Count - 1

                    If Len(grdPromotionGrid(i, j)) > 0 Then
                        ColFound = True
                        Exit For
                    End If

                Next

                If ColFound = False Then
                    MsgBox("The product " + grdPromotionGrid(i, 2) + " has no promotions defined against it", MsgBoxStyle.Information, AppTitle)
                    grdPromotionGrid.Row = i
                    ValidateForm = False
                    Exit Function
                Else
                    Exit For
                End If

            Next

            Dim strArray

            For i = 1 To grdPromotionGrid.Rows.Count - 1

                If Len(grdPromotionGrid(i, 2)) > 0 Then

                    strArray = Split(grdPromotionGrid(i, 2), "~")

                    If Mode = "Add" Then
                        ' Two ranges overlap when the existing start is on or before the new end
                        ' and the existing end is on or after the new start. An existing promotion
                        ' from the 1st to the 10th clashes with a new one from the 5th to the
                        ' 20th, but not with one from the 11th to the 20th.
                        Str = "SELECT * from viewpromotions where  (Promotion_From <= '" & FormatDate(dtpToDate.Value) & "' and  Promotion_To >= '" & FormatDate(dtpFromDate.Value) & "') and Buying_CentralProductCode='" & Replace(strArray(0), "'", "''") & "'"
                    ElseIf Mode = "Modify" Then
                        ' In Modify mode the promotion being edited is excluded, so it does not
                        ' clash with itself.
                        Str = "SELECT * from viewpromotions where  (Promotion_From <= '" & FormatDate(dtpToDate.Value) & "' and  Promotion_To >= '" & FormatDate(dtpFromDate.Value) & "') and Buying_CentralProductCode='" & Replace(strArray(0), "'", "''") & "' and Promotion_ID<>" & SelectedID
                    End If

                    If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()

                    rs = Conn.Execute(Str)

                    If Not rs.EOF Then
                        MsgBox("The Product " & CStr(rs.Fields("Buying_CentralProductCode").Value) & " is already defined against the Promotion " + rs.Fields("Promotion_Name").Value + ",which is between " + CStr(rs.Fields("Promotion_From").Value) + " and " + CStr(rs.Fields("Promotion_To").Value), MsgBoxStyle.Information, AppTitle)
                        ValidateForm = False
                        Exit Function
                    Else
                        ' On a hit, rs stays open; the State checks before its next Open or query
                        ' close it.
                        rs.Close()
                    End If


                End If

            Next
        End If

    End Function

    ''' <summary>
    ''' Every cell move reruns ValidateCell, so a promotional value cannot remain under a quantity
    ''' at which the product has no normal price.
    ''' </summary>
    Private Sub grdPromotionGrid_EnterCell(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPromotionGrid.EnterCell

        ValidateCell()

    End Sub

    ''' <summary>
    ''' For an editable cell past column 3, looks to its left for the normal-price column with the
    ''' same " @ N" caption. If that cell is empty in the current row, the promotional price is
    ''' cleared and the cursor moves to column 1.
    ''' </summary>
    Private Sub ValidateCell()

        Dim i As Integer
        Dim ColToCheck As Integer

        If grdPromotionGrid.Row > 0 And grdPromotionGrid.Col > 3 And grdPromotionGrid.Cols(grdPromotionGrid.Col).AllowEditing = True Then

            ' A discount cell is checked through the promotional-price column to its left.
            If grdPromotionGrid.Cols(grdPromotionGrid.Col).Caption = " disc % " Then
                ColToCheck = grdPromotionGrid.Col - 1
            Else
                ColToCheck = grdPromotionGrid.Col
            End If

            Dim ColFound As Boolean = False

            For i = 0 To ColToCheck - 1

                If grdPromotionGrid.Cols(i).Caption = grdPromotionGrid.Cols(ColToCheck).Caption Then

                    If Len(grdPromotionGrid(grdPromotionGrid.Row, i)) > 0 Then
                        ColFound = True
                        Exit For
                    End If
                End If

            Next

            If ColFound = False Then
                ' Only the promotional-price cell is cleared, not the discount cell.
                grdPromotionGrid(grdPromotionGrid.Row, ColToCheck) = ""
                grdPromotionGrid.Col = 1
            End If

        End If

    End Sub

    ''' <summary>
    ''' After an edit, keeps the promotional price and the discount consistent with each other,
    ''' using the first non-empty cell with the same caption as the normal price.
    ''' </summary>
    Private Sub grdPromotionGrid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdPromotionGrid.AfterEdit

        Dim i As Integer
        Dim ColToCheck As Integer
        Dim flag As Boolean

        Dim chkRow As Integer
        Dim chkCol As Integer

        chkRow = grdPromotionGrid.Row
        chkCol = grdPromotionGrid.Col

        If chkRow > 0 And chkCol > 3 Then

            If grdPromotionGrid.Cols(chkCol).Caption = " disc % " Then
                ColToCheck = chkCol - 1
            Else
                ColToCheck = chkCol
            End If

            flag = False
            ' The scan runs up to and including ColToCheck, so the normal-price column, which lies
            ' further left, is found first whenever it has a value.
            For i = 0 To ColToCheck

                If grdPromotionGrid.Cols(i).Caption = grdPromotionGrid.Cols(ColToCheck).Caption Then
                    If Len(grdPromotionGrid(chkRow, i)) > 0 Then

                        If grdPromotionGrid.Cols(grdPromotionGrid.Col).Caption = " disc % " Then

                            ' A discount above 100 is reset to 0, which makes the promotional
                            ' price equal the normal price.
                            If grdPromotionGrid(chkRow, chkCol) > 100 Then
                                MsgBox("The Discount Percentage cannot be greater than 100", MsgBoxStyle.Information, AppTitle)
                                grdPromotionGrid(chkRow, chkCol) = 0
                            End If

                            ' A normal price of 20 with a 25% discount gives 20 - 5 = 15.
                            grdPromotionGrid(chkRow, ColToCheck) = grdPromotionGrid(chkRow, i) - ((grdPromotionGrid(chkRow, i) * grdPromotionGrid(chkRow, chkCol)) / 100)

                        Else

                            ' A price above the normal price is reset to 0, which then yields a
                            ' discount of 100.
                            If grdPromotionGrid(chkRow, chkCol) > grdPromotionGrid(chkRow, i) Then
                                MsgBox("The Price after discount cannot be greater than the Normal Selling price", MsgBoxStyle.Information, AppTitle)
                                grdPromotionGrid(chkRow, chkCol) = 0
                            End If

                            ' A normal price of 20 and a promotional price of 15 give (20 - 15) *
                            ' 100 / 20 = 25.
                            grdPromotionGrid(chkRow, ColToCheck + 1) = ((grdPromotionGrid(chkRow, i) - grdPromotionGrid(chkRow, ColToCheck)) * 100) / grdPromotionGrid(chkRow, i)

                        End If
                        flag = True
                        Exit For
                    End If
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' On the Delete key, removes the current data row and renumbers the rows that remain.
    ''' </summary>
    Private Sub grdPromotionGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdPromotionGrid.KeyUp
        Try
            If e.KeyValue = Keys.Delete Then

                If grdPromotionGrid.Row >= 1 Then

                    If grdPromotionGrid.Row = grdPromotionGrid.Rows.Count Then
                        Exit Sub
                    End If

                    ' The trailing blank row, with no code, is never removed.
                    If Len(grdPromotionGrid(grdPromotionGrid.Row, 0)) = 0 And grdPromotionGrid.Row + 1 = grdPromotionGrid.Rows.Count Then Exit Sub

                    ' A saved row is deleted from the database as soon as the user confirms,
                    ' outside the Save transaction, and this cannot be undone by closing without
                    ' saving.
                    If InStr(grdPromotionGrid(grdPromotionGrid.Row, 0), "¬") > 0 Then

                        If MsgBox("Are you sure you want to delete the record Permanently", MsgBoxStyle.Information + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then

                            Dim tempArr As Object

                            tempArr = Split(grdPromotionGrid(grdPromotionGrid.Row, 0), "¬")

                            ' Deletes only the single Promotions_Detail row whose id is stored
                            ' after "¬" in column 0.
                            Conn.Execute("Delete from  Promotions_Detail where Promotion_DetailID=" & tempArr(1))
                            grdPromotionGrid.RemoveItem(grdPromotionGrid.Row)

                        End If
                    Else
                        ' An unsaved row is removed without a prompt.
                        grdPromotionGrid.RemoveItem(grdPromotionGrid.Row)
                    End If

                    For Times As Integer = grdPromotionGrid.Rows.Fixed To grdPromotionGrid.Rows.Count - 1
                        grdPromotionGrid(Times, 1) = Times
                    Next Times

                End If


            End If
        Catch ex As System.Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub


#End Region

End Class
