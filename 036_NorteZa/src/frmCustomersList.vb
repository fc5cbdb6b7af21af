Imports C1.Win.C1FlexGrid
Imports ADODB
Imports System.ComponentModel
Public Class frmCustomersList
    ''' <summary>
    ''' Holds the SQL text of the listing now shown; Load, showSearch and showAll set it, and every
    ''' refresh after an add, modify or delete reruns it, so the grid keeps the current search or
    ''' full list.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' Clears the grid and rebuilds a twelve-column layout with two rows, then sets each column's
    ''' caption, alignment and read-only state. Widths are fractions of the grid's own width, so an
    ''' 800-pixel grid gives column 1 a width of 0.0625 * 800 = 50. Columns 4, 7 and 10 are hidden,
    ''' and column 0 gets no caption here.
    ''' </summary>
    Private Sub IntializeGrids()

        grdCustomers.Clear()
        grdCustomers.Cols.Count = 12
        grdCustomers.Rows.Count = 2

        grdCustomers.Cols(1).Caption = "Sr.No."
        grdCustomers.Cols(1).Width = 0.0625 * grdCustomers.Width
        grdCustomers.Cols(1).AllowEditing = False
        grdCustomers.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        Dim intiRow As Integer
        ' Numbers rows from the first non-fixed row to the last one. With two rows and one fixed
        ' row, only row 1 gets the number 1 before FillGrid loads the data.
        For intiRow = grdCustomers.Rows.Fixed To grdCustomers.Rows.Count - 1
            grdCustomers(intiRow, 1) = intiRow
        Next
        grdCustomers.Cols(2).Caption = "AccNo"
        grdCustomers.Cols(2).Width = 0.0875 * grdCustomers.Width
        grdCustomers.Cols(2).AllowEditing = False
        grdCustomers.Cols(2).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(3).Caption = "Customer Name"
        grdCustomers.Cols(3).Width = 0.15625 * grdCustomers.Width
        grdCustomers.Cols(3).AllowEditing = False
        grdCustomers.Cols(3).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(4).Caption = "Company Name"
        ' Company Name is given zero width and is also hidden, so it takes no space in the layout.
        grdCustomers.Cols(4).Width = 0
        grdCustomers.Cols(4).AllowEditing = False
        grdCustomers.Cols(4).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(4).Visible = False
        grdCustomers.Cols(5).Caption = "Address"
        grdCustomers.Cols(5).Width = 0.1875 * grdCustomers.Width
        grdCustomers.Cols(5).AllowEditing = False
        grdCustomers.Cols(5).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(6).Caption = "Town"
        grdCustomers.Cols(6).Width = 0.09375 * grdCustomers.Width
        grdCustomers.Cols(6).AllowEditing = False
        grdCustomers.Cols(6).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(7).Caption = "County"
        grdCustomers.Cols(7).Width = 0.09375 * grdCustomers.Width
        grdCustomers.Cols(7).AllowEditing = False
        grdCustomers.Cols(7).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(7).Visible = False
        grdCustomers.Cols(8).Caption = "Post Code"
        grdCustomers.Cols(8).Width = 0.0875 * grdCustomers.Width
        grdCustomers.Cols(8).AllowEditing = False
        grdCustomers.Cols(8).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(9).Caption = "Phone Number"
        grdCustomers.Cols(9).Width = 0.0875 * grdCustomers.Width
        grdCustomers.Cols(9).AllowEditing = False
        grdCustomers.Cols(9).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(10).Caption = "Fax Number"
        grdCustomers.Cols(10).Width = 0
        grdCustomers.Cols(10).AllowEditing = False
        grdCustomers.Cols(10).TextAlign = TextAlignEnum.LeftCenter
        grdCustomers.Cols(10).Visible = False
        ' Customer Type is given zero width but is not set invisible, unlike columns 4, 7 and 10.
        grdCustomers.Cols(11).Caption = "Customer Type"
        grdCustomers.Cols(11).Width = 0
        grdCustomers.Cols(11).AllowEditing = False
        grdCustomers.Cols(11).TextAlign = TextAlignEnum.LeftCenter

    End Sub


    ''' <summary>
    ''' Runs the steps in order: build the layout, apply the colours, then fill the grid.
    ''' IntializeGrids clears the grid, so calling it after FillGrid would wipe the loaded rows.
    ''' </summary>
    Private Sub frmCustomersList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        IntializeGrids()
        prcSetColours(Me)
        ' The twelve selected fields line up with the twelve grid columns, and CompanyName is
        ' listed twice so both name positions receive it. TOP 100 limits only this first load;
        ' showAll drops the limit.
        str = "SELECT top 100 Cust_Id, '' AS srno, CUSTOMER_ACNO,CompanyName,CompanyName,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, CUSTOMER_TEL, CUSTOMER_FAX,Customer_Type FROM ViewCustomerList Order by Customer_FirstName"
        FillGrid(str, grdCustomers, True, False)
    End Sub

    
    ''' <summary>
    ''' Opens the customer history form modally for the given account number and returns when that
    ''' form closes.
    ''' </summary>
    Private Sub ShowCustomerSales(ByVal CustomerAccNo As String)
        Dim objCustomerHist As New frmCustomerHistory
        objCustomerHist.CustomerAccNo = CustomerAccNo
        objCustomerHist.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs a toolbar action named by the string "Add", "Modify", "Delete" or "Close". Any other
    ''' string matches no branch and does nothing.
    ''' </summary>
    Private Sub frmCustomerListNvgn(ByVal Action As String)

        If Action = "Add" Then

            Dim objCustomerDet As New frmCustomerDetails
            objCustomerDet.mode = "Add"
            objCustomerDet.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCustomers, True, False)
            Exit Sub

        ElseIf Action = "Modify" And Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then

            ' RowSel > 0 keeps the header row, row 0, from being edited.
            If grdCustomers.RowSel > 0 Then

                Dim objCustomerDet As New frmCustomerDetails
                objCustomerDet.mode = "Modify"
                objCustomerDet.SelectedID = grdCustomers(grdCustomers.Row, 0)
                objCustomerDet.ShowDialog()
                IntializeGrids()
                FillGrid(str, grdCustomers, True, False)
                Exit Sub
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If

        ElseIf Action = "Delete" Then

            If grdCustomers.RowSel > 0 Then

                ' The user confirms before any dependency check runs, so a refused delete still
                ' shows the confirmation first.
                If MsgBox(DeleteRecordText, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then

                    If Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then

                        Dim rsTemp As New Recordset
                        ' Takes the value in column 2 (captioned AccNo) and looks for it in
                        ' Sales_Mst.Cust_Id. Any matching row blocks the delete. The recordset is
                        ' closed on each exit path before the method returns.
                        rsTemp.Open("Select Cust_Id from Sales_Mst where Cust_Id='" & FixQuotes(grdCustomers(grdCustomers.Row, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If Not rsTemp.EOF Then
                            MsgBox("You cannot delete this record as some Customer records exists in sales", MsgBoxStyle.Information, AppTitle)
                            rsTemp.Close()
                            Exit Sub
                        End If
                        rsTemp.Close()
                        ' The second check looks for the same column-2 value among payment
                        ' records. The delete goes ahead only if both lookups come back empty.
                        rsTemp.Open("Select Customer_AccNo from Sales_Payment_Master where Customer_AccNo='" & FixQuotes(grdCustomers(grdCustomers.Row, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        If Not rsTemp.EOF Then
                            MsgBox("You cannot delete this record as some Customer Transactions Exists", MsgBoxStyle.Information, AppTitle)
                            rsTemp.Close()
                            Exit Sub
                        End If
                        rsTemp.Close()

                        ' Deletes by the value in column 0, which is spliced in without quotes, so
                        ' it must be numeric for the statement to run.
                        Conn.Execute("Delete from Customers where Cust_ID=" & grdCustomers(grdCustomers.Row, 0) & "")

                        MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                        ' Rebuilds the layout, then reruns the current query so the deleted
                        ' customer drops out while any search filter stays in place.
                        IntializeGrids()
                        FillGrid(str, grdCustomers, True, False)
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    End If

                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If

        ElseIf Action = "Close" Then

            ' Closing the form raises the Closing event, which clears NewCustomerList.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a row with a non-empty ID opens the details form in Modify mode and reloads
    ''' the grid afterwards. A header row or an empty ID only shows the message.
    ''' </summary>
    Private Sub grdCustomers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCustomers.DoubleClick

        If grdCustomers.RowSel > 0 And Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then

            Dim objCustomerDet As New frmCustomerDetails
            objCustomerDet.mode = "Modify"
            objCustomerDet.SelectedID = grdCustomers(grdCustomers.Row, 0)
            objCustomerDet.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCustomers, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If

    End Sub

    Private Sub frmCustomersList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared NewCustomerList reference when this form closes.
        NewCustomerList = Nothing
    End Sub

    ''' <summary>
    ''' Shows the search dialog modally and filters by the ID list it returns. For example, a
    ''' searchstr of "3,7" gives "where Cust_ID in (3,7 )". An empty searchstr leaves both the grid
    ''' and str unchanged.
    ''' </summary>
    Private Sub showSearch()
        Dim objSearch As New frmCustomerSearch
        objSearch.ShowDialog()

        If Not objSearch.searchstr = "" Then
            IntializeGrids()
            str = "SELECT CUST_ID, '' AS srno, CUSTOMER_ACNO, CompanyName,CompanyName,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, CUSTOMER_TEL, CUSTOMER_FAX,Customer_Type FROM ViewCustomerList where Cust_ID in (" & objSearch.searchstr & " ) Order by Customer_FirstName"
            FillGrid(str, grdCustomers, True, False)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the grid and loads every customer, with no TOP limit, ordered by first name. This
    ''' also becomes the query for later refreshes.
    ''' </summary>
    Private Sub showAll()
        IntializeGrids()
        str = "SELECT CUST_ID, '' AS srno, CUSTOMER_ACNO,CompanyName,CompanyName,CUSTOMER_ADDRESS, Customer_Town, Customer_County, CUSTOMER_POSTCODE, CUSTOMER_TEL, CUSTOMER_FAX,Customer_Type FROM ViewCustomerList Order by Customer_FirstName"
        FillGrid(str, grdCustomers, True, False)
    End Sub

    Private Sub grdCustomers_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCustomers.SelChange

        ' Runs only for a data row whose column 0 holds an ID. It passes the table name, that ID
        ' and the key column name to CheckPopUpNotesForCustomer.
        If grdCustomers.Row > 0 And Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then
            CheckPopUpNotesForCustomer("Customers", grdCustomers(grdCustomers.Row, 0), "Cust_Id")
        End If

    End Sub
    Private Sub grdCustomers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCustomers.Click

    End Sub

    ''' <summary>
    ''' Opens the details form in Add mode. Once the dialog closes, it reruns the current query so a
    ''' new customer appears if it matches the filter.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objCustomerDet As New frmCustomerDetails
        objCustomerDet.mode = "Add"
        objCustomerDet.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdCustomers, True, False)
        Exit Sub
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        ' Needs both a selection below the header and a non-empty ID in column 0 before opening
        ' the details form in Modify mode.
        If grdCustomers.RowSel > 0 And Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then
            Dim objCustomerDet As New frmCustomerDetails
            objCustomerDet.mode = "Modify"
            objCustomerDet.SelectedID = grdCustomers(grdCustomers.Row, 0)
            objCustomerDet.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdCustomers, True, False)
            Exit Sub
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as the Delete action: confirm, block the delete if sales or payment
    ''' records use the column-2 account value, then delete by the column-0 ID and reload.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If grdCustomers.RowSel > 0 Then
            If MsgBox(DeleteRecordText, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                If Len(grdCustomers(grdCustomers.Row, 0)) > 0 Then
                    Dim rsTemp As New Recordset
                    rsTemp.Open("Select Cust_Id from Sales_Mst where Cust_Id='" & FixQuotes(grdCustomers(grdCustomers.Row, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rsTemp.EOF Then
                        MsgBox("You cannot delete this record as some Customer records exists in sales", MsgBoxStyle.Information, AppTitle)
                        rsTemp.Close()
                        Exit Sub
                    End If
                    rsTemp.Close()
                    rsTemp.Open("Select Customer_AccNo from Sales_Payment_Master where Customer_AccNo='" & FixQuotes(grdCustomers(grdCustomers.Row, 2)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rsTemp.EOF Then
                        MsgBox("You cannot delete this record as some Customer Transactions Exists", MsgBoxStyle.Information, AppTitle)
                        rsTemp.Close()
                        Exit Sub
                    End If
                    rsTemp.Close()
                    Conn.Execute("Delete from Customers where Cust_ID=" & grdCustomers(grdCustomers.Row, 0) & "")
                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                    IntializeGrids()
                    FillGrid(str, grdCustomers, True, False)
                Else
                    MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        Else
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Clears any search filter by switching to the full list.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        showAll()
    End Sub

    ''' <summary>
    ''' Replaces the listing with search results only when the dialog returns a non-empty ID list.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        showSearch()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Asks with CloseText before closing. Answering No keeps the form open.
        If MsgBox(CloseText, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fits the form to the main screen again each time it gains focus.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(sender As System.Object, e As System.EventArgs) Handles Me.Enter
        resizerefresh()
    End Sub
    ''' <summary>
    ''' Puts the form below Panel1 of the main screen and makes it match the panel's width. Its
    ''' height is what remains of the main screen: with a screen height of 900, a panel height of
    ''' 100 and an AdminMenuHeight of 30, the form is 770 high. KeyPreview lets the form see key
    ''' presses before its controls do.
    ''' </summary>
    Private Sub resizerefresh()

        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width

        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight

        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left

        ' ResizeGrids runs after NetResize1.Refresh, so its fractions use the grid width as it
        ' stands at that point.
        NetResize1.Refresh()
        ResizeGrids()

    End Sub

    ''' <summary>
    ''' Reapplies the layout widths for columns 1 to 9 only, so columns 10 and 11 keep the widths
    ''' set in IntializeGrids. The visible columns 1, 2, 3, 5, 6, 8 and 9 together take 0.7625 of
    ''' the grid width.
    ''' </summary>
    Public Sub ResizeGrids()
        grdCustomers.Cols(1).Width = 0.0625 * grdCustomers.Width
        grdCustomers.Cols(2).Width = 0.0875 * grdCustomers.Width
        grdCustomers.Cols(3).Width = 0.15625 * grdCustomers.Width
        ' Keeps the hidden Company Name column at zero width after a resize.
        grdCustomers.Cols(4).Width = 0
        grdCustomers.Cols(5).Width = 0.1875 * grdCustomers.Width
        grdCustomers.Cols(6).Width = 0.09375 * grdCustomers.Width
        grdCustomers.Cols(7).Width = 0.09375 * grdCustomers.Width
        grdCustomers.Cols(8).Width = 0.0875 * grdCustomers.Width
        grdCustomers.Cols(9).Width = 0.0875 * grdCustomers.Width
    End Sub
End Class
