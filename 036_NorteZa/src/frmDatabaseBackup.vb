''' <summary>
''' Backs up the back office's database to a file (BACKUP DATABASE on the connected server).
''' </summary>
Public Class frmDatabaseBackup

    Private Sub frmDatabaseBackup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFormColors(Me)
        txtDatabase.Text = dbDatabase
        txtBackupFile.Text = "C:\Backup\" & dbDatabase & "_" & Format(Now, "yyyyMMdd_HHmm") & ".bak"
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        If Vldn_CheckNotNull(txtBackupFile, "Back up File") = False Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim cmd As New SqlClient.SqlCommand("BACKUP DATABASE @db TO DISK = @file")
            cmd.Parameters.AddWithValue("@db", txtDatabase.Text)
            cmd.Parameters.AddWithValue("@file", txtBackupFile.Text)
            cmd.CommandTimeout = 20000
            ExecuteParameterised(cmd)
            Me.Cursor = Cursors.Default
            MsgBox("Back up completed", MsgBoxStyle.Information, AppTitle)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Back up failed, " & ex.Message, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
