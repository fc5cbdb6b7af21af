' Switches the application's shared database connection to a branch chosen from the Multidbs
' table. On load the combo lists the branch names. The second button reads that branch's server,
' database and credentials, closes Conn and reopens it against that database. It also rebuilds
' sqlstr and calls Open_SqlConnection1. On failure the earlier connection is restored.
Imports ADODB
Public Class frmMultiBranches

    Private Sub frmMultiBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillCombo(cmbMultiBranches, "Select BranchName from Multidbs")

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim mdbname As String
        Dim mServer As String
        Dim mUserID As String
        Dim mPassword As String

        If cmbMultiBranches.Text <> "" Then
            Dim rsMulti As New ADODB.Recordset
            ' Quotes are doubled so a branch name containing an apostrophe still matches, and the
            ' current row supplies the settings.
            rsMulti = FetchRs("Select * from Multidbs where BranchName='" & Replace(cmbMultiBranches.Text, "'", "''") & "'")
            mdbname = rsMulti.Fields("dbname").Value
            mServer = rsMulti.Fields("Server").Value
            mUserID = rsMulti.Fields("UserID").Value
            mPassword = rsMulti.Fields("Password").Value
            rsMulti.Close()
            ' Saved before closing so a failed switch can reopen the previous database.
            Dim mOldConn As String = Conn.ConnectionString
            Conn.Close()
            Try
                Conn.Open("Driver={SQL Server};Server=" & mServer & ";Database=" & mdbname & ";Uid=" & mUserID & ";Pwd=" & mPassword)
                ' sqlstr is assigned before Open_SqlConnection1, which is called next.
                sqlstr = "server=" & mServer & ";database=" & mdbname & ";Uid=" & mUserID & ";Pwd=" & mPassword
                Open_SqlConnection1()
            Catch ex As Exception
                MsgBox("Error in connecting to selected Branch," & Err.Description, MsgBoxStyle.Information, AppTitle)
                ' The old connection is reopened only if Conn is still closed after the failed
                ' attempt.
                If Conn.State = ObjectStateEnum.adStateClosed Then Conn.Open(mOldConn)
                Exit Sub
            End Try
            MsgBox("Connected to " & Me.cmbMultiBranches.Text & " Branch", MsgBoxStyle.Information, AppTitle)
            Me.Close()
        End If
    End Sub
End Class
