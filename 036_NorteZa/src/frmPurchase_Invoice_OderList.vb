' Lists purchase invoice records in a grid and opens entry, view and search dialogs from it. The
' Load handler stores the list query in the str field, fills the grid, and writes serial numbers
' into column 1. Each dialog that can change data is followed by IntializeGrids and then FillGrid
' with str, so the list reflects the change. Search swaps the list for the single record the user
' chose. Column 0 of the grid is read as the record key, matching PurchaseRefID as the first
' selected column.
Imports ADODB
Public Class frmPurchase_Invoice_OderList
    ''' <summary>
    ''' List query shared by Load and every post-dialog refresh, so it must be set in Load before
    ''' any button can be used.
    ''' </summary>
    Dim str As String
    Private Sub frmPurchaseOderList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Header row plus one data row, so the grid starts non-empty before FillGrid runs.
        grdPurchaseOrderList.Rows.Count = 2
        ' Capped at 5000 rows with the newest CreatedDateTime first; the empty SrNo column is
        ' filled by the loop below.
        str = "SELECT top 5000 PurchaseRefID,'' as SrNo,Purchase_Inv_Entry_Master.Supp_InvoiceRef, Internal_PurchaseRef,InvoicedDate, CreatedDateTime, SUPPLIER_CODE,(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as SuppName,PurchaseType FROM  Purchase_Inv_Entry_Master  Order By CreatedDateTime desc"

        Dim i As Integer
        FillGrid(str, grdPurchaseOrderList, True, False)

        ' Numbers each data row from 1, skipping header row 0; for 3 loaded records the serials
        ' are 1, 2 and 3.
        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(i, 1) = i
        Next
    End Sub

    ''' <summary>
    ''' Routes a toolbar click by the button's Tag to the matching action in frmPurchaseOrderList;
    ''' Close runs only after the user answers Yes.
    ''' </summary>
    Private Sub tlbListHeader_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        If e.Button.Tag = "Add" Then
            frmPurchaseOrderList("Add")

        ElseIf e.Button.Tag = "View" Then

            frmPurchaseOrderList("View")


        ElseIf e.Button.Tag = "Modify" Then
            frmPurchaseOrderList("Modify")


        ElseIf e.Button.Tag = "Search" Then
            frmPurchaseOrderList("Search")


        ElseIf e.Button.Tag = "Close" Then
            If MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                frmPurchaseOrderList("Close")
                Exit Sub
            End If
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Cuts the grid back to its header, then adds one blank row, which gets serial 1 before the
    ''' next FillGrid.
    ''' </summary>
    Private Sub IntializeGrids()
        grdPurchaseOrderList.Rows.Count = 1
        grdPurchaseOrderList.Rows.Add()
        Dim i As Integer

        For i = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(i, 1) = i
        Next
    End Sub
    ''' <summary>
    ''' Action dispatcher for Add, View, Search and Close; any other action string, or View with an
    ''' empty key cell, falls through and does nothing.
    ''' </summary>
    Private Sub frmPurchaseOrderList(ByVal Action As String)
        Dim lngInternalPurchaseRef As Decimal
        Dim rs As New ADODB.Recordset
        ' Add opens a blank entry dialog modally, then reloads the list with the stored query.
        If Action = "Add" Then
            Dim frmPt As New frmPurchase_InvEntry
            frmPt.Mode = "Add"
            frmPt.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdPurchaseOrderList, True, False)
            Exit Sub
        End If
        ' The length check on the key cell and RowSel > 0 together keep the header row and empty
        ' rows from being opened.
        If Action = "View" And Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
            If grdPurchaseOrderList.RowSel > 0 Then
                If grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0) Is Nothing Then Exit Sub
                Dim frmPt As New frmPurchase_InvEntry
                frmPt.Mode = "View"
                frmPt.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                frmPt.ShowDialog()
                IntializeGrids()
                FillGrid(str, grdPurchaseOrderList, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Search" Then
            ' The search dialog receives a query for its filter choices and a query for its result
            ' list, and hands back the chosen key through SelectedID.
            Dim nwinfrm As frmSearchList
            Dim strCombo, strSearch As String
            strCombo = "Select Internal_PurchaseRef as [Internal Purchase Reference],Supplier_Code as [Supplier Code],Supp_InvoiceRef as [Supplier Invoice Ref],PurchaseType as [Purchase Type],InvoicedDate as [Invoiced Date] from Purchase_Inv_Entry_Master "
            strSearch = "Select PurchaseRefID as [SupplierRef],''  as [Sr.No],Internal_PurchaseRef as [Internal Purchase Ref],Supplier_Code as [Supplier Code],(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as [Supplier Name],Supp_InvoiceRef as [Supplier Invoice Ref],PurchaseType,InvoicedDate from Purchase_Inv_Entry_Master "
            nwinfrm = New frmSearchList
            nwinfrm.ComboQuery = strCombo
            nwinfrm.TableLink1 = "Purchase_Invoice"
            nwinfrm.SearchQuery = strSearch
            nwinfrm.DisplayColumn = 2
            nwinfrm.NewButtonDisplay = False
            nwinfrm.NewButtonForm = "Purchase Orders"
            nwinfrm.WhereExists = False
            nwinfrm.ShowDialog()
            ' Same columns as str but with no TOP or ORDER BY; a WHERE on the chosen key is
            ' appended below.
            strCombo = "SELECT top 5000 PurchaseRefID,'' as SrNo,Supp_InvoiceRef, Internal_PurchaseRef,InvoicedDate, CreatedDateTime, SUPPLIER_CODE,(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as SuppName,PurchaseType FROM  Purchase_Inv_Entry_Master "
            ' An empty SelectedID leaves the current list untouched.
            If Len(nwinfrm.SelectedID) > 0 Then
                ' Setting the count to 1 and then 2 drops every data row and leaves one blank row
                ' for the single matching record; the list stays filtered until another action
                ' reloads it with str.
                grdPurchaseOrderList.Rows.Count = 1
                grdPurchaseOrderList.Rows.Count = 2
                FillGrid(strCombo & " where PurchaseRefID='" & FixQuotes(nwinfrm.SelectedID) & "'", grdPurchaseOrderList, True, False)
            End If
        ElseIf Action = "Close" Then
            Me.Close()
            Exit Sub

        End If
    End Sub


    ''' <summary>
    ''' Opens the double-clicked row read-only, the same way as the View action.
    ''' </summary>
    Private Sub grdPurchaseOrderList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.DoubleClick
        If grdPurchaseOrderList.RowSel > 0 Then
            Dim frmPt As New frmPurchase_InvEntry
            frmPt.Mode = "View"
            frmPt.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
            ' SelectedID is already assigned, but the dialog opens only when the key cell holds a
            ' value.
            If grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0) Is Nothing Then Exit Sub
            frmPt.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdPurchaseOrderList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub frmPurchaseOderList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clears the global NewPurchaseInvList reference on every close path, both the button and
        ' the toolbar action.
        NewPurchaseInvList = Nothing
    End Sub

    Private Sub grdPurchaseOrderList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPurchaseOrderList.Click

    End Sub

    ''' <summary>
    ''' Same flow as the Add action: a modal entry dialog, then a full reload.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmPt As New frmPurchase_InvEntry
        frmPt.Mode = "Add"
        frmPt.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdPurchaseOrderList, True, False)
    End Sub

    ''' <summary>
    ''' Same checks and reload as the View action, reached from the button rather than the toolbar.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If grdPurchaseOrderList.RowSel > 0 Then
            If grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0) Is Nothing Then Exit Sub

            Dim frmPt As New frmPurchase_InvEntry
            frmPt.Mode = "View"
            frmPt.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
            frmPt.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdPurchaseOrderList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the Search action in frmPurchaseOrderList, run directly from the button.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim nwinfrm As frmSearchList
        Dim strCombo, strSearch As String
        strCombo = "Select Internal_PurchaseRef as [Internal Purchase Reference],Supplier_Code as [Supplier Code],Supp_InvoiceRef as [Supplier Invoice Ref],PurchaseType as [Purchase Type],InvoicedDate as [Invoiced Date] from Purchase_Inv_Entry_Master "
        strSearch = "Select PurchaseRefID as [SupplierRef],''  as [Sr.No],Internal_PurchaseRef as [Internal Purchase Ref],Supplier_Code as [Supplier Code],(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as [Supplier Name],Supp_InvoiceRef as [Supplier Invoice Ref],PurchaseType,InvoicedDate from Purchase_Inv_Entry_Master "
        nwinfrm = New frmSearchList
        nwinfrm.ComboQuery = strCombo
        nwinfrm.TableLink1 = "Purchase_Invoice"
        nwinfrm.SearchQuery = strSearch
        nwinfrm.DisplayColumn = 2
        nwinfrm.NewButtonDisplay = False
        nwinfrm.NewButtonForm = "Purchase Orders"
        nwinfrm.WhereExists = False
        nwinfrm.ShowDialog()
        strCombo = "SELECT top 5000 PurchaseRefID,'' as SrNo,Supp_InvoiceRef, Internal_PurchaseRef,InvoicedDate, CreatedDateTime, SUPPLIER_CODE,(Select Supplier_Name from Supplier_Details where Supplier_Details.Supplier_Code=Purchase_Inv_Entry_Master.Supplier_Code) as SuppName,PurchaseType FROM  Purchase_Inv_Entry_Master "
        If Len(nwinfrm.SelectedID) > 0 Then
            grdPurchaseOrderList.Rows.Count = 1
            grdPurchaseOrderList.Rows.Count = 2
            FillGrid(strCombo & " where PurchaseRefID='" & FixQuotes(nwinfrm.SelectedID) & "'", grdPurchaseOrderList, True, False)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        If MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Re-fits the form each time it gains focus, so it follows the current size of the main
    ''' screen.
    ''' </summary>
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        resizerefresh()
    End Sub
    ''' <summary>
    ''' Places the form just below NewMainScreen.Panel1 at the panel's width; with a main height of
    ''' 800, a panel height of 100 and an AdminMenuHeight of 30, the form is 670 tall.
    ''' </summary>
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        ResizeGrids()
    End Sub
    ''' <summary>
    ''' Widths are fractions of the grid width, so a 1000-wide grid gives column 6 a width of 200;
    ''' columns 1 to 7 share 85 percent, and columns 0 and 8 keep their existing widths.
    ''' </summary>
    Public Sub ResizeGrids()
        grdPurchaseOrderList.Cols(1).Width = 0.05 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(2).Width = 0.15 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(3).Width = 0.1 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(4).Width = 0.1 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(5).Width = 0.15 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(6).Width = 0.2 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(7).Width = 0.1 * grdPurchaseOrderList.Width
    End Sub
End Class
