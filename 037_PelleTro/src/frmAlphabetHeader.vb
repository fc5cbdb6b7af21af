''' <summary>
''' Provides a clickable keyboard that types into a TextBox belonging to another form. Each digit,
''' lowercase letter, space and symbol button adds its single character to the end of
''' CtrlDisplayAt.Text, while the backspace and clear buttons remove text from it. The caller must
''' assign CtrlDisplayAt, and optionally restrictlength, before the buttons are used, because no
''' handler creates or finds a target on its own. The append handlers share one length rule, so when
''' a positive limit is set the target does not grow past restrictlength through these buttons. The
''' form keeps no text of its own, and the target box holds all state.
''' </summary>
Public Class frmAlphabetHeader
    ''' <summary>
    ''' Target box that receives the typed characters. It is owned by the caller, which sets it
    ''' after creating this form, and each handler reads and rewrites its Text directly rather than
    ''' keeping a copy.
    ''' </summary>
    Public CtrlDisplayAt As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Maximum length the append buttons allow for the target text. A value of zero or below turns
    ''' the limit off, because each guard tests restrictlength &gt; 0 first. Backspace and clear do
    ''' not look at it.
    ''' </summary>
    Public restrictlength As Integer


    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click
        ' Rejects the key when adding one more character would exceed the limit, by measuring the
        ' text plus a one-character probe. With restrictlength 5, "abcd" gives Len("abcd0") = 5,
        ' which is not greater than 5, so the fifth character is accepted. With "abcde" the result
        ' is 6, and the click does nothing.
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Appends at the end wherever the caret sits in the target box, and replaces the whole
        ' Text in one assignment, so the box sees one text change per click.
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "0"

    End Sub
    Private Sub cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        ' The probe used for measuring is "0" here too. Only its length of one matters, so the
        ' same guard serves each key whatever character it adds.
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "1"

    End Sub

    Private Sub cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "2"

    End Sub

    Private Sub cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "3"

    End Sub

    Private Sub cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "4"

    End Sub

    Private Sub cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd5.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "5"

    End Sub

    Private Sub cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd6.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "6"

    End Sub

    Private Sub cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd7.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "7"

    End Sub

    Private Sub cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "8"

    End Sub

    ''' <summary>
    ''' The digit keys end here. The same guard, probe and append pattern continues for the letters
    ''' and symbols below, so a change to the length rule has to be repeated in each handler.
    ''' </summary>
    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "9"

    End Sub

    ''' <summary>
    ''' Removes the last character of the target text. It skips the length limit, since shortening
    ''' the text cannot break it.
    ''' </summary>
    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Stops on empty text, because the Mid call below would otherwise ask for a length of -1,
        ' which Mid rejects with an ArgumentException.
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        ' Keeps characters 1 through Len-1 using Mid's one-based start. For example, "abc" becomes
        ' Mid("abc", 1, 2) = "ab", and a single "a" becomes the empty string.
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub

    ''' <summary>
    ''' Letter keys add lowercase characters only. No handler here switches case, so uppercase input
    ''' cannot come from this form.
    ''' </summary>
    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "q"
    End Sub

    Private Sub cmdW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdW.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "w"

    End Sub

    Private Sub cmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdE.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "e"

    End Sub

    Private Sub cmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdR.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "r"

    End Sub

    Private Sub cmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdT.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "t"

    End Sub

    Private Sub cmdY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdY.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "y"

    End Sub

    Private Sub cmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdU.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "u"

    End Sub

    Private Sub cmdI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdI.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "i"

    End Sub

    Private Sub cmdO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdO.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "o"

    End Sub


    Private Sub cmdP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "p"

    End Sub

    ''' <summary>
    ''' The A key starts the middle row of letters. Like the row above, each of these keys appends
    ''' one lowercase letter at the end of the text and counts toward the limit.
    ''' </summary>
    Private Sub cmdA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdA.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "a"

    End Sub

    Private Sub cmdS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdS.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "s"

    End Sub

    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdD.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "d"

    End Sub

    Private Sub cmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "f"

    End Sub

    Private Sub cmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdG.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "g"

    End Sub

    ''' <summary>
    ''' The handler name carries a trailing 1 but still appends a plain "h", so the name cannot be
    ''' used to tell which letter a button produces.
    ''' </summary>
    Private Sub cmdH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdH1.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "h"

    End Sub

    Private Sub cmdJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJ.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "j"

    End Sub


    Private Sub cmdK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdK.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "k"

    End Sub

    Private Sub cmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdL.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "l"

    End Sub

    ''' <summary>
    ''' The Z to M keys form the last row of letters and follow the same append rule and length
    ''' limit as the rows above.
    ''' </summary>
    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "z"

    End Sub

    Private Sub cmdX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdX.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "x"

    End Sub

    Private Sub cmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdC.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "c"

    End Sub

    Private Sub cmdV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdV.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "v"

    End Sub

    Private Sub cmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdB.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "b"

    End Sub

    Private Sub cmdN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdN.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "n"

    End Sub

    Private Sub cmdM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdM.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "m"

    End Sub

    ''' <summary>
    ''' Empties the target with no length test, since an empty text meets any limit. It leaves
    ''' restrictlength and CtrlDisplayAt unchanged, so typing can resume at once.
    ''' </summary>
    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""

    End Sub

    Private Sub CmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSpace.Click
        ' A space counts like any other character. It uses up one position of the limit and can
        ' block later keys.
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + " "

    End Sub

    ''' <summary>
    ''' Load does nothing, so the form adds no starting text and depends entirely on the fields the
    ''' caller assigned.
    ''' </summary>
    Private Sub frmAlphabetHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The three symbol buttons append ".", "@" and "_" in that order, and each obeys the same
    ''' length limit as the letters.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "."
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "@"
    End Sub

    ''' <summary>
    ''' This is the last of the append handlers. Once a positive restrictlength is reached, this
    ''' click and the other append clicks are ignored until backspace or clear shortens the text.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If restrictlength > 0 And Len(CtrlDisplayAt.Text + "0") > restrictlength Then Exit Sub
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text + "_"
    End Sub
End Class
