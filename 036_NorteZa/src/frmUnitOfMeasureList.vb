Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid

''' <summary>
''' Lists the units of measure and opens frmUnitOfMeasure to add or modify one; a unit still used as a product unit of sale is not deleted.
''' </summary>
Public Class frmUnitOfMeasureList

    Dim str As String

    Private Sub frmUnitOfMeasureList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        IntializeGrids()
        str = "SELECT Unit_Id,'' as SrNo,Unit_Name,Description FROM Unit_Of_Measure where Is_Deleted='N' Order By Unit_Name"
        FillGrid(str, grdUnitOfMeasureList, True, False)
    End Sub

    Private Sub IntializeGrids()
        grdUnitOfMeasureList.Clear()
        grdUnitOfMeasureList.Cols.Count = 4
        grdUnitOfMeasureList.Rows.Count = 2
        grdUnitOfMeasureList.Cols(0).Visible = False
        grdUnitOfMeasureList.Cols(1).Caption = "Sr.No."
        grdUnitOfMeasureList.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        grdUnitOfMeasureList(1, 1) = 1
        grdUnitOfMeasureList.Cols(2).Caption = "Unit"
        grdUnitOfMeasureList.Cols(3).Caption = "Description"
    End Sub

    Private Sub OpenEditor(ByVal Mode As String, ByVal SelectedCode As String)
        Dim frm As New frmUnitOfMeasure
        frm.Mode = Mode
        frm.SelectedUnit = SelectedCode
        frm.ShowDialog()
        IntializeGrids()
        FillGrid(str, grdUnitOfMeasureList, True, False)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        OpenEditor("Add", "")
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click, grdUnitOfMeasureList.DoubleClick
        If grdUnitOfMeasureList.RowSel > 0 And Len(grdUnitOfMeasureList(grdUnitOfMeasureList.Row, 0)) > 0 Then
            OpenEditor("Modify", grdUnitOfMeasureList(grdUnitOfMeasureList.Row, 0))
        Else
            MsgBox("Please Select a row to Modify", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdUnitOfMeasureList.RowSel <= 0 Then
            MsgBox("Please Select a row to Delete", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(grdUnitOfMeasureList(grdUnitOfMeasureList.Row, 0)) = 0 Then
            MsgBox("Empty row cannot be deleted", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If MsgBox(DeleteRecordText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Dim cmd As New SqlCommand("Select Central_Product_Code from Product_Master where Is_Deleted='N' and UnitOfSale=@ID")
            cmd.Parameters.AddWithValue("@ID", CStr(grdUnitOfMeasureList(grdUnitOfMeasureList.Row, 0)))
            If LoadDataTableParameterised(cmd).Rows.Count > 0 Then
                MsgBox("Cannot delete this Unit as it is linked to Products", MsgBoxStyle.Information, AppTitle)
                Exit Sub
            End If
            cmd = New SqlCommand("Update Unit_Of_Measure set Is_Deleted='Y',ModifiedBy=@User,ModifiedDateTime=getdate() where Unit_Id=@ID")
            cmd.Parameters.AddWithValue("@User", CStr(gUserID))
            cmd.Parameters.AddWithValue("@ID", CStr(grdUnitOfMeasureList(grdUnitOfMeasureList.Row, 0)))
            ExecuteParameterised(cmd)
            MsgBox(RecordDeleted, MsgBoxStyle.Information, AppTitle)
            IntializeGrids()
            FillGrid(str, grdUnitOfMeasureList, True, False)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If MsgBox(CloseText, MsgBoxStyle.YesNo + MsgBoxStyle.Question, AppTitle) = vbYes Then
            Me.Close()
        End If
    End Sub

    Private Sub frmUnitOfMeasureList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        NewUnitOfMeasureList = Nothing
    End Sub

    Private Sub frmUnitOfMeasureList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
    End Sub

End Class
