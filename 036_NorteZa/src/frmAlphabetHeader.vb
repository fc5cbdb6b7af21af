''' <summary>
''' Implements an on-screen keyboard whose buttons edit the Text of whatever control CtrlDisplayAt
''' refers to at the moment each button is clicked. The digit, lowercase letter and space buttons
''' each add one character to the end of that text. A backspace button removes the last character,
''' and a clear button empties the text. Every handler first checks CtrlDisplayAt for Nothing and
''' does nothing while it is unset, so the target must be assigned elsewhere before any key has an
''' effect. CtrlDisplayAt is read again on every click, so pointing it at another control moves all
''' further typing there without changing any handler.
''' </summary>
Public Class frmAlphabetHeader


    ''' <summary>
    ''' Every character key below follows this pattern: read CtrlDisplayAt, stop if it is Nothing,
    ''' then rebuild Text as the old text plus one character, e.g. "12" becomes "120".
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click
        ' Without this guard, reading .Text on an unset target would raise a
        ' NullReferenceException on any click made before a target is chosen.
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' The character always lands at the end, whatever the caret position or selection in the
        ' target, because the whole Text is replaced by a concatenation.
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


    ''' <summary>
    ''' Last of the ten digit keys cmd0 through cmd9; none of them checks the length, so text can
    ''' grow without limit.
    ''' </summary>
    Private Sub cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "9"
    End Sub

    ''' <summary>
    ''' Backspace works by trimming the text rather than by sending a key, so it only ever removes
    ''' the final character.
    ''' </summary>
    Private Sub cmdBkp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBkp.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        ' Empty text must stop here, because with Len 0 the Mid call below would ask for a length
        ' of -1, which Mid rejects with an ArgumentException.
        If Len(CtrlDisplayAt.Text) = 0 Then Exit Sub
        ' Keeps characters 1 through Len-1, e.g. "ab7" (Len 3) becomes Mid("ab7", 1, 2) = "ab";
        ' one character becomes "" and the next press exits at the guard above.
        CtrlDisplayAt.Text = Mid(CtrlDisplayAt.Text, 1, Len(CtrlDisplayAt.Text) - 1)
    End Sub

    ''' <summary>
    ''' The letter keys follow the keyboard rows q to p, a to l and z to m, and each one appends a
    ''' lowercase letter; no handler here produces capitals.
    ''' </summary>
    Private Sub cmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "q"
    End Sub


    Private Sub cmdW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdW.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "w"
    End Sub

    Private Sub cmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdE.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "e"
    End Sub

    Private Sub cmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdR.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "r"
    End Sub

    Private Sub cmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdT.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "t"
    End Sub
    Private Sub cmdY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdY.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "y"
    End Sub

    Private Sub cmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdU.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "u"
    End Sub
    Private Sub cmdI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdI.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "i"
    End Sub
    Private Sub cmdO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdO.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "o"
    End Sub
    Private Sub cmdP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdP.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "p"
    End Sub

    Private Sub cmdA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdA.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "a"
    End Sub
    Private Sub cmdS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdS.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "s"
    End Sub
    Private Sub cmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdD.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "d"
    End Sub
    Private Sub cmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdF.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "f"
    End Sub

    Private Sub cmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdG.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "g"
    End Sub
    ''' <summary>
    ''' cmdH1 appends "h" like the other single-letter keys; the digit in its name has no effect on
    ''' the character added.
    ''' </summary>
    Private Sub cmdH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdH1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "h"
    End Sub
    Private Sub cmdJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "j"
    End Sub
    Private Sub cmdK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdK.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "k"
    End Sub
    Private Sub cmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdL.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "l"
    End Sub

    ''' <summary>
    ''' Bottom letter row; after these letters only the clear and space keys remain.
    ''' </summary>
    Private Sub cmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZ.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "z"
    End Sub

    Private Sub cmdX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdX.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "x"
    End Sub
    Private Sub cmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdC.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "c"
    End Sub
    Private Sub cmdV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdV.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "v"
    End Sub
    Private Sub cmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdB.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "b"
    End Sub
    Private Sub cmdN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdN.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "n"
    End Sub
    Private Sub cmdM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdM.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & "m"
    End Sub
    ''' <summary>
    ''' Clear sets Text to an empty string in one step instead of repeated backspaces, and like
    ''' every other key it does nothing while CtrlDisplayAt is Nothing.
    ''' </summary>
    Private Sub cmdClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear1.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = ""
    End Sub

    ''' <summary>
    ''' Space uses the same append path, so repeated presses build runs of spaces, and backspace
    ''' removes them one at a time like any other character.
    ''' </summary>
    Private Sub CmdSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSpace.Click
        If CtrlDisplayAt Is Nothing Then Exit Sub
        CtrlDisplayAt.Text = CtrlDisplayAt.Text & " "
    End Sub
End Class
