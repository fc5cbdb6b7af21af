''' <summary>
''' Licence expiry check of the till. CheckExpiry reads the stored licence; the caller shows the form
''' when it has expired or runs out within 30 days. The form offers the key dialog; if it closes
''' while the licence is still expired (or none is stored), the program ends.
''' </summary>
Public Class frmExpiryCheck
    ''' <summary>Days left (negative once past); 0 when no licence is stored.</summary>
    Public ExpiryDays1 As Integer
    ''' <summary>Date the licence runs to; Date.MinValue when none is stored.</summary>
    Public ExpiryDate1 As Date

    ''' <summary>True when the licence has expired or there is none.</summary>
    Public Function CheckExpiry() As Boolean
        Dim expiry As Date? = StoredExpiryDate()
        If Not expiry.HasValue Then
            ExpiryDate1 = Date.MinValue
            ExpiryDays1 = 0
            ValidLicense = False
            Return True
        End If
        ExpiryDate1 = expiry.Value
        ExpiryDays1 = DateDiff(DateInterval.Day, Today, ExpiryDate1)
        ValidLicense = ExpiryDays1 >= 0
        Return ExpiryDays1 < 0
    End Function

    Private Sub ShowStatus()
        If CompanyName1 <> "" Then Me.Text = CompanyName1 Else Me.Text = AppTitle
        If ExpiryDate1 = Date.MinValue Then
            lblMessage.Text = "No licence is registered on this system." & vbCrLf & "Please enter a licence key."
        ElseIf ExpiryDays1 < 0 Then
            lblMessage.Text = "Your licence expired on " & ExpiryDate1.ToString("dd/MM/yyyy") & "." & vbCrLf & "Please enter a new licence key."
        Else
            lblMessage.Text = "Your licence expires on " & ExpiryDate1.ToString("dd/MM/yyyy") & " (" & ExpiryDays1 & " days left)." & vbCrLf & "Please renew your licence key."
        End If
    End Sub

    Private Sub frmExpiryCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowStatus()
    End Sub

    Private Sub cmdEnterKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnterKey.Click
        Dim frm As New frmEnterKey
        frm.ShowDialog()
        CheckExpiry()
        ShowStatus()
        If ValidLicense Then Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmExpiryCheck_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If CheckExpiry() Then
            MsgBox("The licence has expired. The program will now close.", MsgBoxStyle.Information, AppTitle)
            Environment.Exit(0)
        End If
    End Sub
End Class
