''' <summary>
''' Asks the activation service to send an activation code for the chosen software to the customer
''' (online download, from frmPosConfigv2's Request Activation Code button) and shows its answer.
''' </summary>
Public Class frmActivationCodeRequest
    Private Sub frmActivationCodeRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If RequestedActivationforSoftwareType <> "" Then cmbSoftware.Text = RequestedActivationforSoftwareType
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        If Trim(txtBusinessName.Text) = "" Or Trim(txtCustomerName.Text) = "" Or Trim(txtEmail.Text) = "" Or Trim(cmbSoftware.Text) = "" Then
            MsgBox("Please enter business name, your name, email and the software", MsgBoxStyle.Information, SoftwareType)
            Exit Sub
        End If
        RequestedActivationforSoftwareType = Trim(cmbSoftware.Text)
        Try
            Dim objWebMethod As New ServiceReference1.GetLicenseVersionV3SoapClient
            Dim res As String = objWebMethod.MailRequest_ActivationCode_New(Trim(txtBusinessName.Text), Trim(txtCustomerName.Text), Trim(txtEmail.Text), Trim(txtMobile.Text), Trim(txtCountry.Text), RequestedActivationforSoftwareType, UCase(SoftwareType))
            MsgBox(res, MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
