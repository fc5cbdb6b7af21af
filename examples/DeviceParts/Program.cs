// Drives the device parts that no program uses (002+016, 003+027, 004+028, 005+021, 009, 026+030)
// against the device stand-ins in stubs/Devices, and prints what each did. 001 (repository browser)
// and 015 (Excel interfaces) have no device behind them and are only built with it.
// Run: xvfb-run -a mono examples/DeviceParts/bin/Debug/DeviceParts.exe
using System;

static class Program
{
    [STAThread]
    static void Main()
    {
        var coCash = new AxCOCASHLib.AxOPOSCashDrawer();
        coCash.CreateControl();
        coCash.StatusUpdateEvent += (s, e) => Console.WriteLine("COCASH drawer status " + e.data);
        coCash.Open("COCASH1");
        coCash.ClaimDevice(1000);
        coCash.DeviceEnabled = true;
        Console.WriteLine("COCASH OpenDrawer: " + coCash.OpenDrawer());
        coCash.ReleaseDevice();
        coCash.Close();

        var drawer = new AxOPOSDRAWERLib.AxOPOSDRAWER();
        drawer.CreateControl();
        drawer.Open("DRAWER1");
        drawer.Claim(1000);
        drawer.DeviceEnabled = true;
        Console.WriteLine("OPOSDRAWER OpenDrawer: " + drawer.OpenDrawer());
        drawer.Release();
        drawer.Close();

        var coDisp = new AxCODISPLib16.AxOPOSLineDisplay();
        coDisp.CreateControl();
        coDisp.Open("CODISP1");
        coDisp.ClaimDevice(1000);
        coDisp.DeviceEnabled = true;
        coDisp.DisplayText("Welcome", 0);
        Console.WriteLine("CODISP shows: " + Devices.LineDisplay.TextOn("CODISP1"));
        coDisp.Close();

        var lineDisplay = new AxLINEDISPLAYLib.AxLineDisplay();
        lineDisplay.CreateControl();
        lineDisplay.Open("LINEDISPLAY1");
        lineDisplay.Claim(1000);
        lineDisplay.DeviceEnabled = true;
        lineDisplay.DisplayText("Total 12.34", 0);
        Console.WriteLine("LINEDISPLAY shows: " + Devices.LineDisplay.TextOn("LINEDISPLAY1"));
        lineDisplay.Close();

        var msr = new AxMSRLib.AxMSR();
        msr.CreateControl();
        msr.DataEvent += (s, e) => Console.WriteLine("MSR card " + msr.AccountNumber + " track 2 " + msr.Track2Data);
        msr.Open("MSR1");
        msr.ClaimDevice(1000);
        msr.DeviceEnabled = true;
        msr.DataEventEnabled = true;
        Devices.Msr.Swipe("MSR1", "%B4111111111111111^TEST/CARD^2812?", ";4111111111111111=2812?");
        msr.Close();

        var scale = new AxSCALELib.AxScale();
        scale.CreateControl();
        scale.Open("SCALE1");
        scale.Claim(1000);
        scale.DeviceEnabled = true;
        Devices.Scale.Place("SCALE1", 1250);
        int grams = 0;
        Console.WriteLine("Scale ReadWeight: " + scale.ReadWeight(ref grams, 1000) + ", " + grams + " g");
        scale.Close();
    }
}
