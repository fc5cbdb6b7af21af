' Lists customer compliment records from the CustomerComplimentList table in a grid and lets the
' user add, modify or delete them through either toolbar buttons or standalone buttons. The query
' built on load is kept in str and rerun through FillGrid after every dialog or delete, so the
' grid always shows the table after a change. Each refresh first calls IntializeGrids to reset the
' grid, then FillGrid. Adding and editing happen in a modal frmCustomerCompliment, and the
' selected row's column 0 value is handed to it as SelectedUnit.
Imports GCObsatia.MySharedFunctions
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmCustomerComplimentList
    ''' <summary>
    ''' Holds the list query, set once on load and reused by every refresh.
    ''' </summary>
    Dim str As String
    Private Sub frmUnitOfMeasureList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        prcSetColours(Me)
        IntializeGrids()
        ' ComplimentID comes first because the code reads column 0 as the record key, and SrNo is
        ' an empty placeholder column.
        str = "SELECT ComplimentID,'' as SrNo, ComplimentTitle,BirthDay FROM  CustomerComplimentList Order By ComplimentTitle"
        FillGrid(str, grdComplimentList, True, False)
    End Sub

    ''' <summary>
    ''' Shrinks the grid to two rows and numbers the non-fixed rows in column 1, so with one fixed
    ''' row only row 1 gets the number 1.
    ''' </summary>
    Private Sub IntializeGrids()
        grdComplimentList.Rows.Count = 2

        grdComplimentList.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        For i As Integer = grdComplimentList.Rows.Fixed To grdComplimentList.Rows.Count - 1
            grdComplimentList(i, 1) = i
        Next
    End Sub
    ''' <summary>
    ''' Dispatches on the button's Tag string, and a Tag matching none of the four values does
    ''' nothing.
    ''' </summary>
    Private Sub tlbListHeader_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbListHeader.ButtonClick
        If e.Button.Tag = "Add" Then
            frmUnitOfMeasureListNvgn("Add")
        ElseIf e.Button.Tag = "Delete" Then
            frmUnitOfMeasureListNvgn("Delete")
        ElseIf e.Button.Tag = "Modify" Then
            frmUnitOfMeasureListNvgn("Modify")
        ElseIf e.Button.Tag = "Close" Then

            If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                frmUnitOfMeasureListNvgn("Close")
            End If

        End If
    End Sub
    ''' <summary>
    ''' When Action is Modify but column 0 of the current row is empty, no branch matches, so
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub frmUnitOfMeasureListNvgn(ByVal Action As String)
        If Action = "Add" Then
            Dim objObject As New frmCustomerCompliment
            ' In Add the dialog gets the form's HeaderMode, while the double-click and Modify
            ' button paths pass the literal "Modify".
            objObject.Mode = Me.HeaderMode
            objObject.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdComplimentList, True, False)
        ElseIf Action = "Modify" And Len(grdComplimentList(grdComplimentList.Row, 0)) > 0 Then
            If grdComplimentList.RowSel > 0 Then
                Dim objObject As New frmCustomerCompliment
                objObject.Mode = Me.HeaderMode
                objObject.SelectedUnit = grdComplimentList(grdComplimentList.Row, 0)
                objObject.ShowDialog()
                ' The grid is rebuilt whether or not the dialog saved anything.
                IntializeGrids()
                FillGrid(str, grdComplimentList, True, False)
            Else
                MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Delete" Then
            If grdComplimentList.RowSel > 0 Then
                If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                    ' The key must be a positive number, so a row whose column 0 is not above zero
                    ' is refused as empty.
                    If grdComplimentList(grdComplimentList.Row, 0) > 0 Then
                        ' CLng turns the key into a number before it is joined into the SQL text.
                        ' After the delete, a message is shown and the grid is refreshed.
                        Conn.Execute("Delete from CustomerComplimentList where ComplimentID=" & CLng(grdComplimentList(grdComplimentList.Row, 0)))
                        MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                        IntializeGrids()
                        FillGrid(str, grdComplimentList, True, False)
                    Else
                        MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                    End If
                End If
            Else
                MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            End If
        ElseIf Action = "Close" Then
            Me.Close()
        End If
    End Sub
    Private Sub grdComplimentList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdComplimentList.DoubleClick
        ' Both conditions are required. A selection below row 1 or an empty key cell gives the
        ' select-a-row message instead of opening the dialog.
        If grdComplimentList.RowSel > 0 And Len(grdComplimentList(grdComplimentList.Row, 0)) > 0 Then
            Dim objObject As New frmCustomerCompliment
            objObject.Mode = "Modify"
            objObject.SelectedUnit = grdComplimentList(grdComplimentList.Row, 0)
            objObject.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdComplimentList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub
    Private Sub frmUnitOfMeasureList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs on every way the form closes (toolbar Close, Button3 or the window itself), so the
        ' shared reference is cleared each time.
        NewCustomerComplimentList = Nothing
    End Sub

    ''' <summary>
    ''' Does the same as the toolbar Add path: it opens the dialog in HeaderMode and then refreshes.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objObject As New frmCustomerCompliment
        objObject.Mode = Me.HeaderMode
        objObject.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdComplimentList, True, False)
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        If grdComplimentList.RowSel > 0 And Len(grdComplimentList(grdComplimentList.Row, 0)) > 0 Then
            Dim objObject As New frmCustomerCompliment
            objObject.Mode = "Modify"
            objObject.SelectedUnit = grdComplimentList(grdComplimentList.Row, 0)
            objObject.ShowDialog()
            IntializeGrids()
            FillGrid(str, grdComplimentList, True, False)
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the toolbar Delete path: a selection check, then confirmation, then the
    ''' positive-key guard, then the delete and refresh.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If grdComplimentList.RowSel > 0 Then
            If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
                If grdComplimentList(grdComplimentList.Row, 0) > 0 Then
                    Conn.Execute("Delete from CustomerComplimentList where ComplimentID=" & CLng(grdComplimentList(grdComplimentList.Row, 0)))
                    MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
                    IntializeGrids()
                    FillGrid(str, grdComplimentList, True, False)
                Else
                    MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
                End If
            End If
        Else
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = MsgBoxResult.Yes Then
            ' Close raises Closing, which clears NewCustomerComplimentList.
            Me.Close()
        End If
    End Sub
End Class
