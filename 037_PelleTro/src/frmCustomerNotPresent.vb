''' <summary>
''' Collects card details for a customer-not-present payment through touch pads and reports the
''' outcome in VALIDATE1. Numeric fields open a number pad and take its entered value. Address
''' fields open an alphanumeric pad that starts from the field's current text. Validation only
''' requires the card number, CVV and expiry date to be non-empty.
''' </summary>
Public Class frmCustomerNotPresent
    ''' <summary>
    ''' Stays False if the form is closed with cmdClose or validation stops early, so callers read
    ''' it after the form closes.
    ''' </summary>
    Public VALIDATE1 As Boolean = False
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidate.Click

        ' Checks run in order and stop at the first empty field; issue number and start date are
        ' never checked.
        If txt_Cardnumber.Text = "" Then

            MsgBox("Please enter Card Number", MsgBoxStyle.Information, "Card Verification")
            txt_Cardnumber.Focus()
            Exit Sub

        End If

        If txt_cv2.Text = "" Then


            MsgBox("Please enter CVV Number", MsgBoxStyle.Information, "Card Verification")
            txt_cv2.Focus()

            Exit Sub
        End If

        If txt_ExpiryDate.Text = "" Then

            MsgBox("Please enter Expiry Date", MsgBoxStyle.Information, "Card Verification")
            txt_ExpiryDate.Focus()
            Exit Sub
        Else
            VALIDATE1 = True
            Me.Close()

        End If


    End Sub

    Private Sub txt_Cardnumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Cardnumber.TextChanged

    End Sub

    Private Sub txt_Cardnumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Cardnumber.Click, txt_IssueNumber.Click, txt_ExpiryDate.Click, txt_StartDate.Click, txt_cv2.Click
        Dim obj As New frmNumPad
        Dim Parent As TextBox

        obj.DisplayDiscountType = False

        obj.CallingForm = "Quantity of the Product"
        obj.ShowDialog()

        Parent = DirectCast(sender, TextBox)

        ' The pad's value replaces the field's previous text rather than adding to it.
        Parent.Text = obj.EnteredDiscount
        obj.Dispose()


    End Sub

    Private Sub txt_address1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_address1.Click, txt_address2.Click, _
    txt_postcode.Click

        Dim obj As New frmAlphaNumericPad
        Dim Parent As TextBox


        Parent = DirectCast(sender, TextBox)

        ' Seeding the pad lets the user edit existing text instead of retyping it.
        obj.gEnteredText = Parent.Text
        obj.ShowDialog()
        Parent.Text = obj.gEnteredText
        obj.Dispose()

    End Sub
End Class
