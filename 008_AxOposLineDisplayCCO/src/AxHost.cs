namespace AxOposLineDisplay_CCO
{
    /// <summary>
    /// There is no COM here: the controls of this namespace are hosted by the managed ActiveX host
    /// stand-in (stubs/Devices), which creates the device for the control's CLSID.
    /// </summary>
    public class AxHost : Devices.ActiveXHost
    {
        protected AxHost(string clsid) : base(clsid)
        {
        }
    }
}
