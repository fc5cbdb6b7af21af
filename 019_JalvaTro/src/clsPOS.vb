' Drives point-of-sale peripherals, cash drawers and customer line displays, by turning a
' CompanyType value into a call on the matching device handler. OpenCashDrawer and
' DisplayCustomerDisplay select a private handler for each type. Many handlers create an OPOS
' control or service object, open it by the logical DeviceName, claim it, act, then release and
' close it, all within one call, so no device stays held between calls. Other paths start a
' program from the application folder, write raw values to an I/O port through inpout32.dll, or
' send text over a serial port. Apart from the batch-file path, handler errors are caught and
' shown in a message box rather than returned to the caller.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports AxCashDrawer_CCO
Public Class clsPOS
    ''' <summary>
    ''' Caption for the message boxes that device errors raise here; the two serial-port methods use
    ''' their own "Connection Error" caption instead.
    ''' </summary>
    Private AppTitle As String = "Obsatia"
    ''' <summary>
    ''' Members without an explicit value count up from 0, so Toshiba is 0 and APG is 12; None is
    ''' set to 40, outside that run.
    ''' </summary>
    Public Enum CompanyType
        Toshiba
        Partner
        J2Display
        Aures
        Epson
        BatchFileBased
        Posligne
        PartnerPT6900
        RS232
        IBM
        DigiPosD510 'Start - 24/08/12 - Added Cash Drawer Name for A300 and D510
        DigiPosA300
        'End - 24/08/12 - Added Cash Drawer Name for A300 and D510
        APG     'Added on 2016-03-03
        None = 40
        ' The names the till passes, joined to the makes above.
        J2 = J2Display
        DigiPos = DigiPosD510
        Other = BatchFileBased
        EpsonFrance = Epson
        IBM_Display = IBM
        DynamicTower = Toshiba
        UnknownCompany = Epson
        SurePos = IBM
    End Enum
    ''' <summary>
    ''' Routes a drawer-open request by make. Values with no matching Case, such as RS232, IBM and
    ''' their aliases, fall through silently, and nothing is returned in any case.
    ''' </summary>
    Sub OpenCashDrawer(ByVal tCompanyType As CompanyType, ByVal DeviceName As String)
        Select Case tCompanyType
            Case CompanyType.Toshiba
                OpenCashDrawerForToshiba(DeviceName)

            Case CompanyType.Partner

            'Start - added Code For Aures KeyBoard Command to Open CashDrawer
            Case CompanyType.Aures
                OpenCashDrawerForAures(DeviceName)
            'End - added Code For Aures KeyBoard Command to Open CashDrawer
            Case CompanyType.J2Display
                OpenCashDrawerForJ2(DeviceName)
            Case CompanyType.Epson
                OpenCashDrawerForEpson(DeviceName)
            Case CompanyType.BatchFileBased
                OpenCashDrawerForBatchFileBased(DeviceName)
            Case CompanyType.Posligne
                OpenCashDrawerForPosligne(DeviceName)
            Case CompanyType.PartnerPT6900
                OpenCashDrawerForPartnerPT6900(DeviceName)
            'Start - 24/08/12 - Added Cash Drawer Name for A300 and D510
            Case CompanyType.DigiPosD510
                OpenCashDrawerForDigiposD510(DeviceName)
            Case CompanyType.DigiPosA300
                OpenCashDrawerForDigiposA300(DeviceName)
            'End - 24/08/12 - Added Cash Drawer Name for A300 and D510
            Case CompanyType.APG   'Added on 2016-03-03
                OpenCashDrawerForAPG(DeviceName)
            Case CompanyType.None
                OpenCashDrawerForNone()
        End Select
    End Sub
    ''' <summary>
    ''' Only the Toshiba, Epson, RS232 and IBM values and their aliases reach a handler; any other
    ''' type produces no output.
    ''' </summary>
    Sub DisplayCustomerDisplay(ByVal tCompanyType As CompanyType, ByVal Line1 As String, ByVal line2 As String, ByVal DeviceName As String)
        Select Case tCompanyType
            Case CompanyType.Toshiba
                DisplayCustomerDisplayForToshiba(Line1, line2, DeviceName)
            Case CompanyType.Epson
                DisplayCustomerDisplayForEpson(Line1, line2, DeviceName)
            Case CompanyType.RS232
                DisplayCustomerDisplayForRS232(Line1, line2, DeviceName)
            Case CompanyType.IBM
                DisplayCustomerDisplayForIBM(Line1, line2, DeviceName)
            Case CompanyType.None

        End Select
    End Sub
    Private Sub DisplayCustomerDisplayForIBM(ByVal Line1 As String, ByVal line2 As String, ByVal DeviceName As String)
        Try
            Dim objIBM As New AxOposLineDisplay_CCO.AxOPOSLineDisplay
            ' The ActiveX wrapper is not placed on a form, so CreateControl must create the
            ' underlying control before Open can be called on it.
            objIBM.CreateControl()
            objIBM.Open(DeviceName)
            ' The order Open, claim, enable matters in OPOS: the device must be claimed before it
            ' can be enabled, and enabled before it accepts text. The claim waits up to 10000 ms.
            objIBM.ClaimDevice(10000)
            objIBM.DeviceEnabled = True
            Dim sCashierLine As String, sCustomerLine As String
            ' Len treats Nothing as length 0, and an unassigned String joins as empty, so a null
            ' or empty line simply adds nothing. For example, Line1 "TOTAL" with line2 Nothing
            ' sends "TOTAL".
            If Len(Line1) > 0 Then sCashierLine = Line1
            If Len(line2) > 0 Then sCustomerLine = line2
            ' Both lines go out as one string with no separator, and the second argument 0 is the
            ' OPOS text attribute.
            objIBM.DisplayText(sCashierLine & sCustomerLine, 0)
            ' The device is disabled before release and close so that it is freed for other
            ' applications.
            objIBM.DeviceEnabled = False
            objIBM.ReleaseDevice()
            objIBM.Close()
        Catch ex As Exception
            ' Every device error is shown and swallowed here, so the caller cannot tell success
            ' from failure.
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Sub DisplayCustomerDisplayForToshiba(ByVal Line1 As String, ByVal line2 As String, ByVal DeviceName As String)
        Try

            ' Uses a different OPOS display control whose claim and release methods are named
            ' Claim and Release, but the sequence is the same as in the IBM handler.
            Dim objDSP As New AxOPOSDISPLib.AxOPOSDISP
            objDSP.CreateControl()

            ' Establish device access.
            ' Open and Claim the device, then enable it.
            objDSP.Open(DeviceName)
            objDSP.Claim(10000)
            objDSP.DeviceEnabled = True
            Dim sCashierLine As String, sCustomerLine As String
            If Len(Line1) > 0 Then sCashierLine = Line1
            If Len(line2) > 0 Then sCustomerLine = line2
            objDSP.DisplayText(sCashierLine & sCustomerLine, 0)

            ' Release the device for use by other applications.
            objDSP.DeviceEnabled = False
            objDSP.Release()
            ' Release the device exclusive access.
            ' Disable the control and detach from device.
            objDSP.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Sub DisplayCustomerDisplayForNone()

    End Sub
    ''' <summary>
    ''' Opens a drawer through the OPOS drawer control. If the 200 ms claim fails, the exception
    ''' skips OpenDrawer, so the drawer stays shut and only a message box appears.
    ''' </summary>
    Private Sub OpenCashDrawerForToshiba(ByVal DeviceName As String)
        Try
            Dim oPOSDrawer As New AxOPOSDRWLib.AxOPOSDRW
            oPOSDrawer.CreateControl()
            oPOSDrawer.Open(DeviceName)
            oPOSDrawer.Claim(200)
            oPOSDrawer.DeviceEnabled = True
            oPOSDrawer.OpenDrawer()
            oPOSDrawer.Release()
            oPOSDrawer.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the drawer reports DrawerOpened. If anything throws, a message box is
    ''' shown and the function ends without a Return, which yields False, so False covers both a
    ''' closed drawer and an unreachable one.
    ''' </summary>
    Public Function CashDrawerStatus_Toshiba(ByVal DeviceName As String) As Boolean
        Try
            Dim oPOSDrawer As New AxOPOSDRWLib.AxOPOSDRW
            oPOSDrawer.CreateControl()
            oPOSDrawer.Open(DeviceName)
            ' This uses a shorter claim wait than the drawer-open path, 50 ms rather than 200 ms.
            oPOSDrawer.Claim(50)
            oPOSDrawer.DeviceEnabled = True
            Dim bOpened As Boolean
            If oPOSDrawer.DrawerOpened = True Then
                bOpened = True
            Else
                bOpened = False
            End If
            oPOSDrawer.Release()
            oPOSDrawer.Close()
            Return bOpened
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Function
    'Start - added Code For Aures KeyBoard Command to Open CashDrawer
    Private Sub OpenCashDrawerForAures(ByVal DeviceName As String)
        Try
            ' Uses the _1_6_ interop library of the generic OPOS cash drawer; the J2 handler below
            ' runs the identical sequence.
            Dim dDrwr As New AxOposCashDrawer_1_6_Lib.AxOPOSCashDrawer
            dDrwr.CreateControl()
            dDrwr.Open(DeviceName)
            dDrwr.ClaimDevice(200)
            dDrwr.DeviceEnabled = True
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'Added on 2016-03-03
    Private Sub OpenCashDrawerForAPG(ByVal DeviceName As String)
        Try
            ' Same sequence as the Aures handler, but built on the _1_7_ interop library.
            Dim dDrwr As New AxOposCashDrawer_1_7_Lib.AxOPOSCashDrawer
            dDrwr.CreateControl()
            dDrwr.Open(DeviceName)
            dDrwr.ClaimDevice(200)
            dDrwr.DeviceEnabled = True
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Sub OpenCashDrawerForBatchFileBased(ByVal DeviceName As String)
        ' DeviceName is taken as a file name in the application folder. For example, "drawer.bat"
        ' with a startup path of C:\App runs C:\App\drawer.bat.
        Dim objStartInfo As New System.Diagnostics.ProcessStartInfo(Application.StartupPath + "\" + DeviceName)

        objStartInfo.WindowStyle = ProcessWindowStyle.Hidden

        Dim objproc As Process
        ' The process is started and not waited on. There is no Try here, so a missing file throws
        ' straight back to the caller of OpenCashDrawer.
        objproc = System.Diagnostics.Process.Start(objStartInfo)
    End Sub
    Private Sub OpenCashDrawerForJ2(ByVal DeviceName As String)
        Try
            Dim dDrwr As New AxOposCashDrawer_1_6_Lib.AxOPOSCashDrawer
            dDrwr.CreateControl()
            dDrwr.Open(DeviceName)
            dDrwr.ClaimDevice(200)
            dDrwr.DeviceEnabled = True
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'End - added Code For Aures KeyBoard Command to Open CashDrawer
    Private Sub OpenCashDrawerForPartnerPT6900(ByVal DeviceName As String)
        Try
            ' The three writes go to port &H40B9 and differ only in bit 1 (253 = 255 - 2), so that
            ' bit is pulsed low and then restored.
            Out(&H40B9, 255)
            ' Each Sleep holds the current level for 10 ms before the next write.
            Sleep(10)
            Out(&H40B9, 253)
            Sleep(10)
            Out(&H40B9, 255)
            Sleep(10)
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'Start - 24/08/12 - Added Cash Drawer Name for A300 and D510
    Private Sub OpenCashDrawerForDigiposD510(ByVal DeviceName As String)
        Try
            ' This is a service object rather than an ActiveX wrapper, so no CreateControl call is
            ' made; OpenService gets the object's own name and the logical DeviceName.
            Dim dDrwr As New ZalroZo.CashDrawerW_SO
            dDrwr.OpenService("ZalroZo.CashDrawerW_SO", DeviceName, Nothing)
            dDrwr.ClaimDevice(200)
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.CloseService()
            ' Dropping the reference after CloseService lets the object be released; the A300
            ' handler below does the same with its own library.
            dDrwr = Nothing
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    Private Sub OpenCashDrawerForDigiposA300(ByVal DeviceName As String)
        Try
            Dim dDrwr As New DigiCashDrawerLib.CashDrawer_SO
            dDrwr.OpenService("DigiCashDrawerLib.CashDrawer_SO", DeviceName, Nothing)
            dDrwr.ClaimDevice(200)
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.CloseService()
            dDrwr = Nothing
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'End - 24/08/12 - Added Cash Drawer Name for A300 and D510
    Private Sub OpenCashDrawerForPosligne(ByVal DeviceName As String)
        Try

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'Start - added Code For Epson Open CashDrawer
    Private Sub OpenCashDrawerForEpson(ByVal DeviceName As String)
        Try
            ' Same claim, enable, open and release sequence as the Aures handler, but on the _1_5_
            ' interop library.
            Dim dDrwr As New AxOposCashDrawer_1_5_Lib.AxOPOSCashDrawer
            dDrwr.CreateControl()
            dDrwr.Open(DeviceName)
            dDrwr.ClaimDevice(200)
            dDrwr.DeviceEnabled = True
            dDrwr.OpenDrawer()
            dDrwr.ReleaseDevice()
            dDrwr.Close()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Information, AppTitle)
        End Try
    End Sub
    'End - added Code For Epson Open CashDrawer
    Private Sub OpenCashDrawerForNone()

    End Sub
    Private Sub DisplayCustomerDisplayForEpson(ByVal Line1 As String, ByVal line2 As String, ByVal DeviceName As String)

    End Sub
    ''' <summary>
    ''' Port used by Rs2321. It stays 0 until set, so it must be assigned before Rs2321 is called.
    ''' </summary>
    Private _ComPortNo As Short
    Public Property ComPortNo() As Short
        Get
            Return _ComPortNo
        End Get
        Set(ByVal value As Short)
            _ComPortNo = value
        End Set
    End Property
    Public Sub DisplayCustomerDisplayForRS232(ByVal Line1 As String, ByVal line2 As String, ByVal DeviceName As String)
        ' Serial settings are 9600 baud, 8 data bits, 1 stop bit and no parity, and DeviceName is
        ' passed as the port.
        Dim objComPort As New Rs232
        Try
            With objComPort
                .Port = DeviceName
                .BaudRate = 9600
                .DataBit = 8
                .StopBit = Rs232.DataStopBit.StopBit_1
                .Parity = Rs232.DataParity.Parity_None
                .Timeout = 200
            End With

            objComPort.Open()
            ' DTR and RTS are raised after Open and before the write.
            objComPort.Dtr = True
            objComPort.Rts = True
            ' Both lines are sent as one string. For example, "TOTAL" and "12.50" go out as
            ' "TOTAL12.50".
            objComPort.Write(Line1 & (line2))
            objComPort.Close()
            objComPort = Nothing

        Catch ex As Exception
            ' Close is wrapped in its own Try because the port may never have opened; the original
            ' error is the one that is shown.
            Try
                objComPort.Close()
            Catch
            End Try
            objComPort = Nothing
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Same serial send as DisplayCustomerDisplayForRS232, except that the port comes from
    ''' ComPortNo instead of a device name.
    ''' </summary>
    Public Sub Rs2321(ByVal UpperLineDisplayStr As String, ByVal LowerLineDisplayStr As String)
        Dim objComPort As New Rs232
        Try
            With objComPort
                .Port = ComPortNo
                .BaudRate = 9600
                .DataBit = 8
                .StopBit = Rs232.DataStopBit.StopBit_1
                .Parity = Rs232.DataParity.Parity_None
                .Timeout = 200
            End With

            objComPort.Open()
            objComPort.Dtr = True
            objComPort.Rts = True
            objComPort.Write(UpperLineDisplayStr & LowerLineDisplayStr)
            objComPort.Close()
            objComPort = Nothing

        Catch ex As Exception
            Try
                objComPort.Close()
            Catch
            End Try
            objComPort = Nothing
            MessageBox.Show(ex.Message, "Connection Error", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Binds Inp to the Inp32 export of inpout32.dll, which reads a port address; the body is empty
    ''' because the runtime supplies the call.
    ''' </summary>
    <DllImport("inpout32.dll", EntryPoint:="Inp32", _
    ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function Inp(ByVal PortAddress As Integer) As Integer
    End Function
    ''' <summary>
    ''' Binds Out to Out32, which writes Value to a port address; the PartnerPT6900 drawer handler
    ''' uses it.
    ''' </summary>
    <DllImport("inpout32.dll", EntryPoint:="Out32", _
    ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Sub Out(ByVal PortAddress As Integer, _
    ByVal Value As Integer)
    End Sub
    ''' <summary>
    ''' The kernel32 Sleep call blocks the calling thread for the given milliseconds, and here it
    ''' spaces the port writes apart.
    ''' </summary>
    Public Declare Function Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer) As Long

End Class
