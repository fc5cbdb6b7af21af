Public Class frmNumPadWithDiscount

    Public CallingForm As String
    Public EnteredDiscount As Decimal
    Public DiscType As String
    Public SalesUnitPrice As Decimal
    Public DisplayDiscountType As Boolean
    Public DiscountReason As String
    Public ClickedClose As Boolean
    ' Set by the till's overall discount: the customer (lblAddress.Tag) and the amount the discount is taken from.
    Public CustTag As String
    Public BillAmt As Double

    Private Sub frmNumPadWithDiscount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CallingForm <> "" Then lblCaption.Text = CallingForm
        If DisplayDiscountType = False Then
            ' With no discount type, neither the 100% nor the price limit is applied in
            ' cmdOK_Click; only a reason is required.
            DiscType = ""
            lblAmt.Visible = False
            lblPerc.Visible = False
        Else
            DiscType = "%"
            lblAmt.Visible = False
            lblPerc.Visible = True
        End If
        FillList(lstDiscountReason, "Select Reason from General_ReasonList where TableLinkedTo='Discount Reason List' order by Reason")
        ' A zero discount leaves the box empty rather than showing 0.
        If EnteredDiscount > 0 Then txtDiscount.Text = EnteredDiscount
        ' The earlier reason is reselected only if it matches an item in the list exactly.
        If DiscountReason <> "" Then lstDiscountReason.SelectedItem = DiscountReason
        CtrlDisplayAt = txtDiscount
    End Sub

    Private Sub frmNumPadWithDiscount_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        txtDiscount.Focus()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        If DisplayDiscountType = True Then
            lblAmt.Visible = True
            lblPerc.Visible = False
            ' Both £/€ modes store ChrW(163); cmdOK_Click compares against this same character, so
            ' changing one without the other skips the price check.
            DiscType = ChrW(163)
        End If
    End Sub

    Private Sub cmdPerc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPerc.Click
        If DisplayDiscountType = True Then
            lblAmt.Visible = False
            lblPerc.Visible = True
            DiscType = "%"
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' OK closes without setting this flag, so the caller can tell a cancel from an accepted
        ' discount.
        ClickedClose = True
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Trim(txtDiscount.Text) = "" OrElse Not IsNumeric(txtDiscount.Text) Then Exit Sub
        If DiscType = "%" And CDbl(txtDiscount.Text) > 100 Then
            MsgBox("Discount Percentage cannot be greater than 100", MsgBoxStyle.Information, AppTitle)
            txtDiscount.Focus()
            Exit Sub
        End If
        ' SalesUnitPrice defaults to 0, so if the caller never sets it, every positive amount is
        ' rejected.
        If DiscType = ChrW(163) And (CDbl(txtDiscount.Text) > SalesUnitPrice) Then
            MsgBox("Discount Amount cannot be greater than Price for which discount is defined", MsgBoxStyle.Information, AppTitle)
            txtDiscount.Focus()
            Exit Sub
        End If
        If lstDiscountReason.SelectedIndex = -1 Then
            MsgBox("Please select the Reason For Discount", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        If Len(Trim(txtDiscount.Text)) > 0 Then
            EnteredDiscount = txtDiscount.Text
            DiscountReason = lstDiscountReason.SelectedItem()
            Me.Close()
        End If
    End Sub

    Private Sub cmdDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDot.Click
        ' Allows only one decimal point.
        If InStr(txtDiscount.Text, ".") > 0 Then Exit Sub
        txtDiscount.Text = txtDiscount.Text & "."
    End Sub

    Private Sub cmd00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd00.Click
        If Not CheckLength(txtDiscount.Text, 2) Then Exit Sub
        txtDiscount.Text = txtDiscount.Text & "00"
    End Sub

    Private Sub txtDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscount.KeyPress
        onlyNumbers(txtDiscount, e, False, True)
    End Sub

    Private Sub frmNumPadWithDiscount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
    End Sub
End Class
