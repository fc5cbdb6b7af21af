''' <summary>
''' Shows and saves the branch's own details (the Branch_Information row GetBranchCodeDefined reads).
''' </summary>
Public Class frmCompanyInfo

    Private Sub frmCompanyInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        Dim dt As DataTable = LoadDataTable("Select Br_Code,Br_Name,Br_Address,Br_PostCode from Branch_Information")
        If dt.Rows.Count > 0 Then
            txtBranchCode.Text = getStringValue(dt.Rows(0)("Br_Code"), True)
            txtBranchName.Text = getStringValue(dt.Rows(0)("Br_Name"), True)
            txtAddress.Text = getStringValue(dt.Rows(0)("Br_Address"), True)
            txtPostCode.Text = getStringValue(dt.Rows(0)("Br_PostCode"), True)
        End If
        dt.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the details and shows the new name on the main screen. Returns False when the name
    ''' is empty.
    ''' </summary>
    Friend Function SaveCompanyInfo() As Boolean
        If Vldn_CheckNotNull(txtBranchName, "Company Name") = False Then Return False
        Dim cmd As New SqlClient.SqlCommand("Update Branch_Information set Br_Name=@name,Br_Address=@address,Br_PostCode=@postcode where Br_Code=@code")
        cmd.Parameters.AddWithValue("@name", txtBranchName.Text)
        cmd.Parameters.AddWithValue("@address", txtAddress.Text)
        cmd.Parameters.AddWithValue("@postcode", txtPostCode.Text)
        cmd.Parameters.AddWithValue("@code", txtBranchCode.Text)
        ExecuteParameterised(cmd)
        gBranchName = txtBranchName.Text
        gBrPostCode = txtPostCode.Text
        If NewMainScreen IsNot Nothing Then NewMainScreen.lblCompany.Text = gBranchName
        MsgBox(RecordUpdated, MsgBoxStyle.Information, AppTitle)
        Return True
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveCompanyInfo()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCompanyInfo_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        NewCompanyInfo = Nothing
    End Sub
End Class
