Imports System.Data.SqlClient
''' <summary>
''' Activates discounts on the till: a user holding the "Discount" access right enters code and
''' password, and gSalesModule_Discount is set until the sales screen deactivates it.
''' </summary>
Public Class frmActivateDiscount

    Private Sub frmActivateDiscount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormColors(Me)
    End Sub

    Private Sub frmActivateDiscount_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtUserCode.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Len(Trim(txtUserCode.Text)) = 0 Or Len(txtPassword.Text) = 0 Then
            DialogScreen("Please enter user code and password")
            txtUserCode.Focus()
            Exit Sub
        End If
        Dim dt As DataTable = LoadSalesTable("Select a.AccessTrue from User_Logins u inner join AccessRights_Employees a on a.User_Code=u.Usr_Code " & _
            "where u.Usr_Code=@p0 and u.Usr_Password=@p1 and u.Is_Deleted='N' and a.AccessRightScreen='Discount'", Trim(txtUserCode.Text), txtPassword.Text)
        If dt.Rows.Count > 0 AndAlso GetBooleanValue(dt.Rows(0)(0)) Then
            gSalesModule_Discount = True
            dt.Dispose()
            Me.Close()
        Else
            dt.Dispose()
            DialogScreen("This user cannot activate discounts")
            txtPassword.Text = ""
            txtUserCode.Focus()
        End If
    End Sub

    Private Sub txtUserCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.Click, txtPassword.Click
        Dim txt As TextBox = sender
        Dim ofrm As New frmNumPad
        ofrm.PassWordChar = (txt Is txtPassword)
        ofrm.CallingForm = IIf(txt Is txtPassword, "Enter user Password", "Enter user Code")
        ofrm.ShowDialog()
        If ofrm.ClickedClose Then Exit Sub
        txt.Text = ofrm.EnteredDiscount1
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If Asc(e.KeyChar) = 13 Then
            cmdOK_Click(Me, e)
        End If
    End Sub
End Class
