Imports ADODB
Public Class frmEnterKey
    Inherits System.Windows.Forms.Form
    Dim Chance As Short
    Public CtrlDisplayAt As TextBox
   
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    
    ''' <summary>
    ''' Returns True only when the key in the five boxes matches the company name, the current
    ''' expiry shown in lblExpiresOn and the new expiry date derived from the key itself. As a side
    ''' effect it sets dtpExpiryDate, which cmdValidate_Click later stores, so it must run before
    ''' that value is saved. Because the new expiry is added to the current expiry date, a renewal
    ''' extends from the old expiry rather than from today.
    ''' </summary>
    Private Function VerifyKey() As Boolean
        Dim dtStartDate As String
        Dim dtEndDate As Date
        Dim iContraDate As Integer
        Dim strKeyToVerify As String
        Dim lenValue As Short
        Dim DayValue As Integer
        VerifyKey = False
        ' Today's date is always formatted as dd/MM/yyyy before it goes to DateTotal, so DayValue
        ' does not depend on the user's regional settings.
        dtEndDate = Today.Date
        DayValue = DateTotal(dtEndDate.ToString("dd/MM/yyyy"))
        'Calculate the Beginning date
        dtStartDate = lblExpiresOn.Text
        'Adjust date according to local format
        Try
            ' lblExpiresOn always holds dd/MM/yyyy. For cultures whose short date pattern starts
            ' with M it is reordered to MM/dd/yyyy, and for those starting with y it becomes
            ' yyyy/MM/dd. CDate below can then read it under the current culture, and any other
            ' pattern is left as it is.
            If System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "M" Then
                dtStartDate = Mid(dtStartDate, 4, 2) & "/" & Mid(dtStartDate, 1, 2) & "/" & Mid(dtStartDate, 7, 4)
            ElseIf System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "y" Then
                dtStartDate = Mid(dtStartDate, 7, 4) & "/" & Mid(dtStartDate, 4, 2) & "/" & Mid(dtStartDate, 1, 2)
            End If
        Catch ex As Exception
            ' If the culture check throws, the string keeps its dd/MM/yyyy layout and the CDate
            ' below reads it under the current culture as it is.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
        ' Beginning date has been adjusted to relevant local format


        dtpExpiryDate.Value = DateAdd(DateInterval.Month, GetConValue(Mid(txtKey1.Text, 4, 1), False), CDate(dtStartDate))
        ' The expiry is the start date plus a number of months that GetConValue takes from the
        ' fourth character of the first key box, so the key itself says how long the renewal
        ' lasts.
        dtEndDate = dtpExpiryDate.Value
        iContraDate = DateTotal(dtEndDate.ToString("dd/MM/yyyy"))

        ' Mixes today's date, the new expiry and the company name length into the position where
        ' the checked key characters begin. For example, date totals summing to 100 give 100 Mod 6
        ' = 4, and "Acme Ltd" (8 characters) gives 8 Mod 4 = 0, so lenValue = 4 + 0 + 6 = 10. When
        ' both totals are non-negative the result lies between 6 and 14.
        lenValue = ((DayValue + iContraDate) Mod 6) + (Len(lblCompanyName.Text) Mod 4) + 6

        Dim LenArray() As Object = {lenValue, lenValue + 2, lenValue + 4, lenValue + 6, lenValue + 8, lenValue + 10}
        ' Five boxes of five characters give a 25-character key. With the largest lenValue of 14,
        ' the last checked position is 14 + 11 = 25, which is exactly the end of the key.
        strKeyToVerify = txtKey1.Text & txtKey2.Text & txtKey3.Text & txtKey4.Text & txtKey5.Text

        With strKeyToVerify
            ' Character 5 of the key must encode lenValue itself. The checks after it read the
            ' characters at lenValue+1, +3, +5, +7, +9 and +11; with lenValue 10 these are
            ' positions 11, 13, 15, 17, 19 and 21.
            Dim x As Boolean = (lenValue = GetConValue(Mid(.ToString, 5, 1), True))
            ' Each converted character must equal one digit of the new expiry in dd/MM/yyyy form.
            ' In order they are: the year's tens digit (char 9), day tens (1), year units (10),
            ' month units (5), day units (2) and month tens (4). VB's And does not short-circuit,
            ' so every GetConValue call still runs after an earlier mismatch, but the chained
            ' result stays False.
            Dim y As Boolean = x And GetConValue(Mid(.ToString, lenValue + 1, 1), False) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 9, 1)
            Dim z As Boolean = y And GetConValue(Mid(.ToString, lenValue + 3, 1), False) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 1, 1)
            Dim m As Boolean = z And GetConValue(Mid(.ToString, lenValue + 5, 1), True) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 10, 1)
            Dim a As Boolean = m And GetConValue(Mid(.ToString, lenValue + 7, 1), True) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 5, 1)
            Dim b As Boolean = a And GetConValue(Mid(.ToString, lenValue + 9, 1), True) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 2, 1)
            ' All seven checks must pass for the key to be accepted.
            If b And GetConValue(Mid(.ToString, lenValue + 11, 1), False) = Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 4, 1) Then
                VerifyKey = True
            End If
        End With
    End Function

    ''' <summary>
    ''' A failed key only shows a message and leaves the form open. A good key is encrypted and
    ''' written to sysKeys together with the company name, today's date and the new expiry. Then the
    ''' trial notice is removed, and the form closes only if Expired() no longer reports expiry.
    ''' </summary>
    Private Sub cmdValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidate.Click
        Dim r As New ADODB.Recordset
        r = FetchRs("Select * from sysKeys")
        If Not VerifyKey() Then
            MsgBox("Invalid Key", MsgBoxStyle.Information, "Key Renewal")
            ' Counts failed validation attempts for this form instance.
            Chance += 1
        Else
            r = FetchRs("Select * from sysKeys")
            ' The first registration finds sysKeys empty and adds a row. Later renewals overwrite
            ' the fields of the row already there.
            If r.EOF Then r.AddNew()
            ' The stored expiry comes from dtpExpiryDate, which VerifyKey set in the call above.
            ' The company name is the only field written without Encrypt.
            r.Fields("C1").Value = Encrypt(txtKey1.Text & txtKey2.Text & txtKey3.Text & txtKey4.Text & txtKey5.Text)
            r.Fields("C2").Value = lblCompanyName.Text
            r.Fields("C3").Value = Encrypt(Today.Date.ToString("dd/MM/yyyy"))
            r.Fields("C4").Value = Encrypt(dtpExpiryDate.Value.ToString("dd/MM/yyyy"))
            r.Update()
            r.Close()
            'Delist the "NotValidated Message"
            Try
                ' For trial installs, the reason-list rows for LCTY/NL are deleted once a key is
                ' accepted. Any error in this cleanup is ignored, so the key already written stays
                ' in place.
                If Ltype = "trial" Then
                    r = FetchRs("Select * from General_ReasonList where TablelinkedTo='LCTY' and Reason='NL'")
                    If Not r.EOF Then conn.Execute("Delete from  General_ReasonList where TablelinkedTo='LCTY' and Reason='NL'")
                    r.Close()
                End If
            Catch ex As Exception
            End Try
            ' If Expired() still reports expiry after the update, the form stays open so another
            ' key can be entered.
            If Not Expired() Then Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the company name and current expiry from sysKeys so VerifyKey has its inputs. With no
    ''' stored row, the company name stays editable and the expiry shown is today.
    ''' </summary>
    Private Sub frmEnterKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As New ADODB.Recordset
        Dim Value As String
        r = FetchRs("Select * from sysKeys")
        lblExpiresOn.Text = Today.Date.ToString("dd/MM/yyyy")
        If Not r.EOF Then
            lblCompanyName.Text = r.Fields("c2").Value
            ' The company name is locked once a key exists, because its length feeds lenValue and
            ' changing it would make the keys issued for it fail.
            lblCompanyName.Enabled = False
            'Find out when the Present Key Generated Expires 
            If r.Fields("c4").Value Is DBNull.Value Then
                lblExpiresOn.Text = Today.Date.Date.ToString("dd/MM/yyyy")
            Else
                Try
                    ' The expiry is stored encrypted as dd/MM/yyyy and is reordered for the
                    ' current culture the same way VerifyKey does it.
                    Value = Decrypt(r.Fields("c4").Value)
                    'need to Adjust Date
                    If System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "M" Then
                        Value = Mid(Value, 4, 2) & "/" & Mid(Value, 1, 2) & "/" & Mid(Value, 7, 4)
                    ElseIf System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "y" Then
                        Value = Mid(Value, 7, 4) & "/" & Mid(Value, 4, 2) & "/" & Mid(Value, 1, 2)
                    End If
                Catch ex As Exception
                    MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
                End Try
                ' Parsed under the current culture and formatted back to dd/MM/yyyy, so
                ' lblExpiresOn keeps the fixed layout that VerifyKey expects.
                lblExpiresOn.Text = CDate(Value).ToString("dd/MM/yyyy")
            End If
            txtKey1.Focus()
        End If
        r.Close()
    End Sub

    ''' <summary>
    ''' Uppercases each keystroke and moves on to the next box once five characters are typed.
    ''' </summary>
    Private Sub txtKey1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey1.KeyUp
        txtKey1.Text = UCase(txtKey1.Text)
        ' Puts the caret at the end of the text, since reassigning Text moves it to the start.
        txtKey1.Select(Len(txtKey1.Text), 1)
        If Len(txtKey1.Text) = 5 Then txtKey2.Focus()
    End Sub
    Private Sub txtKey2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey2.KeyUp
        txtKey2.Text = UCase(txtKey2.Text)
        txtKey2.Select(Len(txtKey2.Text), 1)
        If Len(txtKey2.Text) = 5 Then txtKey3.Focus()
    End Sub
    Private Sub txtKey3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey3.KeyUp
        txtKey3.Text = UCase(txtKey3.Text)
        txtKey3.Select(Len(txtKey3.Text), 1)
        If Len(txtKey3.Text) = 5 Then txtKey4.Focus()
    End Sub
    Private Sub txtKey4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey4.KeyUp
        txtKey4.Text = UCase(txtKey4.Text)
        txtKey4.Select(Len(txtKey4.Text), 1)
        If Len(txtKey4.Text) = 5 Then txtKey5.Focus()
    End Sub
    ''' <summary>
    ''' The last box has no next box to move to, so it only uppercases.
    ''' </summary>
    Private Sub txtKey5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey5.KeyUp
        txtKey5.Text = UCase(txtKey5.Text)
        txtKey5.Select(Len(txtKey5.Text), 1)
    End Sub

    ''' <summary>
    ''' Runs on every activation and makes the company box the on-screen keyboard target. When Load
    ''' has disabled that box, the focus call has no effect and focus stays where Load put it.
    ''' </summary>
    Private Sub frmEnterKey_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        lblCompanyName.Focus()
    End Sub

#Region " K e y b o a r d  A c t i v a t e d   T e x t   L o g i c s "
    ''' <summary>
    ''' Each on-screen key appends its character to whichever box last received focus. Letters are
    ''' appended in upper case to match the UCase handling of typed input. While no box has had
    ''' focus yet, the buttons do nothing.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "0"
        End If
    End Sub

    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "1"
        End If
    End Sub

    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "2"
        End If
    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "3"
        End If
    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "4"
        End If
    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "5"
        End If
    End Sub

    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "6"
        End If
    End Sub

    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "7"
        End If
    End Sub

    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "8"
        End If
    End Sub

    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "9"
        End If
    End Sub

    ''' <summary>
    ''' The empty check is needed because Mid with a length of -1 would raise an error.
    ''' </summary>
    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click

        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
            CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
        End If
    End Sub

    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Q"
        End If
    End Sub

    Private Sub cmdW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdW.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "W"
        End If
    End Sub

    Private Sub cmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdE.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "E"
        End If
    End Sub

    Private Sub cmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdR.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "R"
        End If
    End Sub

    Private Sub cmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdT.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "T"
        End If
    End Sub

    Private Sub cmdY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdY.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Y"
        End If
    End Sub

    Private Sub cmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdU.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "U"
        End If
    End Sub

    Private Sub cmdI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdI.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "I"
        End If
    End Sub

    Private Sub cmdO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdO.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "O"
        End If
    End Sub

    Private Sub cmdP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "P"
        End If
    End Sub

    Private Sub cmdA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdA.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "A"
        End If
    End Sub

    Private Sub cmdS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdS.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "S"
        End If
    End Sub

    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdD.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "D"
        End If
    End Sub

    Private Sub cmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "F"
        End If
    End Sub

    Private Sub cmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdG.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "G"
        End If
    End Sub

    Private Sub cmdH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdH1.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "H"
        End If
    End Sub

    Private Sub cmdJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJ.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "J"
        End If
    End Sub

    Private Sub cmdK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdK.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "K"
        End If
    End Sub

    Private Sub cmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdL.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "L"
        End If
    End Sub

    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Z"
        End If
    End Sub

    Private Sub cmdX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdX.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "X"
        End If
    End Sub

    Private Sub cmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdC.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "C"
        End If
    End Sub

    Private Sub cmdV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdV.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "V"
        End If
    End Sub

    Private Sub cmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdB.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "B"
        End If
    End Sub

    Private Sub cmdN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdN.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "N"
        End If
    End Sub

    Private Sub cmdM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdM.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & "M"
        End If
    End Sub

    ''' <summary>
    ''' Empties only the current target box, not all five key boxes.
    ''' </summary>
    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = ""
        End If
    End Sub

    Private Sub CmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSpace.Click
        If CtrlDisplayAt Is Nothing Then
            Exit Sub
        Else
            CtrlDisplayAt.Text = CtrlDisplayAt.Text & " "
        End If
    End Sub


    ''' <summary>
    ''' Only these text boxes update the target, so clicking a keyboard button does not change where
    ''' its characters go. The cast requires every listed control, lblCompanyName included, to be a
    ''' TextBox.
    ''' </summary>
    Private Sub txtKey1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompanyName.GotFocus, txtKey1.GotFocus, _
                                     txtKey2.GotFocus, txtKey3.GotFocus, txtKey4.GotFocus, txtKey5.GotFocus
        Dim ctl As TextBox
        ctl = CType(sender, TextBox)
        CtrlDisplayAt = ctl
    End Sub

#End Region

    ''' <summary>
    ''' Text added by the on-screen keyboard raises no KeyUp, so these handlers do the same
    ''' auto-advance as the KeyUp handlers.
    ''' </summary>
    Private Sub txtKey1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey1.TextChanged
        If Len(txtKey1.Text) = 5 Then
            txtKey2.Focus()
        End If
    End Sub
    Private Sub txtKey2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey2.TextChanged
        If Len(txtKey2.Text) = 5 Then
            txtKey3.Focus()
        End If
    End Sub
    Private Sub txtKey3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey3.TextChanged
        If Len(txtKey3.Text) = 5 Then
            txtKey4.Focus()
        End If
    End Sub
    Private Sub txtKey4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey4.TextChanged
        If Len(txtKey4.Text) = 5 Then
            txtKey5.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Uppercases a box when it loses focus, which also covers pasted text. Clicking Validate takes
    ''' focus from the box, so the last box edited is uppercased before VerifyKey reads it.
    ''' </summary>
    Private Sub txtKey1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey1.LostFocus, _
        txtKey2.LostFocus, _
        txtKey4.LostFocus, txtKey5.LostFocus, txtKey3.LostFocus
        Dim ctl As TextBox
        ctl = CType(sender, TextBox)
        ctl.Text = UCase(ctl.Text)
    End Sub


End Class
