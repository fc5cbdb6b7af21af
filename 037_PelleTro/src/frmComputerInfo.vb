''' <summary>
''' On button click, joins the processor, C volume serial, motherboard and MAC identifiers, hashes
''' them with MD5 and shows the uppercased result.
''' </summary>
Public Class frmComputerInfo

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Dim clsCompInfo As New clsComputerInfo
        Dim strDiskSerialNo As String


        Dim strProcessorId As String = clsCompInfo.GetProcessorId()
        strDiskSerialNo = clsCompInfo.GetVolumeSerial("C")
        Dim strMotherBoardID As String = clsCompInfo.GetMotherBoardID()
        Dim strMACAddress As String = clsCompInfo.GetMACAddress()

        ' The concatenation order is part of the fingerprint, so reordering changes the hash for
        ' the same machine.
        Dim strMD5 As String = UCase(clsCompInfo.getMD5Hash(strProcessorId & strDiskSerialNo & strMotherBoardID & strMACAddress))

        Me.TextBox1.Text = strMD5


    End Sub
End Class
