''' <summary>
''' Lists location records in a read-only grid and opens the add, modify and stock views for them.
''' On load it styles the form, lays out the grid columns and fills the grid from Locations_Master
''' using the query kept in str. Buttons, the double-click handler and the toolbar handler either
''' open frmLocation themselves or call frmUnitOfMeasureListNvgn, which also covers delete, close
''' and the stock view. After each editor dialog closes, the grid is rebuilt and refilled with the
''' same query. Delete runs only when the location has no positive stock and no stock transaction
''' naming it. When the form gets focus it is fitted to the main screen panel and the column widths
''' are scaled to the grid width.
''' </summary>
Public Class frmLocationsList
    ''' <summary>
    ''' Holds the list query set on load, so each action that changes data can refill the grid with
    ''' the same SQL.
    ''' </summary>
    Dim str As String

    Private Sub frmLocationsList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        ' The selected columns follow the grid's column order. Location_Code comes first for
        ' column 0, which the handlers read as the record key. SrNo is an empty slot for the
        ' serial column. Location_Code again, aliased a, fills the visible Location column.
        ' ShopFloor is turned into 1 or 0 so it can show in the Boolean column 4.
        str = "SELECT Location_Code,'' as SrNo, Location_Code a, Description,case when ShopFloor='Y' then 1 else 0 end , externalbranch FROM  Locations_Master  Order By Location_Code"
        FillGrid(str, grdCardTypesList, True, False)
    End Sub

    Private Sub IntializeGrids()
        ' Clear comes first so that the column settings and row count below start from an empty
        ' grid on every refresh.
        grdCardTypesList.Clear()
        grdCardTypesList.Cols.Count = 6
        grdCardTypesList.Rows.Count = 2
        grdCardTypesList.Cols(1).Caption = "Sr.No."
        grdCardTypesList.Cols(1).Width = 50
        grdCardTypesList.Cols(1).AllowEditing = False
        grdCardTypesList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        Dim intRowCnt As Integer
        ' Rows.Count was set to 2 just above, so this numbers only the rows from Rows.Fixed up to
        ' row 1 with their own index.
        For intRowCnt = grdCardTypesList.Rows.Fixed To grdCardTypesList.Rows.Count - 1
            grdCardTypesList.Item(intRowCnt, 1) = intRowCnt
        Next


        grdCardTypesList.Cols(2).Caption = "Location"
        grdCardTypesList.Cols(2).Width = 200
        grdCardTypesList.Cols(2).AllowEditing = False
        grdCardTypesList.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdCardTypesList.Cols(3).Caption = "Description"
        grdCardTypesList.Cols(3).Width = 340
        grdCardTypesList.Cols(3).AllowEditing = False
        grdCardTypesList.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        grdCardTypesList.Cols(4).Caption = "Shop Floor"
        ' Giving the column a Boolean DataType makes the grid show the 1/0 value from the query as
        ' a check box rather than a number.
        grdCardTypesList.Cols(4).DataType = GetType(Boolean)
        grdCardTypesList.Cols(4).Width = 60
        grdCardTypesList.Cols(4).AllowEditing = False
        grdCardTypesList.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter


        grdCardTypesList.Cols(5).Caption = "External Branch"
        grdCardTypesList.Cols(5).DataType = GetType(Boolean)
        grdCardTypesList.Cols(5).Width = 50
        grdCardTypesList.Cols(5).AllowEditing = False
        grdCardTypesList.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

    End Sub

    Private Sub tlbListHeader_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        ' The button's Tag text picks the action. Only Close asks for confirmation before it is
        ' passed on.
        If e.Button.Tag = "Add" Then
            frmUnitOfMeasureListNvgn("Add")
        ElseIf e.Button.Tag = "Delete" Then
            frmUnitOfMeasureListNvgn("Delete")
        ElseIf e.Button.Tag = "Modify" Then
            frmUnitOfMeasureListNvgn("Modify")
        ElseIf e.Button.Tag = "Close" Then
            If MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                frmUnitOfMeasureListNvgn("Close")
            End If
        ElseIf e.Button.Tag = "Locations Stock" Then
            frmUnitOfMeasureListNvgn("Locations Stock")
        End If
    End Sub

    ''' <summary>
    ''' Action is matched against the exact strings "Add", "Modify", "Delete", "Close" and
    ''' "Locations Stock". Any other value does nothing.
    ''' </summary>
    Private Sub frmUnitOfMeasureListNvgn(ByVal Action As String)

        If Action = "Add" Then
            Dim neededListForm As New frmLocation
            neededListForm.Mode = "Add"
            neededListForm.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCardTypesList, True, False)
        ElseIf Action = "Modify" And Len(grdCardTypesList.Item(grdCardTypesList.Row, 0)) > 0 Then
            If grdCardTypesList.RowSel > 0 Then
                Dim neededListForm As New frmLocation
                neededListForm.Mode = "Modify"
                ' The key handed to the editor comes from column 0, the first Location_Code in the
                ' list query.
                neededListForm.SelectedID = grdCardTypesList.Item(grdCardTypesList.Row, 0)
                neededListForm.ShowDialog()
                IntializeGrids()
                FillGrid(str, grdCardTypesList, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Delete" Then
            If grdCardTypesList.RowSel > 0 Then
                If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                    If Len(grdCardTypesList.Item(grdCardTypesList.Row, 0)) > 0 Then
                        Dim RsConfig As New ADODB.Recordset
                        ' Quotes in the code are doubled so that it stays a valid SQL literal.
                        ' Appending an empty string turns a null cell into text before Replace
                        ' runs.
                        RsConfig = FetchRs("Select Location_Code,Quantity from Product_StockList where Quantity>0 and Location_Code='" & Replace(grdCardTypesList.Item(grdCardTypesList.Row, 0) & "", "'", "''") & "'")
                        If Not RsConfig.EOF Then
                            ' A returned row blocks the delete only when its Quantity is above
                            ' zero. The recordset is closed before leaving.
                            If RsConfig.Fields("Quantity").Value > 0 Then
                                MsgBox("Cannot delete the Location as some stock exists in the Location", MsgBoxStyle.Information, AppTitle)
                                RsConfig.Close()
                                Exit Sub
                            End If
                        End If
                        RsConfig.Close()
                        ' Any Stock_Transactions row that names the location as the picked or the
                        ' destination location blocks the delete, whatever its quantity.
                        RsConfig = FetchRs("Select PickedLocation,DestinationLocation from Stock_Transactions where PickedLocation='" & Replace(grdCardTypesList.Item(grdCardTypesList.Row, 0) & "", "'", "''") & "' or DestinationLocation='" & Replace(grdCardTypesList.Item(grdCardTypesList.Row, 0) & "", "'", "''") & "'")
                        If Not RsConfig.EOF Then
                            MsgBox("Cannot delete the Location as some Transactions are recorded at this Location", MsgBoxStyle.Information, AppTitle)
                            RsConfig.Close()
                            Exit Sub
                        End If
                        RsConfig.Close()
                        ' This is reached only after both checks find nothing, and it deletes
                        ' every Locations_Master row with that code.
                        Conn.Execute("Delete from Locations_Master  where Location_Code='" & Replace(grdCardTypesList.Item(grdCardTypesList.Row, 0) & "", "'", "''") & "'")
                        MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)

                        ' The grid is rebuilt and then refilled, so the deleted row disappears and
                        ' the serial numbers are assigned again.
                        IntializeGrids()
                        FillGrid(str, grdCardTypesList, True, False)
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Close" Then
            Me.Close()
        ElseIf Action = "Locations Stock" Then
            If grdCardTypesList.RowSel > 0 Then
                Dim neededListForm As New frmLocationProducts
                ' Reads the code from the visible Location column of RowSel, which holds the same
                ' value as column 0. If no row is selected, no dialog opens and no message is
                ' shown.
                neededListForm.LocationCode = grdCardTypesList.Item(grdCardTypesList.RowSel, 2)
                neededListForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub frmLocationsList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared NewLocationsList reference when the form closes.
        NewLocationsList = Nothing
    End Sub

    Private Sub grdCardTypesList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCardTypesList.DoubleClick
        ' Double-click follows the same rules as the Modify button: a selected row and a non-empty
        ' key, or else the prompt.
        If grdCardTypesList.RowSel > 0 And Len(grdCardTypesList.Item(grdCardTypesList.Row, 0)) > 0 Then
            Dim neededListForm As New frmLocation
            neededListForm.Mode = "Modify"
            neededListForm.SelectedID = grdCardTypesList.Item(grdCardTypesList.Row, 0)
            neededListForm.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCardTypesList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor in Add mode and always refills the grid when it closes, whether or not a
    ''' record was saved.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim neededListForm As New frmLocation
        neededListForm.Mode = "Add"
        neededListForm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCardTypesList, True, False)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If grdCardTypesList.RowSel > 0 And Len(grdCardTypesList.Item(grdCardTypesList.Row, 0)) > 0 Then
            Dim neededListForm As New frmLocation
            neededListForm.Mode = "Modify"
            neededListForm.SelectedID = grdCardTypesList.Item(grdCardTypesList.Row, 0)
            neededListForm.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCardTypesList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Delete, with its confirmation and its stock and transaction checks, goes through the shared
    ''' dispatcher.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        frmUnitOfMeasureListNvgn("Delete")
    End Sub

    Private Sub btnProductList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductList.Click
        frmUnitOfMeasureListNvgn("Locations Stock")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Closes only after the user answers Yes to the CloseText prompt.
        If MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub ResizeGrids()
        ' Each width is a fraction of the grid width, 0.7 in all. For a 1000-pixel grid the widths
        ' are 50, 150, 400, 50 and 50.
        grdCardTypesList.Cols(1).Width = 0.05 * grdCardTypesList.Width
        grdCardTypesList.Cols(2).Width = 0.15 * grdCardTypesList.Width
        grdCardTypesList.Cols(3).Width = 0.4 * grdCardTypesList.Width
        grdCardTypesList.Cols(4).Width = 0.05 * grdCardTypesList.Width
        grdCardTypesList.Cols(5).Width = 0.05 * grdCardTypesList.Width
    End Sub
    ''' <summary>
    ''' Each time the form is entered, it is fitted to the main screen again.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        resizerefresh()
    End Sub
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        ' The form takes the main screen height minus Panel1 and AdminMenuHeight, and sits
        ' directly below Panel1 at the same left edge and width.
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        ' NetResize1 is refreshed first, and the grid columns are then scaled to the grid's
        ' resulting width.
        NetResize1.Refresh()
        Call ResizeGrids()
    End Sub
End Class
