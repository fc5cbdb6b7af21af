Imports ADODB
Imports GeneratorKeyClient.modGenareteClient

Public Class frmEnterKey_Mod
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Counts failed validations: cmdValidate_Click adds one each time VerifyKey rejects the key.
    ''' </summary>
    Dim Chance As Int16
    '----------------------------------------------------------------------
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when the typed key matches a check code derived from today's date, the
    ''' expiry date the key implies, the company name and the selected module. As a side effect it
    ''' sets dtpExpiryDate, and cmdValidate_Click later stores that value, so the picker must be
    ''' read only after this call.
    ''' </summary>
    Private Function VerifyKey() As Boolean
        Dim fld, XName As String
        Dim D() As Object
        Dim TmpDate As String
        Dim RetCode As Int16
        Dim rtnType As String
        Dim Part_B As Integer
        Dim PartA As Integer
        Dim InvalidKey As Boolean = False
        Dim ex As Exception
        Dim xDate As Date

        ' Part_B comes from today's date written as dd/MM/yyyy, so it changes daily. A key
        ' therefore validates only on the day its check code was built for.
        xDate = Today.Date
        Part_B = DateTotal(xDate.ToString("dd/MM/yyyy"))
        TmpDate = Today.Date.ToString("dd/MM/yyyy")

        ' CDate below parses with the current culture, so the fixed dd/MM/yyyy text is rearranged
        ' to put its fields in the order that culture's short date pattern starts with.
        Try
            If Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "M" Then
                ' For example, 05/03/2024 becomes 03/05/2024, so a month-first culture still reads
                ' 5 March.
                TmpDate = Mid(TmpDate, 4, 2) & "/" & Mid(TmpDate, 1, 2) & "/" & Mid(TmpDate, 7, 4)
            ElseIf Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "y" Then
                ' For example, 05/03/2024 becomes 2024/03/05 for a year-first culture.
                TmpDate = Mid(TmpDate, 7, 4) & "/" & Mid(TmpDate, 4, 2) & "/" & Mid(TmpDate, 1, 2)
            End If

        Catch ex
            ' After this message TmpDate keeps its dd/MM/yyyy order and execution continues to
            ' CDate below.
            MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
        End Try


        'Exptracting the Expiry Date
        dtpExpiryDate.Value = DateAdd(DateInterval.Month, GetConValue(Mid(txtKey1.Text, 4, 1), False), CDate(TmpDate))

        ' dtpExpiryDate has just been set to today plus a number of months decoded from the fourth
        ' character of the first key box. PartA is DateTotal of that expiry date, combined below
        ' with Part_B into RetCode.
        PartA = DateTotal(dtpExpiryDate.Value.ToString("dd/MM/yyyy"))
        ' The selected module caption becomes part of the check: its length, added to the company
        ' name's length Mod 4, shifts RetCode.
        rtnType = CheckedOption()
        '--------
        '----What I do here is to add (substract) some chars in the string that is gona be used in order to obtain
        'the checksum.
        RetCode = (((Part_B + PartA) Mod 6) + (Len(lblCompanyName.Text & rtnType) Mod 4) + 6)
        '-------------------------------------------------------------
        D = New Object() {RetCode, RetCode + 2, RetCode + 4, RetCode + 6, RetCode + 8, RetCode + 10}
        '----Assembling the encoded key
        XName = txtKey1.Text & txtKey2.Text & txtKey3.Text & txtKey4.Text & txtKey5.Text
        '-----------------------------------------
        '------------Now the verification-----------

        If RetCode = GetConValue(Mid(XName, 5, 1), True) _
            And GetConValue(Mid(XName, RetCode + 1, 1), False) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 9, 1)) _
            And GetConValue(Mid(XName, RetCode + 3, 1), False) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 1, 1)) _
            And GetConValue(Mid(XName, RetCode + 5, 1), True) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 10, 1)) _
            And GetConValue(Mid(XName, RetCode + 7, 1), True) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 5, 1)) _
            And GetConValue(Mid(XName, RetCode + 9, 1), True) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 2, 1)) _
            And GetConValue(Mid(XName, RetCode + 11, 1), False) = CDbl(Mid(dtpExpiryDate.Value.ToString("dd/MM/yyyy"), 4, 1)) Then
            ' Despite its name, the flag becomes True only when every check passes, and that is
            ' what cmdValidate_Click treats as a valid key. RetCode is (Part_B + PartA) Mod 6 plus
            ' a Mod 4 term plus 6, so 6 to 14 for non-negative totals. The fifth character of the
            ' 25-character key must decode to RetCode. Characters RetCode+1, +3, ... +11 must
            ' decode to expiry date digits at positions 9, 1, 10, 5, 2 and 4 of dd/MM/yyyy. With
            ' RetCode 6 those are characters 7, 9, 11, 13, 15 and 17; with 14 the last is 25.
            InvalidKey = True
        End If

        ' VB's And does not short-circuit, so every GetConValue call above runs even after one
        ' comparison fails. Positions line up only when each of the five boxes holds exactly five
        ' characters.
        Return InvalidKey
    End Function
    ''' <summary>
    ''' Validates the typed key and, on success, saves it for the selected module. The form then
    ''' closes unless Expired() still reports True.
    ''' </summary>
    Private Sub cmdValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidate.Click
        Dim RS As New Recordset
        Dim Code, fld As String
        '------------------------------------------


        RS = FetchRs("Select isnull(C2,'') as C2 from sysKeys")
        '---------------------------------------
        Code = CType(RS.Fields("c2").Value, String)
        '---------------
        If VerifyKey() = False Then

            ' The form stays open so the user can correct the key and press Validate again.
            MsgBox("Invalid Key", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Key Renewal")
            ' Chance persists across clicks because it is a form field, not a local.
            Chance = Chance + 1
            Exit Sub
        Else
            ' The module caption is also the lookup value in sysModules1.C2; the query doubles any
            ' single quote so the caption cannot end the SQL string early.
            fld = CheckedOption()
            '-----------------------------------------------
            '--------------------------------------------
            rs = FetchRs("Select * from sysModules1 where C2='" & Replace(fld, "'", "''") & "'")
            ' rs and RS are the same variable, because VB names ignore case. With no row for this
            ' module a new one is added; otherwise the first matching row is overwritten, so
            ' repeated validation keeps one entry per module.
            If rs.EOF Then rs.AddNew()
            With rs
                ' The stored key is the plain concatenation of the five boxes, encrypted, matching
                ' the XName order VerifyKey checked.
                .Fields("C1").Value = Encrypt((txtKey1.Text & txtKey2.Text & txtKey3.Text & txtKey4.Text & txtKey5.Text))
                .Fields("C2").Value = fld
                ' C3 records the activation day and C4 the expiry computed by VerifyKey, both
                ' encrypted in dd/MM/yyyy form.
                .Fields("C3").Value = Encrypt(Today.Date.ToString("dd/MM/yyyy"))
                .Fields("C4").Value = Encrypt(dtpExpiryDate.Value.ToString("dd/MM/yyyy"))
                ' Update writes the new or changed row; nothing is saved before this call.
                .Update()
            End With
            rs.Close()
            '--------------------------------------------------------------
            If Not Expired() Then
                ' If Expired() still returns True after the save, the form remains open for
                ' another key.
                Me.Close()
            End If

        End If

    End Sub
    '================================================
    '---------------------------------
    Private Function CheckedOption() As String
        ' Returns the caption of the first checked radio button in this order. With none checked
        ' the result is Nothing. Renaming a caption changes both which keys validate, through
        ' RetCode, and the value stored in sysModules1.C2.
        If rdAll.Checked = True Then
            CheckedOption = rdAll.Text
        ElseIf rdEmployees.Checked = True Then
            CheckedOption = rdEmployees.Text
        ElseIf rdCustomers.Checked = True Then
            CheckedOption = rdCustomers.Text
        ElseIf rdPurchaseOrders.Checked = True Then
            CheckedOption = rdPurchaseOrders.Text
        ElseIf rdInventory.Checked = True Then
            CheckedOption = rdInventory.Text
        ElseIf rdReports.Checked = True Then
            CheckedOption = rdReports.Text
        End If
    End Function
    '------------------------------
    Private Sub frmEnterKey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the company name and current expiry display from the first sysKeys row. With no
        ' row, the expiry label shows today and the name stays as designed.
        Dim fld As String
        '---------------------------------------
        Dim RS As New Recordset
        '------------------------------------------
        RS = FetchRs("Select * from sysKeys")
        ' Default shown when sysKeys has no row.
        lblExpiresOn.Text = Today.Date.ToString("dd/MM/yyyy")
        With RS
            ' Only the first record is read; other rows in sysKeys are ignored.
            If .EOF = False Then
                '------------------
                lblCompanyName.Text = CType(RS.Fields("c2").Value, String)
                ' The company name length feeds RetCode in VerifyKey, so it is shown but locked
                ' against edits here.
                lblCompanyName.Enabled = False
                '-----------------------------
                If RS.Fields("c4").Value Is DBNull.Value Then
                    ' A null C4 means no stored expiry, so today's date is shown instead.
                    lblExpiresOn.Text = Today.Date.ToString("dd/MM/yyyy")

                Else
                    '-----------------------------

                    '-----------Some Conversions Here TO AVOID PROBLEMS WITH THE REGIONALS SETTINGS----
                    Try
                        ' The reordering below assumes the decrypted text is in dd/MM/yyyy form,
                        ' using the same Mid positions as VerifyKey.
                        fld = Decrypt(RS.Fields("c4").Value)
                        If Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "M" Then
                            ' Month-first culture: for example, 31/12/2025 becomes 12/31/2025
                            ' before the Date conversion below.
                            fld = Mid(fld, 4, 2) & "/" & Mid(fld, 1, 2) & "/" & Mid(fld, 7, 4)
                        ElseIf Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern.Substring(0, 1) = "y" Then
                            fld = Mid(fld, 7, 4) & "/" & Mid(fld, 4, 2) & "/" & Mid(fld, 1, 2)
                        End If

                    Catch ex As Exception
                        ' If Decrypt fails, fld may be unset, and the conversion below can then
                        ' throw outside this Try.
                        MsgBox(Err.Description, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, AppTitle)
                    End Try

                    ' CType parses with the current culture, which the reordering above matched;
                    ' the result is formatted back to dd/MM/yyyy for display.
                    lblExpiresOn.Text = CType(fld, Date).ToString("dd/MM/yyyy")
                End If

                '------------------
                txtKey1.Focus()
            End If
        End With
        '-------------
        RS.Close()
    End Sub
    '---------------------------
    Private Sub txtKey1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey1.KeyUp
        ' Reassigning Text moves the caret to the start, so the next line puts it back at the end
        ' before the user keeps typing.
        txtKey1.Text = UCase(txtKey1.Text)
        txtKey1.Select(Len(txtKey1.Text), 1)
        ' Five characters fill a box, so focus advances to the next one.
        If Len(txtKey1.Text) = 5 Then
            txtKey2.Focus()
        End If
    End Sub

    Private Sub txtKey2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey2.KeyUp
        txtKey2.Text = UCase(txtKey2.Text)
        txtKey2.Select(Len(txtKey2.Text), 1)
        If Len(txtKey2.Text) = 5 Then
            txtKey3.Focus()
        End If

    End Sub

    Private Sub txtKey3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey3.KeyUp
        txtKey3.Text = UCase(txtKey3.Text)
        txtKey3.Select(Len(txtKey3.Text), 1)
        If Len(txtKey3.Text) = 5 Then
            txtKey4.Focus()
        End If
    End Sub

    Private Sub txtKey4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey4.KeyUp
        txtKey4.Text = UCase(txtKey4.Text)
        txtKey4.Select(Len(txtKey4.Text), 1)
        If Len(txtKey4.Text) = 5 Then
            txtKey5.Focus()
        End If
    End Sub

    Private Sub txtKey5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKey5.KeyUp
        txtKey5.Text = UCase(txtKey5.Text)
        ' The last box has no following box, so it only uppercases and repositions the caret.
        txtKey5.Select(Len(txtKey5.Text), 1)
    End Sub

    Private Sub frmEnterKey_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' lblCompanyName is also in the GotFocus handler below, which casts the sender to TextBox,
        ' so despite its prefix this control must be a TextBox.
        lblCompanyName.Focus()
    End Sub
''' <summary>
''' The box the on-screen keyboard types into. It is set whenever one of the key boxes or the
''' company name gets focus, and stays Nothing until then.
''' </summary>
Public CtrlDisplayAt As TextBox


    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click
        ' Each on-screen key first checks that a target box has been chosen, then appends its
        ' character to the end of that box's text.
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "0"
    End Sub

    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "1"
    End Sub

    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "2"
    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "3"
    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "4"
    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "5"
    End Sub

    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "6"
    End Sub

    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "7"
    End Sub

    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "8"
    End Sub

    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "9"
    End Sub

    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' The empty check matters because Mid with a length of -1 throws.
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub


    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Q"
    End Sub

    Private Sub cmdW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdW.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "W"
    End Sub

    Private Sub cmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdE.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "E"
    End Sub

    Private Sub cmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdR.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "R"
    End Sub

    Private Sub cmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdT.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "T"
    End Sub

    Private Sub cmdY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdY.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Y"
    End Sub

    Private Sub cmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdU.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "U"
    End Sub

    Private Sub cmdI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdI.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "I"
    End Sub

    Private Sub cmdO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdO.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "O"
    End Sub

    Private Sub cmdP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "P"
    End Sub

    Private Sub cmdA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdA.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "A"
    End Sub

    Private Sub cmdS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdS.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "S"
    End Sub

    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdD.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "D"
    End Sub

    Private Sub cmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "F"
    End Sub

    Private Sub cmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdG.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "G"
    End Sub

    ''' <summary>
    ''' This button appends H like the other letter keys.
    ''' </summary>
    Private Sub cmdH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdH1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "H"
    End Sub

    Private Sub cmdJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "J"
    End Sub

    Private Sub cmdK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdK.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "K"
    End Sub

    Private Sub cmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdL.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "L"
    End Sub

    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "Z"
    End Sub

    Private Sub cmdX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdX.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "X"
    End Sub

    Private Sub cmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdC.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "C"
    End Sub

    Private Sub cmdV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdV.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "V"
    End Sub

    Private Sub cmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdB.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "B"
    End Sub

    Private Sub cmdN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdN.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "N"
    End Sub

    Private Sub cmdM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdM.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "M"
    End Sub

    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Clears only the box currently targeted, not all five key boxes.
        CtrlDisplayAt.Text = ""
    End Sub

    Private Sub CmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSpace.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' A space can be entered this way and counts toward a box's five characters, shifting the
        ' fixed positions VerifyKey reads.
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & " "
    End Sub


    ''' <summary>
    ''' On-screen buttons are not in this list, so clicking one leaves CtrlDisplayAt on the last
    ''' focused box. That lets repeated button clicks keep filling it.
    ''' </summary>
    Private Sub txtKey1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey1.GotFocus, txtKey2.GotFocus, txtKey3.GotFocus, txtKey4.GotFocus, txtKey5.GotFocus, lblCompanyName.GotFocus
        Dim ctrl As TextBox = CType(sender, TextBox)
        CtrlDisplayAt = ctrl
    End Sub

    ''' <summary>
    ''' On-screen keys change Text without firing KeyUp, so these TextChanged handlers advance focus
    ''' at five characters for both typing and button input.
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


    Private Sub txtKey1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKey1.LostFocus, txtKey2.LostFocus, txtKey3.LostFocus, txtKey4.LostFocus, txtKey5.LostFocus
        Dim ctrl As TextBox = CType(sender, TextBox)
        ' Uppercasing on leave also covers pasted text, which may not trigger KeyUp;
        ' lblCompanyName is not in this list.
        ctrl.Text = UCase(ctrl.Text)
    End Sub


End Class
