// Stand-in for the POS hardware: cash drawers, line displays, a magnetic stripe reader, a scale
// and the service-object drawers, each following the OPOS rules (Open, Claim, DeviceEnabled,
// Release, Close) with the OPOS result codes. State that belongs to the hardware (a drawer being
// open, the text on a display, who holds a claim) is kept per device name, so a new control
// object opened on the same name sees it.
// What the devices did is observable: every action is added to DeviceLog.Entries (in process)
// and appended to the file named by the DEVICES_LOG environment variable, else devices.log in
// the application folder. Lines read "<Kind> <DeviceName> <Action>[ <detail>]", for example
// "CashDrawer DRWST OpenDrawer" or "LineDisplay LD1 DisplayText Milk 1.20".
namespace Devices
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Threading;

    public static class OposResult
    {
        public const int OPOS_SUCCESS = 0, OPOS_E_CLOSED = 101, OPOS_E_CLAIMED = 102, OPOS_E_NOTCLAIMED = 103,
            OPOS_E_NOSERVICE = 104, OPOS_E_DISABLED = 105, OPOS_E_ILLEGAL = 106, OPOS_E_NOHARDWARE = 107,
            OPOS_E_OFFLINE = 108, OPOS_E_NOEXIST = 109, OPOS_E_EXISTS = 110, OPOS_E_FAILURE = 111,
            OPOS_E_TIMEOUT = 112, OPOS_E_BUSY = 113, OPOS_E_EXTENDED = 114;
        public const int OPOS_S_CLOSED = 1, OPOS_S_IDLE = 2, OPOS_S_BUSY = 3, OPOS_S_ERROR = 4;
    }

    public static class DeviceLog
    {
        private static readonly List<string> entries = new List<string>();

        public static string FilePath
        {
            get { return Environment.GetEnvironmentVariable("DEVICES_LOG") ?? Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices.log"); }
        }

        public static string[] Entries { get { lock (entries) return entries.ToArray(); } }

        public static void Clear() { lock (entries) entries.Clear(); }

        public static void Write(string line)
        {
            lock (entries)
            {
                entries.Add(line);
                try { File.AppendAllText(FilePath, DateTime.Now.ToString("s") + " " + line + Environment.NewLine); } catch (IOException) { }
            }
        }
    }

    /// <summary>What every OPOS device has: open/claim/enable/release/close and the result codes.</summary>
    public abstract class OposDevice
    {
        // Claims are held on the hardware: one holder per device name at a time.
        private static readonly Dictionary<string, OposDevice> claims = new Dictionary<string, OposDevice>(StringComparer.OrdinalIgnoreCase);
        private readonly List<object> sinks = new List<object>();
        private bool enabled;

        protected abstract string Kind { get; }
        public string DeviceName { get; set; }
        public int State { get; private set; } = OposResult.OPOS_S_CLOSED;
        public int ResultCode { get; set; }
        public int ResultCodeExtended { get; set; }
        public string CheckHealthText { get; set; } = "";
        public bool FreezeEvents { get; set; }
        public bool FreezEvents { get { return FreezeEvents; } set { FreezeEvents = value; } }
        public string DeviceDescription { get { return Kind + " stand-in"; } }
        public string ServiceObjectDescription { get { return Kind + " stand-in service object"; } }
        public int ServiceObjectVersion { get { return 1014000; } }
        public int ControlObjectVersion { get { return 1014000; } }

        public bool Claimed
        {
            get { lock (claims) { OposDevice d; return DeviceName != null && claims.TryGetValue(DeviceName, out d) && d == this; } }
        }

        public bool DeviceEnabled
        {
            get { return enabled; }
            set
            {
                if (Check(true) != OposResult.OPOS_SUCCESS) return;
                enabled = value;
                Log(value ? "Enable" : "Disable");
                if (value) OnEnabled();
            }
        }

        protected virtual void OnEnabled() { }

        protected void Log(string action) { DeviceLog.Write(Kind + " " + DeviceName + " " + action); }

        protected int Result(int code) { ResultCode = code; return code; }

        /// <summary>OPOS_SUCCESS when the device is open, claimed and (unless only claiming is asked) enabled.</summary>
        protected int Check(bool claimOnly)
        {
            if (State == OposResult.OPOS_S_CLOSED) return Result(OposResult.OPOS_E_CLOSED);
            if (!Claimed) return Result(OposResult.OPOS_E_NOTCLAIMED);
            if (!claimOnly && !enabled) return Result(OposResult.OPOS_E_DISABLED);
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int Open(string deviceName)
        {
            if (State != OposResult.OPOS_S_CLOSED) return Result(OposResult.OPOS_E_ILLEGAL);
            if (string.IsNullOrEmpty(deviceName)) return Result(OposResult.OPOS_E_NOEXIST);
            DeviceName = deviceName;
            State = OposResult.OPOS_S_IDLE;
            Log("Open");
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int Claim(int timeout)
        {
            if (State == OposResult.OPOS_S_CLOSED) return Result(OposResult.OPOS_E_CLOSED);
            DateTime until = DateTime.Now.AddMilliseconds(Math.Max(timeout, 0));
            while (true)
            {
                lock (claims)
                {
                    OposDevice holder;
                    if (!claims.TryGetValue(DeviceName, out holder) || holder == this)
                    {
                        claims[DeviceName] = this;
                        Log("Claim");
                        return Result(OposResult.OPOS_SUCCESS);
                    }
                }
                if (DateTime.Now >= until)
                {
                    Log("Claim failed: held by another control");
                    return Result(OposResult.OPOS_E_TIMEOUT);
                }
                Thread.Sleep(10);
            }
        }

        public int ClaimDevice(int timeout) { return Claim(timeout); }

        public int Release()
        {
            if (Check(true) != OposResult.OPOS_SUCCESS) return ResultCode;
            enabled = false;
            lock (claims) claims.Remove(DeviceName);
            Log("Release");
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int ReleaseDevice() { return Release(); }

        public int Close()
        {
            if (State == OposResult.OPOS_S_CLOSED) return Result(OposResult.OPOS_E_CLOSED);
            if (Claimed) Release();
            State = OposResult.OPOS_S_CLOSED;
            Log("Close");
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int CheckHealth(int level)
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) return ResultCode;
            CheckHealthText = "Internal HCheck: Successful";
            return Result(OposResult.OPOS_SUCCESS);
        }

        public void Advise(object sink) { lock (sinks) sinks.Add(sink); }
        public void Unadvise(object sink) { lock (sinks) sinks.Remove(sink); }

        /// <summary>Calls the named event method on every connected sink (as the device fires its events).</summary>
        protected void Raise(string eventName, params object[] args)
        {
            if (FreezeEvents) return;
            object[] current;
            lock (sinks) current = sinks.ToArray();
            foreach (object s in current)
            {
                System.Reflection.MethodInfo m = s.GetType().GetMethod(eventName);
                if (m != null) m.Invoke(s, args);
            }
        }
    }

    /// <summary>A cash drawer: OpenDrawer kicks it open; it stays open until pushed shut (PushShut or WaitForDrawerClose).</summary>
    public class CashDrawer : OposDevice
    {
        public const int CASH_SUE_DRAWERCLOSED = 0, CASH_SUE_DRAWEROPEN = 1;
        private static readonly HashSet<string> open = new HashSet<string>(StringComparer.OrdinalIgnoreCase);

        protected override string Kind { get { return "CashDrawer"; } }
        public bool CapStatus { get { return true; } }

        public bool DrawerOpened
        {
            get { if (Check(false) != OposResult.OPOS_SUCCESS) return false; lock (open) return open.Contains(DeviceName); }
        }

        public int OpenDrawer()
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) { Log("OpenDrawer refused " + ResultCode); return ResultCode; }
            lock (open) open.Add(DeviceName);
            Log("OpenDrawer");
            Raise("StatusUpdateEvent", CASH_SUE_DRAWEROPEN);
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int WaitForDrawerClose(int beepTimeout, int beepFrequency, int beepDuration, int beepDelay)
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) return ResultCode;
            PushShut(DeviceName);
            Raise("StatusUpdateEvent", CASH_SUE_DRAWERCLOSED);
            return Result(OposResult.OPOS_SUCCESS);
        }

        /// <summary>The cashier pushes the drawer shut.</summary>
        public static void PushShut(string deviceName)
        {
            lock (open) if (open.Remove(deviceName)) DeviceLog.Write("CashDrawer " + deviceName + " Closed");
        }
    }

    /// <summary>A line display (default two rows of twenty): keeps the text it was sent, per device name.</summary>
    public class LineDisplay : OposDevice
    {
        private static readonly Dictionary<string, string> shown = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        protected override string Kind { get { return "LineDisplay"; } }
        public int DeviceRows { get { return 2; } }
        public int DeviceColumns { get { return 20; } }
        public int Rows { get { return 2; } }
        public int Columns { get { return 20; } }
        public int DeviceWindows { get { return 0; } }
        public int CapBlink { get { return 0; } }

        /// <summary>The text the display now shows.</summary>
        public static string TextOn(string deviceName)
        {
            lock (shown) { string s; return shown.TryGetValue(deviceName, out s) ? s : ""; }
        }

        public int DisplayText(string data, int attribute)
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) return ResultCode;
            lock (shown) shown[DeviceName] = TextOn(DeviceName) + data;
            Log("DisplayText " + data);
            return Result(OposResult.OPOS_SUCCESS);
        }

        public int DisplayTextAt(int row, int column, string data, int attribute)
        {
            if (row < 0 || row >= Rows || column < 0 || column >= Columns) return Result(OposResult.OPOS_E_ILLEGAL);
            if (row == 0 && column == 0) ClearText();
            return DisplayText(data, attribute);
        }

        public int ClearText()
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) return ResultCode;
            lock (shown) shown[DeviceName] = "";
            Log("ClearText");
            return Result(OposResult.OPOS_SUCCESS);
        }

        // Enabling the display clears it and homes the cursor.
        protected override void OnEnabled()
        {
            lock (shown) shown[DeviceName] = "";
        }
    }

    /// <summary>A magnetic stripe reader: Swipe puts a card through it; enabled readers get a DataEvent.</summary>
    public class Msr : OposDevice
    {
        private static readonly List<Msr> readers = new List<Msr>();

        protected override string Kind { get { return "MSR"; } }
        public bool DataEventEnabled { get; set; }
        public int DataCount { get; private set; }
        public string Track1Data { get; private set; } = "";
        public string Track2Data { get; private set; } = "";
        public string Track3Data { get; private set; } = "";
        public string AccountNumber { get; private set; } = "";
        public string ExpirationDate { get; private set; } = "";

        public Msr() { lock (readers) readers.Add(this); }

        public int ClearInput() { DataCount = 0; return Result(OposResult.OPOS_SUCCESS); }

        /// <summary>A card swiped through the reader of that name: track 2 reads ";PAN=YYMM...?".</summary>
        public static void Swipe(string deviceName, string track1, string track2)
        {
            DeviceLog.Write("MSR " + deviceName + " Swipe");
            Msr[] all;
            lock (readers) all = readers.ToArray();
            foreach (Msr r in all)
            {
                if (!string.Equals(r.DeviceName, deviceName, StringComparison.OrdinalIgnoreCase) || !r.DeviceEnabled) continue;
                r.Track1Data = track1 ?? "";
                r.Track2Data = track2 ?? "";
                string t2 = r.Track2Data.Trim(';', '?');
                int sep = t2.IndexOf('=');
                r.AccountNumber = sep > 0 ? t2.Substring(0, sep) : t2;
                r.ExpirationDate = sep > 0 && t2.Length >= sep + 5 ? t2.Substring(sep + 1, 4) : "";
                r.DataCount++;
                if (r.DataEventEnabled) { r.DataEventEnabled = false; r.Raise("DataEvent", 0); }
            }
        }
    }

    /// <summary>A weighing scale: Place puts goods on the scale of that name; ReadWeight reads grams.</summary>
    public class Scale : OposDevice
    {
        private static readonly Dictionary<string, int> load = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase);

        protected override string Kind { get { return "Scale"; } }
        public int MaximumWeight { get { return 15000; } }
        public int WeightUnit { get { return 1; } }

        public static void Place(string deviceName, int grams) { lock (load) load[deviceName] = grams; }

        public int ReadWeight(ref int weightData, int timeout)
        {
            if (Check(false) != OposResult.OPOS_SUCCESS) return ResultCode;
            int w;
            lock (load) load.TryGetValue(DeviceName, out w);
            if (w <= 0) return Result(OposResult.OPOS_E_TIMEOUT);
            if (w > MaximumWeight) return Result(OposResult.OPOS_E_EXTENDED);
            weightData = w;
            Log("ReadWeight " + w);
            return Result(OposResult.OPOS_SUCCESS);
        }
    }

    /// <summary>
    /// A cash drawer reached through its OPOS service object directly (no control object):
    /// OpenService(deviceClass, deviceName, controlDispatch) / CloseService instead of Open / Close.
    /// </summary>
    public class ServiceObjectCashDrawer : CashDrawer
    {
        public int OpenService(string deviceClass, string deviceName, object pDispatch)
        {
            if (pDispatch != null) Advise(pDispatch);
            return Open(deviceName);
        }

        public int CloseService() { return Close(); }

        // A service object claimed by its own client is enabled by the claim (the D510/A300 callers never set DeviceEnabled).
        public new int ClaimDevice(int timeout)
        {
            int r = Claim(timeout);
            if (r == OposResult.OPOS_SUCCESS) DeviceEnabled = true;
            return r;
        }

        public int COFreezeEvents(bool freeze) { FreezeEvents = freeze; return Result(OposResult.OPOS_SUCCESS); }
    }
}
