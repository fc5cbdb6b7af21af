Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation

''' <summary>
''' Reads this machine's hardware identifiers for GetSystemID. Each read returns "" when the
''' machine does not report that identifier.
''' </summary>
Public Class clsComputerInfo

    Private Function ReadWmi(ByVal Query As String, ByVal PropertyName As String) As String
        Try
            Dim searcher As New ManagementObjectSearcher(Query)
            For Each mo As ManagementObject In searcher.Get()
                If mo(PropertyName) IsNot Nothing Then Return mo(PropertyName).ToString.Trim
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    Public Function GetProcessorId() As String
        Return ReadWmi("Select ProcessorId from Win32_Processor", "ProcessorId")
    End Function

    Public Function GetVolumeSerial(ByVal strDriveLetter As String) As String
        Return ReadWmi("Select VolumeSerialNumber from Win32_LogicalDisk where DeviceID='" & strDriveLetter & ":'", "VolumeSerialNumber")
    End Function

    Public Function GetMotherBoardID() As String
        Return ReadWmi("Select SerialNumber from Win32_BaseBoard", "SerialNumber")
    End Function

    ''' <summary>
    ''' The address of the first network adapter that has one, as hex digits.
    ''' </summary>
    Public Function GetMACAddress() As String
        Try
            For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                    Dim mac As String = nic.GetPhysicalAddress().ToString
                    If mac <> "" Then Return mac
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' MD5 of the text's UTF-8 bytes as lower-case hex.
    ''' </summary>
    Public Function getMD5Hash(ByVal strToHash As String) As String
        Dim md5Obj As New MD5CryptoServiceProvider
        Dim bytesToHash() As Byte = System.Text.Encoding.UTF8.GetBytes(strToHash)
        bytesToHash = md5Obj.ComputeHash(bytesToHash)
        Dim strResult As New System.Text.StringBuilder
        For Each b As Byte In bytesToHash
            strResult.Append(b.ToString("x2"))
        Next
        Return strResult.ToString
    End Function
End Class
