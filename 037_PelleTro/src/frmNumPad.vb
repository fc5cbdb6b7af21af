' Keypad dialog that takes a single number, normally a discount, and returns it through public
' fields the caller reads after it closes. The caller presets CallingForm, DisplayDiscountType,
' SalesUnitPrice, allowPercentage, PassWordChar and NumberOfDigits, and Load turns these into
' captions, discount mode, starting text and masking. Keys and buttons build up txtDiscount. OK
' checks it against DiscType and, if it passes, fills EnteredDiscount and EnteredDiscount1 and
' closes. Close only flags ClickedClose.
Imports System.Windows.Forms
Public Class frmNumPad

    Public CallingForm As String
    Public EnteredDiscount As Decimal
    Public EnteredDiscount1 As String
    ''' <summary>
    ''' "%" means percentage, "£" means amount, and "" means no type; it selects which limit
    ''' cmdOK_Click enforces.
    ''' </summary>
    Public DiscType As String
    Public SalesUnitPrice As Decimal
    Public DisplayDiscountType As Boolean
    Public ClickedClose As Boolean
    Public PassWordChar As Boolean
    Public allowPercentage As Boolean
    Public NumberOfDigits As Integer

    Private Sub frmNumPad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModColorSchemes.SetFormColors(Me)
        If CallingForm <> "" Then
            lblCaption.Text = CallingForm
            lblNumPadCaption.Text = UCase(CallingForm)
        End If

        If DisplayDiscountType = False Then
            DiscType = ""
            lblAmt.Visible = False
            lblPerc.Visible = False
        Else
            DiscType = "%"
            lblAmt.Visible = False
            lblPerc.Visible = True
        End If

        If SalesUnitPrice > 0 Then
            txtDiscount.Text = SalesUnitPrice
        End If

        ' Because this follows the SalesUnitPrice prefill, any pad allowing percentages opens
        ' blank with the percent label visible, regardless of DisplayDiscountType; DiscType keeps
        ' its earlier value.
        If (allowPercentage = True) Then
            lblPerc.Visible = True
            txtDiscount.Text = ""
        End If

        If PassWordChar = True Then
            txtDiscount.PasswordChar = "*"
        End If
        ' Keeps at least 2 digits after the point: NumberOfDigits 3 yields 3, and anything up to 2
        ' yields 2.
        If NumberOfDigits > 2 Then
            NoOfDigitsAfterDot = NumberOfDigits
        Else
            NoOfDigitsAfterDot = 2
        End If
        CtrlDisplayAt = txtDiscount


    End Sub

    ''' <summary>
    ''' Puts the pad in amount mode, so OK compares the entry with SalesUnitPrice.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        If DisplayDiscountType = True Then
            lblAmt.Visible = True
            lblPerc.Visible = False
            DiscType = "£"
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
        ClickedClose = True
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If Trim(Me.txtDiscount.Text) = "" Then Exit Sub

            ' Both operands of And are evaluated, so text that CDbl cannot convert raises an error
            ' handled by the Catch, and nothing closes. A percentage of 120 fails here.
            If (DiscType = "%" And CDbl(Me.txtDiscount.Text) > 100) Then
                MsgBox("Discount Percentage cannot be greater than 100", MsgBoxStyle.Information, AppTitle)
                txtDiscount.Focus()
                Exit Sub
            Else

                ' The price cap is skipped for delivery charges; otherwise amount 8 with
                ' SalesUnitPrice 5 is refused.
                If (CallingForm <> "Delivery Charges") Then
                    If (DiscType = "£" And CDbl(Me.txtDiscount.Text) > CDbl(SalesUnitPrice)) Then
                        MsgBox("Discount Amount cannot be greater than Price for which discount is defined", MsgBoxStyle.Information, AppTitle)
                        txtDiscount.Focus()
                        Exit Sub
                    End If
                End If
            End If

            If Len(Trim(Me.txtDiscount.Text)) > 0 Then
                EnteredDiscount1 = Me.txtDiscount.Text
                EnteredDiscount = CDec(Me.txtDiscount.Text)
                Me.Close()
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdDot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDot.Click
        ' A second decimal point is ignored.
        If InStr(txtDiscount.Text, ".") > 0 Then
            Exit Sub
        End If
        txtDiscount.Text = txtDiscount.Text & "."
    End Sub

    Private Sub cmd00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd00.Click
        If CheckLength(txtDiscount.Text, 2) = True Then
            txtDiscount.Text = txtDiscount.Text & "00"

        End If

    End Sub

    Private Sub txtDiscount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiscount.KeyPress
        ' With more than 2 digits, keys are blocked only when CheckLength returns False; otherwise
        ' onlyNumbers handles the key.
        If NumberOfDigits > 2 Then
            If CheckLength(txtDiscount.Text, NumberOfDigits) = False Then
                e.Handled = True
                Exit Sub
            End If
        Else
            onlyNumbers(txtDiscount, e, False, True)
        End If

    End Sub


    Private Sub frmNumPad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Refocuses the entry box each time the form is activated.
        txtDiscount.Focus()
    End Sub
End Class
