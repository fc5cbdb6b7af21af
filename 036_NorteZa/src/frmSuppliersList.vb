''' <summary>
''' Shows the suppliers not marked deleted in a grid, and lets the user add, modify or soft-delete
''' them. Load builds the columns and fills the grid from the query kept in str. Every add, modify
''' or delete then reruns IntializeGrids and FillGrid with that same query, so the grid matches the
''' table. Add and modify open frmSuppliers as a modal dialog and pass it the supplier code read
''' from grid column 0. Deletes set Is_Deleted to 'Y' through parameterised commands from
''' CreateSupplierCommand instead of removing rows. On entry the form is fitted below the main
''' screen's panel and the columns are rescaled to the grid width.
''' </summary>
Public Class frmSuppliersList

#Region "Declarations"
    ''' <summary>
    ''' Holds the supplier list query built in Load; every later refill passes it to FillGrid again,
    ''' so it must be set before any refresh runs.
    ''' </summary>
    Dim str As String
#End Region


#Region "         Local Properties"

#End Region

#Region "             Form Load "


    Private Sub frmSuppliersList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Call IntializeGrids()
        ' Supplier_Code comes first because the handlers read the key from column 0, and it
        ' appears again for the visible code column; SrNo is an empty placeholder. ContactNumbers
        ' joins only the non-empty phone fields, so PhoneNumber1 '111', PhoneNumber2 '' and Mobile
        ' '333' give 'Ph.No:111 Mob:333'.
        str = "SELECT  Supplier_Code, '' AS SrNo,Supplier_Code, Supplier_Name, AddressLine1, Town, County, PostCode, " & _
            " CASE WHEN PhoneNumber1 <> '' THEN 'Ph.No:' + PhoneNumber1 ELSE '' END +" & _
            " CASE WHEN PhoneNumber2 <> '' THEN '/' + PhoneNumber2 ELSE '' END  + CASE WHEN Mobile <> '' THEN ' Mob:' + Mobile ELSE '' END AS ContactNumbers," & _
            "ContactPerson" & _
            " FROM Supplier_Details WHERE Is_Deleted = 'N'ORDER BY Supplier_Name"
        Call FillGrid(str, grdSuppliersList, True, False)

    End Sub

#End Region

#Region "     Initialize Grids"

    ''' <summary>
    ''' Resets the grid to ten columns and two rows, then sets captions, widths and read-only flags
    ''' for columns 1 to 9; column 0 gets no settings. It runs before each FillGrid so the layout is
    ''' rebuilt from scratch, and the widths set here are replaced by ResizeGrids when the form is
    ''' entered.
    ''' </summary>
    Private Sub IntializeGrids()
        Me.grdSuppliersList.Clear()
        Me.grdSuppliersList.Cols.Count = 10
        Me.grdSuppliersList.Rows.Count = 2
        ''1. Serial Number Column
        Me.grdSuppliersList.Cols(1).Caption = "Sr.No."
        Me.grdSuppliersList.Cols(1).Width = 50
        Me.grdSuppliersList.Cols(1).AllowEditing = False
        Me.grdSuppliersList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        Dim i As Integer
        ' Numbers the non-fixed rows; with two rows and one fixed row the loop runs once and
        ' writes 1 into row 1.
        For i = Me.grdSuppliersList.Rows.Fixed To Me.grdSuppliersList.Rows.Count - 1
            Me.grdSuppliersList.Item(i, 1) = i
        Next

        '2. Supplier Code
        Me.grdSuppliersList.Cols(2).Caption = "Supplier Code"
        Me.grdSuppliersList.Cols(2).Width = 70
        Me.grdSuppliersList.Cols(2).AllowEditing = False
        Me.grdSuppliersList.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '3. Name
        Me.grdSuppliersList.Cols(3).Caption = "Name"
        Me.grdSuppliersList.Cols(3).Width = 110
        Me.grdSuppliersList.Cols(3).AllowEditing = False
        Me.grdSuppliersList.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '4. Address
        Me.grdSuppliersList.Cols(4).Caption = "Address"
        Me.grdSuppliersList.Cols(4).Width = 125
        Me.grdSuppliersList.Cols(4).AllowEditing = False
        Me.grdSuppliersList.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '5. Town
        Me.grdSuppliersList.Cols(5).Caption = "Town"
        Me.grdSuppliersList.Cols(5).Width = 90
        Me.grdSuppliersList.Cols(5).AllowEditing = False
        Me.grdSuppliersList.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '6. County
        Me.grdSuppliersList.Cols(6).Caption = "County"
        Me.grdSuppliersList.Cols(6).Width = 70
        Me.grdSuppliersList.Cols(6).AllowEditing = False
        Me.grdSuppliersList.Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '7. Post Code
        Me.grdSuppliersList.Cols(7).Caption = "Post Code"
        Me.grdSuppliersList.Cols(7).Width = 70
        Me.grdSuppliersList.Cols(7).AllowEditing = False
        Me.grdSuppliersList.Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '8. ContactNumbers
        Me.grdSuppliersList.Cols(8).Caption = "Contact Numbers"
        Me.grdSuppliersList.Cols(8).Width = 120
        Me.grdSuppliersList.Cols(8).AllowEditing = False
        Me.grdSuppliersList.Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        '9. Contact Person
        Me.grdSuppliersList.Cols(9).Caption = "Contact Person"
        Me.grdSuppliersList.Cols(9).Width = 70
        Me.grdSuppliersList.Cols(9).AllowEditing = False
        Me.grdSuppliersList.Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    End Sub

#End Region

#Region "             Form Navigation"

    ''' <summary>
    ''' Maps an action name to the same add, modify, delete and close steps the buttons perform; any
    ''' other string does nothing. Unlike btnclose_Click, the Close case closes without asking.
    ''' </summary>
    Private Sub frmSupplierListNvgn(ByVal Action As String)
        Select Case Action
            ''Add
            Case "Add"
                Dim frm As New frmSuppliers()
                frm.Mode = "Add"
                ' ShowDialog blocks until the editor closes, so the refill below sees whatever the
                ' editor saved.
                frm.ShowDialog()
                Call IntializeGrids()
                Call FillGrid(str, grdSuppliersList, True, False)

                ''Modify
            Case "Modify"
                ' Row 0 is the header, so RowSel must be above 0, and an empty key in column 0
                ' means the row holds no supplier.
                If grdSuppliersList.RowSel > 0 And Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then
                    Dim frm As New frmSuppliers()
                    frm.Mode = "Modify"
                    frm.SelectedSupplierCode = grdSuppliersList.Item(grdSuppliersList.Row, 0)
                    frm.ShowDialog()
                    Call IntializeGrids()
                    Call FillGrid(str, grdSuppliersList, True, False)
                Else
                    MsgBox("Please Select a row to Modify", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                End If

                ''Delete
            Case "Delete"
                ' Follows the same steps as btndelete_Click: confirm, look for active product
                ' barcodes for the supplier, then soft-delete the supplier, and its products if
                ' any exist.
                If grdSuppliersList.RowSel > 0 Then
                    If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                        If Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then

                            Dim ds As New ADODB.Recordset
                            ds.Open(CreateSupplierCommand("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and  Supplier_Code=?", grdSuppliersList.Item(grdSuppliersList.Row, 0)), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                            If ds.EOF() = False Then
                                If MsgBox("Are you sure,you want to delete this Supplier as all the Supplier products would be deleted ", MsgBoxStyle.Information + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                                    CreateSupplierCommand("Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=?, ModifiedDateTime=getdate() " & _
                                                " where Supplier_Code=?", gUserID, grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                                    CreateSupplierCommand("Update Supplier_Details set Is_Deleted='Y',ModifiedBy=?, ModifiedDateTime=getdate() " & _
                                              " where Supplier_Code=?", gUserID, grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                                    MsgBox(RecordDeleted, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                                    Call IntializeGrids()
                                    Call FillGrid(str, grdSuppliersList, True, False)
                                    ds.Close()
                                Else
                                    ds.Close()
                                End If
                            Else
                                ds.Close()
                                CreateSupplierCommand("Update Supplier_Details set Is_Deleted='Y' where Supplier_Code=?", grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                                MsgBox(RecordDeleted, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                                Call IntializeGrids()
                                Call FillGrid(str, grdSuppliersList, True, False)

                            End If
                        Else
                            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                        End If
                    End If
                Else
                    MsgBox("Please Select a row to Delete", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                End If
                ''Close
            Case "Close"
                Me.Close()
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' A double-click opens the selected supplier in Modify mode, exactly as btnModify_Click does.
    ''' </summary>
    Private Sub grdSuppliersList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSuppliersList.DoubleClick
        If grdSuppliersList.RowSel > 0 And Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then
            Dim frm As New frmSuppliers()
            frm.Mode = "Modify"
            frm.SelectedSupplierCode = grdSuppliersList.Item(grdSuppliersList.Row, 0)
            frm.ShowDialog()
            Call IntializeGrids()
            Call FillGrid(str, grdSuppliersList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
    End Sub

    Private Sub frmSuppliersList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clears the shared NewSuppliersList reference so it no longer points at this form once it
        ' closes.
        NewSuppliersList = Nothing
    End Sub

    Private Sub grdSuppliersList_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSuppliersList.SelChange
        ' Skips the header row and rows without a supplier code; otherwise CheckPopUpNotes gets
        ' the table, the code, the key column name and the label 'Supplier'.
        If grdSuppliersList.Row > 0 And Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then
            Call CheckPopUpNotes("Supplier_Details", grdSuppliersList.Item(grdSuppliersList.Row, 0), "Supplier_Code", "Supplier")
        End If
    End Sub

    ''' <summary>
    ''' Opens an empty editor in Add mode and refills the grid after it closes, whether or not a
    ''' supplier was saved.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmSuppliers()
        frm.Mode = "Add"
        frm.ShowDialog()
        Call IntializeGrids()
        Call FillGrid(str, grdSuppliersList, True, False)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If grdSuppliersList.RowSel > 0 And Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then
            Dim frm As New frmSuppliers()
            frm.Mode = "Modify"
            frm.SelectedSupplierCode = grdSuppliersList.Item(grdSuppliersList.Row, 0)
            frm.ShowDialog()
            Call IntializeGrids()
            Call FillGrid(str, grdSuppliersList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Soft-deletes the selected supplier after a confirmation. The empty-key check comes after the
    ''' first prompt, so an empty row is reported only once the user has answered Yes.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        If grdSuppliersList.RowSel > 0 Then
            If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                If Len(grdSuppliersList.Item(grdSuppliersList.Row, 0)) > 0 Then

                    Dim ds As New ADODB.Recordset
                    ' Looks for product barcodes still active for this supplier; only whether the
                    ' recordset is at EOF matters, and no field is read.
                    ds.Open(CreateSupplierCommand("Select CentralProductCode from Product_Supplier_BarCodes where Is_Deleted='N' and  Supplier_Code=?", grdSuppliersList.Item(grdSuppliersList.Row, 0)), , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    If ds.EOF() = False Then
                        ' A second prompt appears when products exist, because they are flagged as
                        ' deleted too; answering No closes the recordset and changes nothing.
                        If MsgBox("Are you sure,you want to delete this Supplier as all the Supplier products would be deleted ", MsgBoxStyle.Information + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                            ' Products are flagged first, then the supplier, and both are stamped
                            ' with gUserID and the server time. The parameters bind in order, so
                            ' gUserID fills ModifiedBy and the grid code fills Supplier_Code.
                            CreateSupplierCommand("Update Product_Supplier_BarCodes set Is_Deleted='Y',ModifiedBy=?, ModifiedDateTime=getdate() " & _
                                        " where Supplier_Code=?", gUserID, grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                            CreateSupplierCommand("Update Supplier_Details set Is_Deleted='Y',ModifiedBy=?, ModifiedDateTime=getdate() " & _
                                     " where Supplier_Code=?", gUserID, grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                            MsgBox(RecordDeleted, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                            Call IntializeGrids()
                            Call FillGrid(str, grdSuppliersList, True, False)
                            ds.Close()
                        Else
                            ds.Close()
                        End If
                    Else
                        ds.Close()
                        ' With no active products only the supplier row is flagged; this statement
                        ' sets Is_Deleted alone and leaves ModifiedBy and ModifiedDateTime
                        ' unchanged.
                        CreateSupplierCommand("Update Supplier_Details set Is_Deleted='Y' where Supplier_Code=?", grdSuppliersList.Item(grdSuppliersList.Row, 0)).Execute()
                        MsgBox(RecordDeleted, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                        Call IntializeGrids()
                        Call FillGrid(str, grdSuppliersList, True, False)

                    End If
                Else
                    MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                End If
            End If
        Else
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End If
    End Sub

    ' Builds a command on the shared connection with one text parameter per value.
    Private Function CreateSupplierCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = sql
        ' Parameters are appended in argument order and ADO binds them to the ? markers by
        ' position, so callers must pass values in the order the markers appear.
        For Each value As Object In values
            ' Convert.ToString turns Nothing into an empty string and turns numbers or grid cell
            ' objects into text, so every value is sent as a Unicode string.
            Dim paramText As String = Convert.ToString(value)
            ' Math.Max keeps the declared size at least 1, so an empty value still gets a usable
            ' size; a code of six characters gets size 6.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, paramText.Length), paramText))
        Next
        Return cmd
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Closing from the button asks for confirmation first; answering No leaves the form open.
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Refits the form each time it is entered, so it follows the main screen's current layout.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Call resizerefresh()
    End Sub

    ''' <summary>
    ''' Fits the form to the area below NewMainScreen.Panel1. For example, a main screen 800 high
    ''' with a panel 100 high at top 0 and an AdminMenuHeight of 30 gives a form 670 high placed at
    ''' top 100.
    ''' </summary>
    Private Sub resizerefresh()
        Me.KeyPreview = True

        Me.Width = NewMainScreen.Panel1.Width

        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight

        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left

        ' ResizeGrids runs after NetResize1.Refresh and reads the grid's width as it stands at
        ' that point.
        Me.NetResize1.Refresh()
        ResizeGrids()
    End Sub
    ''' <summary>
    ''' Scales columns 1 to 9 to fixed shares of the grid width, which add up to 84 percent. A grid
    ''' 1000 wide gives Name 200, Address 180 and Sr.No. 50, while column 0 keeps its width.
    ''' </summary>
    Private Sub ResizeGrids()
        Me.grdSuppliersList.Cols(1).Width = 0.05 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(2).Width = 0.1 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(3).Width = 0.2 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(4).Width = 0.18 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(5).Width = 0.07 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(6).Width = 0.07 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(7).Width = 0.05 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(8).Width = 0.05 * Me.grdSuppliersList.Width
        Me.grdSuppliersList.Cols(9).Width = 0.07 * Me.grdSuppliersList.Width
    End Sub
End Class
