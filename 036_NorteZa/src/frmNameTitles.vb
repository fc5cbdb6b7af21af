' Maintains the list of name titles in Titles_Master through a grid edited in place. The query
' puts Title_Id in column 0, a row number in column 1, the editable name in column 2 and the name
' as loaded in column 3. A blank last row is kept for typing a new title, and AfterEdit adds
' another once it is filled. Save inserts rows without an id and updates rows whose name changed.
' The Delete key removes rows, and rows that have an id are also deleted from the table.
Imports C1.Win.C1FlexGrid
Imports ADODB

Public Class frmNameTitles
    Dim Mode As String

    Private Sub frmNameTitles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not GetBranchCodeDefined() Then Exit Sub
        SetFormColors(Me)
        Call FillTitlesList()
        ' Mode is "Add" only when the grid holds just one row after filling, and it only chooses
        ' which message Save shows.
        If grdTitlesList.Rows.Count = 1 Then
            Mode = "Add"
        Else
            Mode = "Modify"
        End If

    End Sub

    Private Sub FillTitlesList()
        ' The grid is reset to the header plus one row before FillGrid loads the titles.
        grdTitlesList.Rows.Count = 2
        FillGrid("Select Title_Id,'' as SrNo,Title_Name,Title_Name from Titles_Master ", grdTitlesList, True, False)
        ' A blank row is added only when the last row has a name. Column 1 is then renumbered; for
        ' example, with one fixed row and three titles, a fourth row is added and the rows are
        ' numbered 1 to 4.
        If Len(grdTitlesList(grdTitlesList.Rows.Count - 1, 2)) > 0 Then
            Dim i As Integer
            grdTitlesList.Rows.Add()
            For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                grdTitlesList(i, 1) = i

            Next
        End If
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim rsTitlesList As New ADODB.Recordset
        Dim rsTitles As New ADODB.Recordset
        Try

            cmdSave.Focus()
            rsTitlesList.Open("Select * from Titles_Master", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Dim i As Integer
            ' The loop starts at 1, so it expects exactly one fixed row.
            For i = 1 To grdTitlesList.Rows.Count - 1
                ' A row with no Title_Id is new. A new row with a blank name, such as the trailing
                ' entry row, is skipped.
                If Len(grdTitlesList(i, 0)) = 0 Then
                    If Len(grdTitlesList(i, 2)) > 0 Then
                        rsTitlesList.AddNew()
                        rsTitlesList.Fields("Title_Name").Value = grdTitlesList(i, 2)
                        rsTitlesList.Fields("Br_Code").Value = gBranchCode
                        rsTitlesList.Update()
                    End If
                Else
                    ' Only names that differ from column 3 are reopened and written, and Br_Code
                    ' is set to the current branch.
                    If grdTitlesList(i, 2) <> grdTitlesList(i, 3) Then
                        rsTitles.Open("Select * from Titles_Master where Title_Id=" & CLng(grdTitlesList(i, 0)), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                        rsTitles.Fields("Title_Name").Value = grdTitlesList(i, 2)
                        rsTitles.Fields("Br_Code").Value = gBranchCode
                        rsTitles.Update()
                        rsTitles.Close()
                    End If
                End If
            Next
            rsTitlesList.Close()
                If Mode = "Add" Then
                    MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
                Else
                    MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)

                End If
            ' Reloading gives new rows their ids and resets column 3. Without it, the next save
            ' would insert the same rows again.
            Call FillTitlesList()

        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            CloseRecordset(rsTitles)
            CloseRecordset(rsTitlesList)
        End Try
    End Sub
    Private Sub grdTitlesList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTitlesList.KeyUp
        If e.KeyValue = Keys.Delete Then
            If grdTitlesList.Row >= 1 Then
                If grdTitlesList.Row <> grdTitlesList.Rows.Count Then
                    ' The blank trailing entry row cannot be deleted.
                    If Len(grdTitlesList(grdTitlesList.Row, 0)) = 0 And grdTitlesList.Row + 1 = grdTitlesList.Rows.Count Then
                        Exit Sub
                    Else
                        Dim i As Integer
                        ' A row with an id is deleted from the table at once, only after the user
                        ' confirms. A row without an id is only removed from the grid.
                        If grdTitlesList(grdTitlesList.Row, 0) > 0 Then
                            If MsgBox("Are you sure you want to delete the record Permanently", MsgBoxStyle.YesNo + MsgBoxStyle.Information, AppTitle) = MsgBoxResult.Yes Then
                                Conn.Execute("Delete from Titles_Master where Title_Id=" & CLng(grdTitlesList(grdTitlesList.Row, 0)))
                                grdTitlesList.RemoveItem(grdTitlesList.Row)

                            End If
                        Else
                            grdTitlesList.RemoveItem(grdTitlesList.Row)

                        End If
                        For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                            grdTitlesList(i, 1) = i
                        Next
                    End If
                End If
            End If
            End If
    End Sub
    Private Sub grdTitlesList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdTitlesList.AfterEdit
        If Len(grdTitlesList(e.Row, 2)) > 0 Then
            ' A new entry row is added only after editing the last row.
            If e.Row + 1 = grdTitlesList.Rows.Count Then
                Dim i As Integer
                grdTitlesList.Rows.Add()
                For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                    grdTitlesList(i, 1) = i
                Next
            End If

        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmEmployeesList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
            Call resizerefresh()
    End Sub
    ''' <summary>
    ''' The form is placed in the area below the main screen's panel, and then the grid columns are
    ''' sized.
    ''' </summary>
    Private Sub resizerefresh()
        KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        Call ResizeGrids()

    End Sub



    Private Sub ResizeGrids()
        ' Widths follow the grid width; for example, a grid 1000 wide gets column 1 at 100 and
        ' column 2 at 220.
        grdTitlesList.Cols(1).Width = 0.1 * grdTitlesList.Width
        grdTitlesList.Cols(2).Width = 0.22 * grdTitlesList.Width
    End Sub
End Class
