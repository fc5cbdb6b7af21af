' Lists goods return records from GoodsReturn_Mst that are not marked deleted, newest first and at
' most 5000, and lets the user add, modify, soft-delete, print and search them. Buttons, the
' toolbar and the Print path all pass an action string to frmPurchaseOrderList, which opens
' frmGoodsReturn modally and then reloads the grid from the stored default query. Searches rebuild
' a query from tempstr plus the chosen filters. The form sizes itself to the main screen's panel
' and clears the global NewgrnreturnList reference when it closes.
Imports System.Windows.Forms.ScrollBar
Imports System.ComponentModel
Imports System.Math

Public Class frmGoodsReturnList
    ''' <summary>
    ''' Default load query with its ordering; every reload after add, modify or delete reruns it, so
    ''' an earlier search filter is dropped.
    ''' </summary>
    Dim str As String
    ''' <summary>
    ''' Same query without Order By, so cmdSearch can append further " and ..." conditions to its
    ''' where clause before adding its own ordering.
    ''' </summary>
    Dim tempstr As String
    Private Sub frmPurchaseOderList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        ' Two rows are the header plus one blank row before filling.
        grdPurchaseOrderList.Rows.Count = 2
        ' REFUND_ORDER_CODE is selected twice: the code reads the record key from grid column 0
        ' for Modify and Delete and from column 2 for printing, while the empty Srno column 1 is
        ' numbered by the loop below.
        str = "Select Top 5000 REFUND_ORDER_CODE,'' As Srno,REFUND_ORDER_CODE,REFUND_DATE,STATUS,SUPPLIER_CODE,(Select Supplier_Name From Supplier_Details Where Supplier_Code= GoodsReturn_Mst.SUPPLIER_CODE),Br_Code From GoodsReturn_Mst where Is_Deleted='N' Order By REFUND_DATE desc"
        tempstr = "Select Top 5000 REFUND_ORDER_CODE,'' As Srno,REFUND_ORDER_CODE,REFUND_DATE,STATUS,SUPPLIER_CODE,(Select Supplier_Name From Supplier_Details Where Supplier_Code= GoodsReturn_Mst.SUPPLIER_CODE),Br_Code From GoodsReturn_Mst where Is_Deleted='N' "
        FillGrid(str, grdPurchaseOrderList, True, False)
        ' Numbering starts at row 1 because row 0 is the header; three records give rows 1 to 3
        ' the numbers 1, 2 and 3.
        For Row As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(Row, 1) = Row
        Next
        ' The multicurrency print menu stays hidden unless gMultiCurrency is set.
        If gMultiCurrency = True Then
            MenuItem3.Visible = True
        End If
        IntialiseSearch()
    End Sub
    Private Sub IntialiseSearch()
        ' Dates only filter a search when their pickers are checked, because cmdSearch tests
        ' Checked.
        dtpPurchaseFromDate.Value = Today.Date
        dtpPurchaseToDate.Value = Today.Date
        txtOrderRef.Text = ""
        ' Entries take the form "code-name", and cmdSearch splits on "-" to get the code back.
        FillCombo(cmbSupplierList, "Select distinct(Supplier_Code) + '-' + Supplier_Name as Supplier FROM Supplier_Details where Is_Deleted='N' ORDER BY Supplier")
        ' No selection and empty text mean no supplier filter on the next search.
        cmbSupplierList.SelectedIndex = -1
        cmbSupplierList.Text = ""
    End Sub
    ''' <summary>
    ''' Maps the toolbar button Tag onto the action strings; only this path asks for confirmation
    ''' before Close, while btnClose closes at once.
    ''' </summary>
    Private Sub tlbListHeader_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        Select Case e.Button.Tag
            Case "Add"
                frmPurchaseOrderList("Add")
            Case "Delete"
                frmPurchaseOrderList("Delete")
            Case "Modify"
                frmPurchaseOrderList("Modify")
            Case "Close"
                If MsgBox(CloseText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                    frmPurchaseOrderList("Close")
                End If
            Case "Print"
                frmPurchaseOrderList("Print")
        End Select
    End Sub
    ''' <summary>
    ''' Resets to the header plus one added row and numbers it: Rows.Count becomes 1, then 2 after
    ''' Add, and row 1 gets 1.
    ''' </summary>
    Private Sub IntializeGrids()
        grdPurchaseOrderList.Rows.Count = 1
        grdPurchaseOrderList.Rows.Add()
        For cnt As Integer = 1 To grdPurchaseOrderList.Rows.Count - 1
            grdPurchaseOrderList.Item(cnt, 1) = cnt
        Next
    End Sub
    ''' <summary>
    ''' Central dispatcher for every action; each branch that changes data or opens the editor ends
    ''' by reinitialising and refilling the grid from str.
    ''' </summary>
    Private Sub frmPurchaseOrderList(ByVal Action As String)
        Dim rsClient As New ADODB.Recordset

        ' ShowDialog is modal, so the reload only runs after the edit form closes and picks up its
        ' changes.
        If Action = "Add" Then
            Dim formtemp As New frmGoodsReturn
            formtemp.Mode = "Add"
            formtemp.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdPurchaseOrderList, True, False)

        ElseIf Action = "Modify" And Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
            If grdPurchaseOrderList.RowSel > 0 Then
                ' Both branches are identical and open frmGoodsReturn in Modify mode with the
                ' column 0 key.
                If gMultiCurrency Then
                    Dim graftemp As New frmGoodsReturn
                    graftemp.Mode = "Modify"
                    graftemp.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                    graftemp.ShowDialog()

                Else
                    Dim graftemp As New frmGoodsReturn
                    graftemp.Mode = "Modify"
                    graftemp.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                    graftemp.ShowDialog()
                End If
                IntializeGrids()
                FillGrid(str, grdPurchaseOrderList, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Delete" Then
            ' RowSel greater than 0 rules out the header row.
            If grdPurchaseOrderList.RowSel > 0 Then
                If MsgBox(DeleteRecordText, MsgBoxStyle.Question + MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                    If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) > 0 Then
                        ' Soft delete: the row stays in the table with Is_Deleted='Y' and the user
                        ' stamped on it, and the load query's Is_Deleted='N' filter hides it after
                        ' the reload.
                        ExcuteQry_SqlConn_Scalar("Update GoodsReturn_Mst set Is_Deleted='Y',DELETED_BY='" & gUserID & "',ModifiedBy='" & gUserID & "', ModifiedDateTime=getdate() where REFUND_ORDER_CODE='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)) & "'")
                        MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                        IntializeGrids()
                        FillGrid(str, grdPurchaseOrderList, True, False)
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Close" Then
            ' The Closing handler clears the same global as well, so it is cleared however the
            ' form closes.
            NewgrnreturnList = Nothing
            Me.Close()
        ElseIf Action = "Print" Then
            ' Reuses the MenuItem1 handler, which does not use its sender or event arguments.
            MenuItem1_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Same as Modify but skips the check for an empty key in column 0.
    ''' </summary>
    Private Sub grdPurchaseOrderList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdPurchaseOrderList.DoubleClick
        If grdPurchaseOrderList.RowSel > 0 Then
            If gMultiCurrency Then
                Dim graftemp As New frmGoodsReturn
                graftemp.Mode = "Modify"
                graftemp.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                graftemp.ShowDialog()
            Else
                Dim graftemp As New frmGoodsReturn
                graftemp.Mode = "Modify"
                graftemp.SelectedID = grdPurchaseOrderList.Item(grdPurchaseOrderList.Row, 0)
                graftemp.ShowDialog()
            End If
            IntializeGrids()
            FillGrid(str, grdPurchaseOrderList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub
    Private Sub frmPurchaseOderList_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        NewgrnreturnList = Nothing
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Reads the code from column 2 of the selected row, and a blank code exits before any
        ' report is built.
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        If grdPurchaseOrderList.RowSel > 0 Then
            ' The report query is limited to the single selected refund code.
            DisplayReportwithSubReport("Select * from View_rptGoodsReturnOrders where REFUND_ORDER_CODE='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) & "'", "..\crptPurchaseReturnOrders.rpt", "BranchDetails", "Select * from Branch_Information", "", "", "", 60, False, "", "", "")
        End If
    End Sub
    ''' <summary>
    ''' Same as MenuItem1 but with a different report file and subreport name.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        If grdPurchaseOrderList.RowSel > 0 Then
            If grdPurchaseOrderList.RowSel > 0 Then
                DisplayReportwithSubReport("Select * from View_rptGoodsReturnOrders where REFUND_ORDER_CODE='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) & "'", "..\crptInternalPurchaseOrder.rpt", "subreport1", "Select * from Branch_Information", "", "", "", 60, False, "", "", "")
            End If
        End If
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If Len(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) = 0 Then Exit Sub
        If grdPurchaseOrderList.RowSel > 0 Then
            If grdPurchaseOrderList.RowSel > 0 Then
                ' Queries View_rptPurchaseOrders by Pur_Order_Code and adds an ORDER BY only when
                ' POReport_Sorting is non-empty.
                DisplayReportwithSubReport("Select * from View_rptPurchaseOrders where Pur_Order_Code='" & FixQuotes(grdPurchaseOrderList.Item(grdPurchaseOrderList.RowSel, 2)) & "' " & IIf(POReport_Sorting <> "", " ORDER BY " & POReport_Sorting, ""), "..\crptInternalPurchaseOrder_Multicurrency.rpt", "subreport1", "Select * from Branch_Information", "", "", "", 60, False, "", "", "")
            End If
        End If
    End Sub
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        ' This local str shadows the field, so a search never replaces the default query used by
        ' later reloads.
        Dim str As String
        Try
            ' Setting the count to 1 and then 2 drops the old rows and leaves one blank data row.
            grdPurchaseOrderList.Rows.Count = 1

            grdPurchaseOrderList.Rows.Count = 2
            str = tempstr
            If dtpPurchaseFromDate.Checked = True Then
                str = str & " and Order_Date>='" & FormatDate(dtpPurchaseFromDate.Value) & "'"
            End If
            If dtpPurchaseToDate.Checked = True Then
                ' Adds a day and uses a strict less-than, so the whole To day is included: To =
                ' 10th gives < 11th, which keeps times on the 10th.
                str = str & " and Order_Date<'" & FormatDate(DateAdd(DateInterval.Day, 1, dtpPurchaseToDate.Value)) & "'"
            End If
            If txtOrderRef.Text <> "" Then
                ' Wildcards on both sides give a substring match.
                str = str & " and PUR_ORDER_CODE like '%" & FixQuotes(txtOrderRef.Text) & "%'"
            End If
            If cmbSupplierList.Text <> "" Then
                Dim strArr
                ' "S001-Name" gives strArr(0) = "S001"; only the text before the first dash is
                ' used.
                strArr = Split(cmbSupplierList.Text, "-")
                str = str & " and SUPPLIER_CODE='" & FixQuotes(strArr(0)) & "'"
            End If


            ' Ordering is appended last because every condition must stay inside the where clause.
            str = str & " Order By Order_Date desc"

            FillGrid(str, grdPurchaseOrderList, True, False)
        Catch ex As Exception
            ' Any failure is shown as a message and the grid stays cleared.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        IntialiseSearch()
    End Sub
    Private Sub txtOrderRef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderRef.TextChanged
    End Sub
    Private Sub txtOrderRef_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOrderRef.KeyPress
        ' Character 13 is Enter, so pressing it runs the same search as the button.
        If Asc(e.KeyChar) = 13 Then cmdSearch_Click(Me, e)
    End Sub
    Private Sub grdPurchaseOrderList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles grdPurchaseOrderList.Click
    End Sub
    ''' <summary>
    ''' One handler serves five buttons and dispatches on the control Name, so renaming a button
    ''' silently drops its action.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, btnModify.Click, btnDelete.Click, btnPrintlabel.Click, btnClose.Click
        Dim btn As Button = CType(sender, Button)

        Select Case btn.Name
            Case "btnAdd"
                frmPurchaseOrderList("Add")
            Case "btnModify"
                frmPurchaseOrderList("Modify")
            Case "btnDelete"
                frmPurchaseOrderList("Delete")
            Case "btnPrintlabel"
                frmPurchaseOrderList("Print")
            Case "btnClose"
                frmPurchaseOrderList("Close")
        End Select
    End Sub
    Private Sub ResizeGrids()
        ' Fractions for columns 1 to 6 add up to 1.0 of the grid width, and column 0 is not sized
        ' here.
        grdPurchaseOrderList.Cols(1).Width = 0.05 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(2).Width = 0.25 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(3).Width = 0.1 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(4).Width = 0.1 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(5).Width = 0.2 * grdPurchaseOrderList.Width
        grdPurchaseOrderList.Cols(6).Width = 0.3 * grdPurchaseOrderList.Width
    End Sub
    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' Refits the form each time it gains focus.
        resizerefresh()
    End Sub
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        ' Height is the main screen minus its panel and AdminMenuHeight, and Top places the form
        ' just below the panel.
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        ' NetResize1 is refreshed before the grid widths are recomputed from the new size.
        NetResize1.Refresh()
        ResizeGrids()

    End Sub
End Class
