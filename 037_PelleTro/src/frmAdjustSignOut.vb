''' <summary>
''' Clock In Adjustment: lists the staff still signed in on User_ClockIn_ClockOut and lets a
''' user with that access right sign one of them out at a chosen date and time.
''' </summary>
Public Class frmAdjustSignOut

    Private Const SignedInQuery As String = "Select * from User_ClockIn_ClockOut where ClockedIn=1 and isnull(ClockedOut,0)=0 order by ClockedInDateTime"

    Private Sub frmAdjustSignOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetFormColors(Me)
        Catch ex As Exception
        End Try
        dtpSignOut.Value = Now
        LoadSignedIn()
    End Sub

    Private Sub LoadSignedIn()
        lstSignedIn.Items.Clear()
        Dim dt As DataTable = LoadDataTable(SignedInQuery)
        For i As Integer = 0 To dt.Rows.Count - 1
            lstSignedIn.Items.Add(dt.Rows(i)("UserCode") & "   Signed In At: " & dt.Rows(i)("ClockedInDateTime"))
        Next
        dt.Dispose()
    End Sub

    Private Sub cmdSignOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSignOut.Click
        If lstSignedIn.SelectedIndex < 0 Then
            MsgBox("Please select a Sign In", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If
        Try
            Dim r As New ADODB.Recordset
            r.Open(SignedInQuery, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            For i As Integer = 1 To lstSignedIn.SelectedIndex
                r.MoveNext()
            Next
            If Not r.EOF Then
                If dtpSignOut.Value < r.Fields("ClockedInDateTime").Value Then
                    r.Close()
                    MsgBox("Sign Out cannot be before Sign In", MsgBoxStyle.Information, AppTitle)
                    Exit Sub
                End If
                r.Fields("ClockedOut").Value = True
                r.Fields("ClockedOutDateTime").Value = dtpSignOut.Value
                r.Fields("Br_Code").Value = gBranchCode
                r.Update()
            End If
            r.Close()
            MsgBox("Successfully Signed Out", MsgBoxStyle.Information, AppTitle)
            LoadSignedIn()
        Catch ex As Exception
            MsgBox("Error in Sign Out " & Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
