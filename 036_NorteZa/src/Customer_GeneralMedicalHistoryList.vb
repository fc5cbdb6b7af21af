' Edits the CustomerMedicalHistoryList table through a flex grid whose columns are MedicalID (0),
' a serial number (1), MedicalReason (2), Notes (3) and Modified (4). Load fills the grid, and
' editing a reason on the last row appends a fresh blank row, so there is normally an entry row at
' the bottom. Save inserts rows that have no MedicalID and rewrites rows that have one, then
' reloads the grid. The Delete key removes a row, removing it from the database too when it is
' stored. Database access uses the shared Conn connection and the FillGrid and FetchRs helpers.
Imports System.Windows.Forms
Imports ADODB
Public Class Customer_GeneralMedicalHistoryList
    Dim Mode As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockMovementReasonList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without a defined branch code the grid is left unfilled.
        If GetBranchCodeDefined() = False Then
            Exit Sub
        End If
        FillTitlesList()
        ' When the first row is the blank entry row with no MedicalID, the list is empty. Mode only
        ' decides which message Save shows.
        If Len(grdTitlesList.Item(grdTitlesList.Rows.Fixed, 0)) = 0 Then
            Mode = "Add"
        Else
            Mode = "Modify"
        End If
        Dim i As Integer
        ' Renumbers the serial column from the first non-fixed row, so with one fixed row the rows
        ' read 1, 2, 3 and so on.
        For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
            grdTitlesList.Item(i, 1) = i
        Next
    End Sub
    Private Sub FillTitlesList()
        ' Cutting the grid back to the header plus one row clears rows left from an earlier load
        ' before it is refilled.
        grdTitlesList.Rows.Count = 2
        FillGrid("Select MedicalID,'' as SrNo,MedicalReason,Notes,'' as Modified from CustomerMedicalHistoryList ", grdTitlesList, True, False)
        ' When the last loaded row holds a reason, a blank entry row is added. For example, three
        ' stored reasons fill rows 1 to 3, and row 4 is added empty.
        If Len(grdTitlesList.Item(grdTitlesList.Rows.Count - 1, 2)) > 0 Then
            grdTitlesList.Rows.Add()
            Dim i As Integer
            For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                grdTitlesList.Item(i, 1) = i
            Next
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim rs As New Recordset
        Dim rs1 As New Recordset
        Try
            rs.Open("Select * from CustomerMedicalHistoryList", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Dim i As Integer
            ' Starts at row 1, which assumes a single fixed header row. A row with an empty ID is
            ' new and is inserted only if it has a reason, so the blank entry row is skipped.
            ' Every row with an ID is rewritten, even if it was not edited.
            For i = 1 To grdTitlesList.Rows.Count - 1
                If Len(grdTitlesList.Item(i, 0)) = 0 Then
                    If Len(grdTitlesList.Item(i, 2)) > 0 Then
                        rs.AddNew()
                        rs("MedicalReason").Value = grdTitlesList.Item(i, 2)
                        rs("Notes").Value = grdTitlesList.Item(i, 3)
                        rs("Br_Code").Value = gBranchCode
                        rs.Update()
                    End If
                Else
                    rs1.Open("Select * from CustomerMedicalHistoryList where MedicalID=" & CLng(grdTitlesList.Item(i, 0)), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    rs1("MedicalReason").Value = grdTitlesList.Item(i, 2)
                    rs1("Notes").Value = grdTitlesList.Item(i, 3)
                    rs1("Br_Code").Value = gBranchCode
                    rs1.Update()
                    rs1.Close()
                End If
               
            Next
            rs.Close()
            If Mode = "Add" Then
                MsgBox(RecordAdded, MsgBoxStyle.Information, AppTitle)
            Else
                MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
            End If

            ' Reloading gives newly inserted rows their database-generated MedicalIDs.
            FillTitlesList()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
            FillTitlesList()
        Finally
            CloseRecordset(rs1)
            CloseRecordset(rs)
        End Try
    End Sub

   
    Private Sub grdTitlesList_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdTitlesList.KeyUp
        If e.KeyValue = Keys.Delete Then
            If grdTitlesList.Row >= 1 Then
                If grdTitlesList.Row <> grdTitlesList.Rows.Count Then
                    ' The trailing blank row with no ID cannot be deleted, which keeps the entry
                    ' row in place.
                    If Len(grdTitlesList.Item(grdTitlesList.Row, 0)) = 0 And grdTitlesList.Row + 1 = grdTitlesList.Rows.Count Then

                        Exit Sub
                    End If
                    ' A positive ID marks a stored row. Any other row exists only in the grid and
                    ' is simply removed.
                    If grdTitlesList.Item(grdTitlesList.Row, 0) > 0 Then
                        If MsgBox("Are you sure you want to delete the record Permanently", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, AppTitle) = MsgBoxResult.Yes Then
                            Dim rs As Recordset
                            rs = New Recordset
                            ' Deletion is refused while a customer link has this reason checked
                            ' and carries notes.
                            rs = FetchRs("Select Customer_MedicalID from Customer_MedicalHistory_Link where MedicalID=" & CLng(grdTitlesList.Item(grdTitlesList.Row, 0)) & " and Medical_Checked=1 and Notes is not null")
                            If rs.EOF = False Then
                                MsgBox("Cannot delete the Medical Reason as it has been linked to the customers", MsgBoxStyle.Information, AppTitle)
                                rs.Close()
                                Exit Sub
                            End If
                            rs.Close()
                            Conn.Execute("Delete from CustomerMedicalHistoryList where MedicalID=" & CLng(grdTitlesList.Item(grdTitlesList.Row, 0)))
                            grdTitlesList.RemoveItem(grdTitlesList.Row)
                        End If
                    Else
                        grdTitlesList.RemoveItem(grdTitlesList.Row)
                    End If
                    Dim i As Integer
                    ' Serial numbers are recomputed so they stay contiguous after a row is
                    ' removed.
                    For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                        grdTitlesList.Item(i, 1) = i
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub grdTitlesList_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdTitlesList.AfterEdit
        If Len(grdTitlesList.Item(e.Row, 2)) > 0 Then
            ' Only an edit on the last row adds a new blank entry row.
            If e.Row + 1 = grdTitlesList.Rows.Count Then
                grdTitlesList.Rows.Add()
                Dim i As Integer
                For i = grdTitlesList.Rows.Fixed To grdTitlesList.Rows.Count - 1
                    grdTitlesList.Item(i, 1) = i
                Next
            End If
        End If

    End Sub

End Class
