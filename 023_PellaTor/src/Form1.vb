Imports System.Data.SqlClient

Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Start: Load runs the backup and closes the form; Mono then disposes the form before Run shows it,
    ''' which ends the run here.
    ''' </summary>
    Public Shared Sub Main()
        Dim frm As New Form1
        Try
            Application.Run(frm)
        Catch ex As ObjectDisposedException When frm.IsDisposed
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the designer's Opacity of 0, this keeps the window unseen while the backup runs.
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

        Dim cn As SqlConnection = Nothing
        Try
            Dim cmd As SqlCommand
            Dim strConn As String

            strConn = "server=(local)\obsatia;database=master;Uid=backup_user;Pwd=YOUR_PASSWORD"

            cn = New SqlConnection(strConn)
            cn.Open()

            cmd = New SqlCommand("sp_EPOSBackup", cn)
            ' Seconds: 20000 is about 5.5 hours, so a long backup isn't cut off at the 30-second
            ' default.
            cmd.CommandTimeout = 20000
            cmd.ExecuteScalar()

            cn.Close()

            cn = Nothing

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Close()
        Finally
            If cn IsNot Nothing Then cn.Dispose()
        End Try
    End Sub
End Class
