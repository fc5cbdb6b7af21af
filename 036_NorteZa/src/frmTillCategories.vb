' Shows the non-deleted level-1 product categories with a per-till display flag and saves the
' flags back. Choosing a till reloads the grid, reading each category's Display value from
' Till_Category_Linking and falling back to 0 when no link row exists. Save then walks the grid
' and calls the TillCategoriesLinking procedure once per named row with the category id, till,
' flag and current user. The select-all box only edits the grid, so nothing is stored until Save
' runs.
Imports System.Data.SqlClient
Imports ADODB
Imports GCV2.clsguidecomp
Public Class frmTillCategories
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmTillCategories_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
        FillCombo1(cmbTill, "Select distinct TillNo from TillSettings")
        If cmbTill.Items.Count > 0 Then cmbTill.SelectedIndex = 0
    End Sub

    Private Sub cmbTill_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTill.SelectedValueChanged
        ' Shrinking to one row discards the previous till's rows before the grid is refilled.
        grdCategoriesList.Rows.Count = 1
        grdCategoriesList.Rows.Count = 2
        FillGrid("Select Category_Id1,'', Category_Name1,isnull((Select Display from Till_Category_Linking where CategoryId=Category_Id1 and TillNo='" & cmbTill.Text.Replace("'", "''") & "'),0) from Product_Categories_Level1 where Is_Deleted='N' Order by Category_Name1", grdCategoriesList, True, False)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Disabling the form blocks edits while rows are saved; both the success and error
            ' paths re-enable it.
            Me.Enabled = False
            Dim rsCheck As Recordset = New Recordset
            Dim intLoop As Integer
            For intLoop = 1 To grdCategoriesList.Rows.Count - 1
                ' Rows whose name cell is empty are skipped and sent nothing.
                If Len(grdCategoriesList.Item(intLoop, 2)) > 0 Then
                    ExcuteQry_SqlConn_Scalar("TillCategoriesLinking " & grdCategoriesList.Item(intLoop, 0) & ",'" & cmbTill.Text.Replace("'", "''") & "'," & IIf(grdCategoriesList.Item(intLoop, 3) = True, 1, 0) & ",'" & gUserID & "'")
                End If
            Next
            Me.Enabled = True
            MsgBox("Linked the Categories successfully", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            Me.Enabled = True
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim intLoop As Integer
        For intLoop = 1 To grdCategoriesList.Rows.Count - 1
            grdCategoriesList.Item(intLoop, 3) = chkAll.Checked
        Next
    End Sub
#Region " Resize Controls "
    Private Sub resizerefresh()
        Me.KeyPreview = True
        Me.Width = NewMainScreen.Panel1.Width
        ' Height leaves room for the main screen's panel and the admin menu above this form.
        Me.Height = NewMainScreen.Height - NewMainScreen.Panel1.Height - AdminMenuHeight
        Me.Top = NewMainScreen.Panel1.Height + NewMainScreen.Panel1.Top
        Me.Left = NewMainScreen.Panel1.Left
        NetResize1.Refresh()
        ResizeGrids()
    End Sub

    Private Sub ResizeGrids()

    End Sub

#End Region

    Private Sub frmGeneralReasonList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        resizerefresh()
    End Sub
End Class
