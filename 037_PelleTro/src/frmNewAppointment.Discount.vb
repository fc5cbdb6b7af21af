''' <summary>
''' The till's appointment screen has the sales screens' Activate / Deactivate Discount buttons: a user with the Discount
''' right switches discounts on (frmActivateDiscount sets gSalesModule_Discount), and they stay on until deactivated.
''' </summary>
Partial Public Class frmNewAppointment

    Private Sub cmdActivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateDiscount.Click
        If HasBiometric = "Yes" And HasBiometricOnTill = True Then
            Dim frmBio As New frmBiometricCall
            frmBio.ShowDialog()
        End If
        Dim frm As New frmActivateDiscount
        frm.ShowDialog()
        txtServiceBarCode.Focus()
    End Sub

    Private Sub cmdDeactivateDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeactivateDiscount.Click
        gSalesModule_Discount = False
        txtServiceBarCode.Focus()
    End Sub

End Class
