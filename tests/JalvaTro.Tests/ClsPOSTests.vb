Imports Devices
Imports JalvaTro
Imports Xunit

' The drawers and displays are the device stand-ins (stubs/Devices); what they did is read back
' from their DeviceLog. Each test uses its own device names, since device state is per name.
Public Class ClsPOSTests

    Private Shared Function Opened(ByVal deviceName As String) As Integer
        Return DeviceLog.Entries.Count(Function(l) l = "CashDrawer " & deviceName & " OpenDrawer")
    End Function

    <Theory>
    <InlineData(clsPOS.CompanyType.Toshiba, "DRWST")>
    <InlineData(clsPOS.CompanyType.Aures, "CashPT2100")>
    <InlineData(clsPOS.CompanyType.J2, "J2Drawer")>
    <InlineData(clsPOS.CompanyType.APG, "APGDrawer")>
    <InlineData(clsPOS.CompanyType.Epson, "EpsonDrawer")>
    <InlineData(clsPOS.CompanyType.DigiPos, "D510Drawer")>
    <InlineData(clsPOS.CompanyType.DigiPosA300, "A300Drawer")>
    Public Sub OpenCashDrawer_OpensTheBrandsDrawerOnce(ByVal brand As clsPOS.CompanyType, ByVal deviceName As String)
        Dim pos As New clsPOS
        pos.OpenCashDrawer(brand, deviceName)
        Assert.Equal(1, Opened(deviceName))
    End Sub

    <Fact>
    Public Sub CashDrawerStatus_Toshiba_ReadsTheDrawerOpenUntilPushedShut()
        Dim pos As New clsPOS
        Assert.False(pos.CashDrawerStatus_Toshiba("DRWEX"))
        pos.OpenCashDrawer(clsPOS.CompanyType.Toshiba, "DRWEX")
        Assert.True(pos.CashDrawerStatus_Toshiba("DRWEX"))
        CashDrawer.PushShut("DRWEX")
        Assert.False(pos.CashDrawerStatus_Toshiba("DRWEX"))
    End Sub

    <Theory>
    <InlineData(clsPOS.CompanyType.Toshiba, "TOSHIBA_LD")>
    <InlineData(clsPOS.CompanyType.DynamicTower, "TOWER_LD")>
    <InlineData(clsPOS.CompanyType.IBM, "IBM_LD")>
    <InlineData(clsPOS.CompanyType.SurePos, "SUREPOS_LD")>
    Public Sub DisplayCustomerDisplay_ShowsBothLinesOnTheBrandsDisplay(ByVal brand As clsPOS.CompanyType, ByVal deviceName As String)
        Dim pos As New clsPOS
        pos.DisplayCustomerDisplay(brand, "Milk 1L         1.20", "Total           1.20", deviceName)
        Assert.Equal("Milk 1L         1.20Total           1.20", LineDisplay.TextOn(deviceName))
        pos.DisplayCustomerDisplay(brand, "Bread           0.95", "", deviceName)
        Assert.Equal("Bread           0.95", LineDisplay.TextOn(deviceName))
    End Sub

    <Fact>
    Public Sub UnhandledBrands_LeaveDrawerAndDisplayAlone()
        Dim pos As New clsPOS
        pos.OpenCashDrawer(clsPOS.CompanyType.Partner, "NoBrandDrawer")
        pos.OpenCashDrawer(clsPOS.CompanyType.IBM, "NoBrandDrawer")
        pos.OpenCashDrawer(CType(99, clsPOS.CompanyType), "NoBrandDrawer")
        pos.DisplayCustomerDisplay(clsPOS.CompanyType.Epson, "Milk", "1.20", "NoBrandDisplay")
        pos.DisplayCustomerDisplay(CType(99, clsPOS.CompanyType), "Milk", "1.20", "NoBrandDisplay")
        Assert.Empty(DeviceLog.Entries.Where(Function(l) l.Contains(" NoBrand")))
    End Sub

    <Fact>
    Public Sub DrawerClaimedByAnotherControl_IsNotOpened()
        Dim other As New AxOPOSDRWLib.AxOPOSDRW
        other.CreateControl()
        other.Open("BusyDrawer")
        Assert.Equal(OposResult.OPOS_SUCCESS, other.Claim(0))
        Dim pos As New clsPOS
        pos.OpenCashDrawer(clsPOS.CompanyType.Toshiba, "BusyDrawer")
        Assert.Equal(0, Opened("BusyDrawer"))
        other.Release()
        other.Close()
        pos.OpenCashDrawer(clsPOS.CompanyType.Toshiba, "BusyDrawer")
        Assert.Equal(1, Opened("BusyDrawer"))
    End Sub
End Class
