Imports System.IO.Ports
''' <summary>
''' Serial port used by clsPOS to write to an RS232 customer display, over System.IO.Ports.SerialPort.
''' Port takes a port name ("COM1", "/dev/ttyS0") or a port number (1 is COM1, or /dev/ttyS0 off Windows).
''' </summary>
Public Class Rs232
    Public Enum DataParity
        Parity_None = 0
        Parity_Odd = 1
        Parity_Even = 2
        Parity_Mark = 3
    End Enum
    Public Enum DataStopBit
        StopBit_1 = 1
        StopBit_2 = 2
    End Enum

    Private mPort As New SerialPort

    Public Property Port() As String
    Public Property BaudRate() As Integer = 9600
    Public Property DataBit() As Integer = 8
    Public Property StopBit() As DataStopBit = DataStopBit.StopBit_1
    Public Property Parity() As DataParity = DataParity.Parity_None
    ''' <summary>
    ''' Read and write timeout in milliseconds.
    ''' </summary>
    Public Property Timeout() As Integer = 500

    Public Sub Open()
        Dim n As Integer
        If Integer.TryParse(Port, n) Then
            mPort.PortName = If(Environment.OSVersion.Platform = PlatformID.Unix, "/dev/ttyS" & (n - 1), "COM" & n)
        Else
            mPort.PortName = Port
        End If
        mPort.BaudRate = BaudRate
        mPort.DataBits = DataBit
        mPort.StopBits = If(StopBit = DataStopBit.StopBit_2, StopBits.Two, StopBits.One)
        mPort.Parity = CType(Parity, Parity)
        mPort.ReadTimeout = Timeout
        mPort.WriteTimeout = Timeout
        mPort.Open()
    End Sub

    Public Property Dtr() As Boolean
        Get
            Return mPort.DtrEnable
        End Get
        Set(ByVal value As Boolean)
            mPort.DtrEnable = value
        End Set
    End Property

    Public Property Rts() As Boolean
        Get
            Return mPort.RtsEnable
        End Get
        Set(ByVal value As Boolean)
            mPort.RtsEnable = value
        End Set
    End Property

    Public Sub Write(ByVal Buffer As String)
        mPort.Write(Buffer)
    End Sub

    Public Sub Close()
        If mPort.IsOpen Then mPort.Close()
    End Sub
End Class
