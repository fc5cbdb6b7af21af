''' <summary>
''' Shows a stop message built from the shared StopNotes, StopType, StopDate and HasStop values and
''' decides whether OK may dismiss it. The Closing handler checks clickedOk, which only cmdOK sets,
''' so closing the window any other way ends the whole application. Double-clicking the message asks
''' for a key, and a key that matches an ObsatiaAds row sets HasBio to 0 in Branch_Information and
''' deletes that row. Button1 opens a payment page with the outstanding balance and branch name.
''' </summary>
Public Class frmWarningScreen
    Private clickedOk As Boolean
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        clickedOk = True
        Me.Close()
    End Sub

    Private Sub frmWarningScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A stop with no notes leaves nothing to read, so OK is disabled.
        If HasStop And StopNotes = "" Then
            cmdOK.Enabled = False
        End If

        Dim msg As String = StopNotes
        If StopType = "2" Then
            ' For type "2" the deadline is StopDate plus two days; for example, 1 day 3 h 5 min
            ' left gives HrsTxt = 24*1+3 = 27 and a display of "27:05:ss".
            Dim StoppedDate As DateTime = StopDate.AddDays(2)
            Dim TimeLeft As TimeSpan = StoppedDate.Subtract(DateTime.Now)
            Dim DayTxt As String = TimeLeft.Days.ToString.PadLeft(2, "0"c)
            Dim HrsTxt As Integer
            If CDbl(DayTxt) > 0 Then
                HrsTxt = CInt(24 * CDbl(DayTxt) + TimeLeft.Hours)
            Else
                HrsTxt = TimeLeft.Hours
            End If
            Dim StrHrs As String = HrsTxt.ToString.PadLeft(2, "0"c)
            Dim StrMinutes As String = TimeLeft.Minutes.ToString.PadLeft(2, "0"c)
            Dim StrSeconds As String = TimeLeft.Seconds.ToString.PadLeft(2, "0"c)

            msg = msg & vbCrLf & "Services would be suspended in " & StrHrs & ":" & StrMinutes & ":" & StrSeconds
        End If

        Label1.Text = msg
        ' DateDiff by Day counts calendar-day boundaries, so OK is disabled from the day after
        ' StopDate even while the two-day countdown still runs.
        If StopType = "2" And DateDiff(DateInterval.Day, StopDate, Date.Now) > 0 Then
            cmdOK.Enabled = False
        End If
        ' UCase makes "i" and "I" both block OK.
        If UCase(StopType) = "I" Then
            cmdOK.Enabled = False
        End If
    End Sub
    Private Sub frmWarningScreen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not clickedOk Then
            Application.Exit()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        Dim ofrm As New frmAlphaNumericPad
        ofrm.CallingForm = "Enter Activation Key"
        ofrm.ShowDialog()
        ' An empty entry skips the lookup entirely.
        If ofrm.gEnteredText <> "" Then
            Dim dt As DataTable = LoadDataTable("Select * from ObsatiaAds where AdvImageURL='" & Replace(ofrm.gEnteredText, "'", "''") & "'")
            ' Both statements run only when at least one row matched the entered key.
            If dt.Rows.Count > 0 Then
                ExcuteQry_SqlConn_Scalar("Update Branch_Information set HasBio=0 ")
                ExcuteQry_SqlConn_Scalar("delete from  ObsatiaAds where AdvImageURL='" & Replace(ofrm.gEnteredText, "'", "''") & "'")
            End If
            dt.Dispose()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The balance is passed through getDecimalValue before being put into the query string,
        ' and Process.Start opens the address with the system's default handler.
        Dim myul As String = "http://www.vendor.example/rc1.asp?payment_amount=" & CStr(getDecimalValue(StopBalance)) & "&OrderDetails=" & gbranchname & "&ProDesc=Outstanding Payment"
        If myul <> "" Then
            System.Diagnostics.Process.Start(myul)
        End If
    End Sub
End Class
