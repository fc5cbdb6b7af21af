' Shows the active first-level product categories in a FlexGrid and lets the user add, modify or
' soft-delete them. Load lays out the grid, stores the select statement in str and fills the grid;
' every later refresh reuses str, so Load must have run before any add, modify or delete. Add and
' modify open frmProductCategories1 as a modal dialog, passing Mode and, for modify, the id from
' column 0 of the current row, then clear and refill the grid once the dialog closes. Delete
' refuses a category still used by live second-level categories, products or services, and
' otherwise flags it as deleted. On Enter the form fits itself below the main screen's Panel1 and
' rescales the grid columns.
Imports C1.Win.C1FlexGrid

Public Class frmProductCategoriesList1

    ''' <summary>
    ''' Select statement set once in Load and passed to FillGrid after every add, modify and delete,
    ''' so all refreshes show the same filtered, name-ordered list.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' Builds the grid layout first so the columns exist before data arrives. The query returns
    ''' five values in the same order as the grid's five columns, with Category_Id1 first, and
    ''' column 0 is where the other methods read the id.
    ''' </summary>
    Private Sub frmProductCategoriesList1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Category_Id1,'' as SrNo, Category_Name1, Description1, IsProduct FROM  Product_Categories_Level1 where Is_Deleted='N' Order By Category_Name1"
        FillGrid(str, grdCategoriesList1, True, False)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch: Clear wipes it, and the column and row counts are set again
    ''' before captions, widths, alignment and types. It runs before every FillGrid call so each
    ''' reload starts from the same layout.
    ''' </summary>
    Private Sub IntializeGrids()
        Dim row As Integer
        grdCategoriesList1.Clear()
        ' Five columns: column 0 for the id, then Sr.No., Name, Description and the hidden product
        ' flag. Two rows give one row below a single fixed header row.
        grdCategoriesList1.Cols.Count = 5
        grdCategoriesList1.Rows.Count = 2

        grdCategoriesList1.Cols(1).Caption = "Sr.No."
        grdCategoriesList1.Cols(1).Width = 0.0689 * grdCategoriesList1.Width
        grdCategoriesList1.Cols(1).AllowEditing = False
        grdCategoriesList1.Cols(1).TextAlign = TextAlignEnum.CenterCenter

        ' Numbers the non-fixed rows; with one fixed row and Rows.Count = 2, only row 1 gets the
        ' value 1.
        For row = grdCategoriesList1.Rows.Fixed To grdCategoriesList1.Rows.Count - 1
            grdCategoriesList1(row, 1) = row
        Next

        grdCategoriesList1.Cols(2).Caption = "Name"
        grdCategoriesList1.Cols(2).Width = 0.2413 * grdCategoriesList1.Width
        grdCategoriesList1.Cols(2).AllowEditing = False
        grdCategoriesList1.Cols(2).TextAlign = TextAlignEnum.LeftCenter

        grdCategoriesList1.Cols(3).Caption = "Description"
        grdCategoriesList1.Cols(3).Width = 0.658 * grdCategoriesList1.Width
        grdCategoriesList1.Cols(3).AllowEditing = False
        grdCategoriesList1.Cols(3).DataType = GetType(System.String)
        grdCategoriesList1.Cols(3).TextAlign = TextAlignEnum.LeftCenter

        ' Kept at zero width and hidden, yet typed Boolean so the IsProduct value keeps its place
        ' as the fifth query column.
        grdCategoriesList1.Cols(4).Caption = "IsProductBased"
        grdCategoriesList1.Cols(4).Visible = False
        grdCategoriesList1.Cols(4).Width = 0
        grdCategoriesList1.Cols(4).AllowEditing = False
        grdCategoriesList1.Cols(4).TextAlign = TextAlignEnum.CenterCenter
        grdCategoriesList1.Cols(4).DataType = GetType(System.Boolean)
    End Sub
    ''' <summary>
    ''' Runs one of four actions named by Action: "Add", "Modify", "Delete" or "Close". Any other
    ''' string matches no branch and does nothing.
    ''' </summary>
    Private Sub frmCategoryList1Nvgn(ByVal Action As String)
        ' When the current row's column 0 is empty, the Modify branch is skipped, and since no
        ' later branch matches "Modify", the call returns without any message.
        If Action = "Add" Then
            ' Add Functionality

            Dim frmProductCategories As New frmProductCategories1
            frmProductCategories.Mode = "Add"
            frmProductCategories.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCategoriesList1, True, False)

        ElseIf Action = "Modify" And Len(grdCategoriesList1(grdCategoriesList1.Row, 0)) > 0 Then

            'Modify Functionality
            If grdCategoriesList1.RowSel > 0 Then
                Dim frmProductCategories As New frmProductCategories1
                frmProductCategories.Mode = "Modify"
                ' The edit dialog gets the id from column 0 of the current row, not the Sr.No.
                ' shown to the user.
                frmProductCategories.SelectedCategoryCode = grdCategoriesList1(grdCategoriesList1.Row, 0)
                ' ShowDialog blocks until the edit form closes, so the grid is rebuilt and
                ' reloaded only after any change has been saved.
                frmProductCategories.ShowDialog()
                IntializeGrids()
                FillGrid(str, grdCategoriesList1, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

        ElseIf Action = "Delete" Then
            'Delete Functionality
            If grdCategoriesList1.RowSel > 0 Then
                ' Nothing is checked or changed unless the user answers Yes; a No leaves the grid
                ' as it is.
                If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
                    ' Only a row whose column 0 id is above zero goes on to the link checks;
                    ' otherwise the user is told the row is empty.
                    If grdCategoriesList1(grdCategoriesList1.Row, 0) > 0 Then
                        ' A single Recordset is reused for three checks, in a fixed order:
                        ' second-level categories, then products, then services. The first check
                        ' that finds a live row shows its message, closes the Recordset and stops
                        ' the delete.
                        Dim Rs As New ADODB.Recordset
                        With Rs
                            ' CLng turns the cell into a number before it is joined into the SQL;
                            ' a non-numeric value raises a conversion error before the query runs.
                            .Open("Select Category_Id2 from Product_Categories_Level2 where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        End With
                        If Not Rs.EOF Then
                            MsgBox("Cannot delete this category as it is linked to Brands", MsgBoxStyle.Information, AppTitle)
                            Rs.Close()
                            Exit Sub
                        End If
                        ' The Recordset must be closed before the same object can open the next
                        ' query.
                        Rs.Close()
                        With Rs
                            ' Second check: any product not flagged deleted that still points at
                            ' this category blocks the delete.
                            .Open("Select Central_Product_Code from Product_Master where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        End With
                        If Not Rs.EOF Then
                            MsgBox("Cannot delete this category as it is linked to Products", MsgBoxStyle.Information, AppTitle)
                            Rs.Close()
                            Exit Sub
                        End If
                        Rs.Close()
                        With Rs
                            ' Third check: any service not flagged deleted that still points at
                            ' this category blocks the delete.
                            .Open("Select Service_Code from Services_Master where Is_Deleted='N' and  Category_Id1=" & CLng(Me.grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        End With
                        If Not Rs.EOF Then
                            MsgBox("Cannot delete this category as it is linked to Services", MsgBoxStyle.Information, AppTitle)
                            Rs.Close()
                            Exit Sub
                        End If
                        Rs.Close()

                        ' Soft delete: the row is kept but set to Is_Deleted='Y', so the
                        ' Is_Deleted='N' filter in str drops it on reload. Doubling single quotes
                        ' keeps gUserID inside its SQL string literal, and getdate() stamps the
                        ' database server's time.
                        Conn.Execute("Update Product_Categories_Level1 set Is_Deleted='Y',ModifiedBy='" & Replace(CStr(gUserID), "'", "''") & "', ModifiedDateTime=getdate() where Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "")
                        MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                        ' Rebuilds and reloads so the deleted category leaves the list and the
                        ' Sr.No. values run in order again.
                        IntializeGrids()
                        FillGrid(str, grdCategoriesList1, True, False)
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                        Exit Sub
                    End If
                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If

        ElseIf Action = "Close" Then
            ' Close raises the Closing event, which clears NewProductCastegoriesLevel1List.
            Me.Close()

        End If
    End Sub
    ''' <summary>
    ''' Double-click opens the same modal edit dialog as Modify, then reloads the grid.
    ''' </summary>
    Private Sub grdCategoriesList1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCategoriesList1.DoubleClick
        ' Both tests must pass: a selection below the header and a non-empty id in column 0.
        ' Clicking a blank or header row shows the prompt instead.
        If grdCategoriesList1.RowSel > 0 And Len(grdCategoriesList1(grdCategoriesList1.Row, 0)) > 0 Then
            Dim frmProductCategories As New frmProductCategories1
            frmProductCategories.Mode = "Modify"
            frmProductCategories.SelectedCategoryCode = grdCategoriesList1(grdCategoriesList1.Row, 0)
            frmProductCategories.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCategoriesList1, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Runs on every close, whether from the Close button or any other route, and releases the
    ''' module-level reference NewProductCastegoriesLevel1List.
    ''' </summary>
    Private Sub frmProductCategoriesList1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewProductCastegoriesLevel1List = Nothing
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmProductCategories As New frmProductCategories1
        frmProductCategories.Mode = "Add"
        frmProductCategories.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCategoriesList1, True, False)
    End Sub
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If grdCategoriesList1.RowSel > 0 And Len(grdCategoriesList1(grdCategoriesList1.Row, 0)) > 0 Then
            Dim frmProductCategories As New frmProductCategories1
            frmProductCategories.Mode = "Modify"
            frmProductCategories.SelectedCategoryCode = grdCategoriesList1(grdCategoriesList1.Row, 0)
            frmProductCategories.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCategoriesList1, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
    End Sub
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If grdCategoriesList1.RowSel > 0 Then
            If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
                If grdCategoriesList1(grdCategoriesList1.Row, 0) > 0 Then
                    Dim Rs As New ADODB.Recordset
                    With Rs
                        .Open("Select Category_Id2 from Product_Categories_Level2 where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Brands", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()
                    With Rs
                        .Open("Select Central_Product_Code from Product_Master where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Products", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()
                    With Rs
                        .Open("Select Service_Code from Services_Master where Is_Deleted='N' and  Category_Id1=" & CLng(Me.grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Services", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()

                    Conn.Execute("Update Product_Categories_Level1 set Is_Deleted='Y',ModifiedBy='" & Replace(CStr(gUserID), "'", "''") & "', ModifiedDateTime=getdate() where Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "")
                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                    IntializeGrids()
                    FillGrid(str, grdCategoriesList1, True, False)
                Else
                    MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
    End Sub
    Private Sub grdCategoriesList1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCategoriesList1.Click
    End Sub

    ''' <summary>
    ''' Add needs no selected row: the dialog opens in "Add" mode, and the list is rebuilt and
    ''' refilled after it closes.
    ''' </summary>
    Private Sub btnAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmProductCategories As New frmProductCategories1
        frmProductCategories.Mode = "Add"
        frmProductCategories.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCategoriesList1, True, False)
    End Sub

    ''' <summary>
    ''' Sends Modify through frmCategoryList1Nvgn, which also prompts when nothing is selected.
    ''' </summary>
    Private Sub btnModify_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        frmCategoryList1Nvgn("Modify")
    End Sub

    ''' <summary>
    ''' Works through the same confirm, id check, three link checks and soft delete as the Delete
    ''' branch of frmCategoryList1Nvgn. When no row below the header is selected, it says so and
    ''' stops.
    ''' </summary>
    Private Sub btnDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click


        If grdCategoriesList1.RowSel > 0 Then
            If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
                If grdCategoriesList1(grdCategoriesList1.Row, 0) > 0 Then
                    Dim Rs As New ADODB.Recordset
                    With Rs
                        .Open("Select Category_Id2 from Product_Categories_Level2 where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Brands", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()
                    With Rs
                        .Open("Select Central_Product_Code from Product_Master where Is_Deleted='N' and  Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Products", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()
                    With Rs
                        .Open("Select Service_Code from Services_Master where Is_Deleted='N' and  Category_Id1=" & CLng(Me.grdCategoriesList1(grdCategoriesList1.Row, 0)) & "", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    If Not Rs.EOF Then
                        MsgBox("Cannot delete this category as it is linked to Services", MsgBoxStyle.Information, AppTitle)
                        Rs.Close()
                        Exit Sub
                    End If
                    Rs.Close()

                    Conn.Execute("Update Product_Categories_Level1 set Is_Deleted='Y',ModifiedBy='" & Replace(CStr(gUserID), "'", "''") & "', ModifiedDateTime=getdate() where Category_Id1=" & CLng(grdCategoriesList1(grdCategoriesList1.Row, 0)) & "")
                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                    IntializeGrids()
                    FillGrid(str, grdCategoriesList1, True, False)
                Else
                    MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Closes only after the user confirms with Yes.
    ''' </summary>
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmProductCategoriesList1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub
    ''' <summary>
    ''' Each time the form is entered, it is placed and sized again, so it follows any change in the
    ''' main screen's size.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        resizerefresh()
    End Sub
    ''' <summary>
    ''' Fills the width of NewMainScreen.Panel1, starts just below it, and takes the rest of the
    ''' main screen's height less AdminMenuHeight. KeyPreview lets the form see key presses before
    ''' its child controls do.
    ''' </summary>
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        ' Example: a main screen 768 high, a Panel1 80 high at Top 0 and an AdminMenuHeight of 40
        ' give Height 648 and Top 80.
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        ResizeGrids()
    End Sub
    ''' <summary>
    ''' Resets the three visible columns as fixed fractions of the grid's current width. For a grid
    ''' 1000 wide they become about 69, 241 and 659, together 0.9688 of the width.
    ''' </summary>
    Private Sub ResizeGrids()
        grdCategoriesList1.Cols(1).Width = 0.0689 * grdCategoriesList1.Width   ' this is sr no column setting the width 
        grdCategoriesList1.Cols(2).Width = 0.2413 * grdCategoriesList1.Width   ' this is Name column setting the width 
        grdCategoriesList1.Cols(3).Width = 0.6586 * grdCategoriesList1.Width
    End Sub
End Class
