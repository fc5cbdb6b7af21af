Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Public Class frmServiceSearch
    Public SearchStr As String
    Dim str As String
    Public SelectSingleValue As Boolean
    Public CurrentServiceCode As String
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub IntializeGrids()
        With grdServiceList
            .Rows.Count = 1
            .Rows.Count = 2
            .Cols(1).Caption = "Sr.No."
            .Cols(1).Width = 50
            .Cols(1).AllowEditing = False
            .Cols(1).TextAlign = TextAlignEnum.CenterCenter

            Dim i As Integer
            For i = .Rows.Fixed To .Rows.Count - 1
                .Item(i, 1) = i
            Next
        End With
    End Sub

    Private Sub frmProductSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtServiceCode.Select()
        IntializeGrids()
        FillDefaults()
    End Sub

    Private Sub FillDefaults()
        FillCombo(cmbCategoryLevel1, "Select Distinct(Category_Name1) from Product_Categories_Level1 where Is_Deleted='N'")
        FillCombo(cmbVatPercentage, "Select distinct(Vat_Percentage) from Vat_Master where Is_Deleted='N'")
        txtServiceCode.Focus()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        Dim ctrl As Control
        For Each ctrl In GroupBox1.Controls
            If TypeOf (ctrl) Is TextBox Then ctrl.Text = ""
        Next

        cmbVatPercentage.SelectedIndex = -1
        cmbCategoryLevel1.SelectedIndex = -1
        IntializeGrids()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        IntializeGrids()
        If CurrentServiceCode = "" Then
            str = "SELECT DISTINCT Service_Code,'' as SrNo,Service_Code as Code, ServiceName, Vat_Percentage,Category_Name1,MixedCourseYesNo from View_Services_MixedServicesLink where 1=1 "
        Else
            str = "SELECT DISTINCT Service_Code,'' as SrNo,Service_Code as Code, ServiceName, Vat_Percentage,Category_Name1,MixedCourseYesNo from View_Services_MixedServicesLink where Service_Code<>'" & FixQuotes(CurrentServiceCode) & "'"
        End If
        If txtServiceCode.Text <> "" Then
            str = str & " and (Service_Code like '%" & FixQuotes(txtServiceCode.Text) & "%' or IndividualService_Code  like '%" & FixQuotes(txtServiceCode.Text) & "%')"
        End If
        If txtServiceName.Text <> "" Then
            str = str & " and ServiceName like '%" & FixQuotes(txtServiceName.Text) & "%' "
        End If
        If txtDescription.Text <> "" Then
            str = str & " and ServiceDescription like '%" & FixQuotes(txtDescription.Text) & "%' "
        End If
        If cmbVatPercentage.Text <> "" Then
            str = str & " and Vat_Percentage =" & cmbVatPercentage.Text
        End If
        If cmbCategoryLevel1.Text <> "" Then
            str = str & " and  Category_Name1='" & FixQuotes(cmbCategoryLevel1.Text) & "'"
        End If
        If chkMixedTreatments.Checked = True Then
            str = str & " and  MixedCourseYesNo=1 "
        End If

        IntializeGrids()
        str = str & " Order by ServiceName "
        Me.Cursor = Cursors.WaitCursor
        FillGrid(str, grdServiceList)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Dim k As Integer
        For k = 1 To grdServiceList.Rows.Count - 1
            If grdServiceList.Rows(k).Selected And Len(grdServiceList(k, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & FixQuotes(CStr(grdServiceList(k, 0))) & "'"
                Else
                    SearchStr = SearchStr & ",'" & FixQuotes(CStr(grdServiceList(k, 0))) & "'"
                End If
                If SelectSingleValue Then
                    If SearchStr <> "" Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
            End If
        Next
        Me.Close()
    End Sub

    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        Dim k As Integer
        For k = 1 To grdServiceList.Rows.Count - 1
            If Len(grdServiceList(k, 0)) > 0 Then
                If SearchStr = "" Then
                    SearchStr = "'" & FixQuotes(CStr(grdServiceList(k, 0))) & "'"
                Else
                    SearchStr = SearchStr & ",'" & FixQuotes(CStr(grdServiceList(k, 0))) & "'"
                End If
            End If

        Next
        Close()
    End Sub

    Private Sub cmbCategoryLevel1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCategoryLevel1.KeyPress, txtDescription.KeyPress, txtServiceCode.KeyPress, txtServiceName.KeyPress, cmbVatPercentage.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdSearch_Click(Me, e)
        End If
    End Sub
End Class
