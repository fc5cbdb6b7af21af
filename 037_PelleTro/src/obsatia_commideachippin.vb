Imports System.Net.Sockets
Imports System.IO
Imports System.Threading

''' <summary>
''' Card payment through the terminal software (COMMIDEA): the caller sets the CC* inputs, shows the
''' form, and reads opauthcode, opstatus and opcashbackamt when it closes. The software listens on
''' the appSetting CommideaServer (host:port, default 127.0.0.1:25000); one record per line goes each
''' way: "T,id,type,CNP code,amount,gratuity,account" and back "status,auth code,cashback,message".
''' </summary>
Public Class obsatia_commideachippin
    Inherits System.Windows.Forms.Form

    Public CCTransID1 As String = ""
    Public AccountID1 As String = ""
    Public TerminalIP1 As String = ""
    Public CCCNPCPvalue As String = ""
    Public CCCNPCP As String = ""
    Public CCTType As String = ""
    Public CCTTypeValue As String = ""
    Public CCToPayAmt As Decimal
    Public CCGratuityAmt As String = "0"
    Public CCIsvx510 As String = ""

    Public opauthcode As String = ""
    Public opstatus As String = ""
    Public opcashbackamt As Decimal = 0

    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Private Client As TcpClient
    Private Worker As Thread

    Public Sub New()
        lblStatus = New System.Windows.Forms.Label
        cmdCancel = New System.Windows.Forms.Button
        lblStatus.Location = New System.Drawing.Point(12, 12)
        lblStatus.Size = New System.Drawing.Size(376, 80)
        lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        lblStatus.Name = "lblStatus"
        cmdCancel.Location = New System.Drawing.Point(148, 100)
        cmdCancel.Size = New System.Drawing.Size(104, 40)
        cmdCancel.Name = "cmdCancel"
        cmdCancel.Text = "Cancel"
        Me.ClientSize = New System.Drawing.Size(400, 152)
        Me.Controls.Add(lblStatus)
        Me.Controls.Add(cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ControlBox = False
        Me.Name = "obsatia_commideachippin"
        Me.Text = "Chip and Pin"
    End Sub

    ''' <summary>
    ''' Records sent before the transaction (Sentinel signs on first).
    ''' </summary>
    Protected Overridable Function SignOnRecords() As String()
        Return New String() {}
    End Function

    Private Sub obsatia_commideachippin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lblStatus.Text = CCTTypeValue & " " & Format(CCToPayAmt, "0.00") & vbCrLf & CCCNPCPvalue & vbCrLf & "Please follow the instructions on the terminal"
        Worker = New Thread(AddressOf RunTransaction)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    Private Sub RunTransaction()
        Dim Reply As String = ""
        Try
            Dim Server As String = System.Configuration.ConfigurationManager.AppSettings("CommideaServer")
            If Server = "" Then Server = "127.0.0.1:25000"
            Dim Parts() As String = Split(Server, ":")
            Client = New TcpClient(Parts(0), CInt(Parts(1)))
            Dim Stream As NetworkStream = Client.GetStream()
            Dim Writer As New StreamWriter(Stream, System.Text.Encoding.ASCII)
            Dim Reader As New StreamReader(Stream, System.Text.Encoding.ASCII)
            Writer.NewLine = vbCrLf
            Writer.AutoFlush = True
            For Each Rec As String In SignOnRecords()
                Writer.WriteLine(Rec)
                If Reader.ReadLine() <> "OK" Then
                    opstatus = "Sign on failed"
                    Exit Try
                End If
            Next
            Writer.WriteLine("T," & CCTransID1 & "," & CCTType & "," & CCCNPCP & "," & Format(CCToPayAmt, "0.00").Replace(",", ".") & "," & CCGratuityAmt & "," & AccountID1)
            Reply = Reader.ReadLine()
            Dim Fields() As String = Split(Reply & ",,,", ",")
            opstatus = Fields(0)
            If Fields(0) = "Success" Then
                opauthcode = Fields(1)
                opcashbackamt = getDecimalValue(Fields(2))
            End If
            Commidea_Chipandpinconnected = True
        Catch ex As Exception
            opstatus = "Failed: " & ex.Message
            Commidea_Chipandpinconnected = False
        Finally
            Try
                If Client IsNot Nothing Then Client.Close()
            Catch
            End Try
        End Try
        Try
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Catch
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancelling drops the connection; no auth code means the payment is not taken.
        opauthcode = ""
        opstatus = "Cancelled"
        Try
            If Client IsNot Nothing Then Client.Close()
        Catch
        End Try
        Me.Close()
    End Sub
End Class

''' <summary>
''' SENTINEL: the same exchange, signed on with the till's login id and PIN; approved only with
''' status Success.
''' </summary>
Public Class obsatia_sentinelchippin
    Inherits obsatia_commideachippin

    Protected Overrides Function SignOnRecords() As String()
        Return New String() {"L," & GCommidealoginid & "," & GCommideapinid}
    End Function
End Class
