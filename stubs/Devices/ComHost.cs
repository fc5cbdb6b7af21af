// Stand-in for COM activation and the ActiveX host on a machine without COM (Mono on Linux).
// A device's "COM object" is a plain managed device model (OposDevices.cs) seen through a
// transparent proxy that, like IDispatch, binds every call by member name: the wrappers cast it
// to their interop interface (the cast always succeeds, as a QueryInterface on the device would)
// and call it unchanged. Coclasses (CoClasses.cs) carry the CLSID of the device they stand for.
//  - ActiveXHost: base of the class named AxHost that each wrapper namespace declares; its
//    CreateControl finds the coclass by the wrapper's CLSID, GetOcx returns it, and its nested
//    ConnectionPointCookie advises the wrapper's event multicaster on the device.
//  - ComCoClassAttribute: lets `New` on an interop interface whose [CoClass] names a coclass
//    here create the device (the service-object drawers).
namespace Devices
{
    using System;
    using System.Collections.Generic;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.Remoting;
    using System.Runtime.Remoting.Activation;
    using System.Runtime.Remoting.Messaging;
    using System.Runtime.Remoting.Proxies;
    using System.Runtime.Remoting.Services;

    /// <summary>Marks a coclass: creating it yields the device model seen through a ComObjectProxy.</summary>
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class ComCoClassAttribute : ProxyAttribute
    {
        public ComCoClassAttribute(Type model) { Model = model; }
        public Type Model { get; private set; }
        public override MarshalByRefObject CreateInstance(Type serverType)
        {
            return (MarshalByRefObject)new ComObjectProxy(Activator.CreateInstance(Model)).GetTransparentProxy();
        }
    }

    /// <summary>The registered coclasses, found by CLSID.</summary>
    public static class ComRegistry
    {
        public static object CreateInstance(Guid clsid)
        {
            foreach (Type t in typeof(ComRegistry).Assembly.GetTypes())
            {
                ComCoClassAttribute a = (ComCoClassAttribute)Attribute.GetCustomAttribute(t, typeof(ComCoClassAttribute));
                if (a != null && t.GUID == clsid) return a.CreateInstance(t);
            }
            // What CoCreateInstance answers for an unregistered class.
            throw new COMException("Class not registered", unchecked((int)0x80040154));
        }

        /// <summary>The device model behind a COM object made here (null for anything else).</summary>
        public static object ModelOf(object comObject)
        {
            if (comObject == null || !RemotingServices.IsTransparentProxy(comObject)) return null;
            ComObjectProxy p = RemotingServices.GetRealProxy(comObject) as ComObjectProxy;
            return p == null ? null : p.Target;
        }
    }

    /// <summary>Late binds interface calls by name onto the model; unknown properties live in a bag.</summary>
    public sealed class ComObjectProxy : RealProxy, IRemotingTypeInfo
    {
        private readonly Dictionary<string, object> bag = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        public ComObjectProxy(object target) : base(typeof(MarshalByRefObject)) { Target = target; }
        public object Target { get; private set; }
        public string TypeName { get { return Target.GetType().FullName; } set { } }
        public bool CanCastTo(Type fromType, object o) { return true; }

        public override IMessage Invoke(IMessage msg)
        {
            IConstructionCallMessage ctor = msg as IConstructionCallMessage;
            if (ctor != null) return EnterpriseServicesHelper.CreateConstructionReturnMessage(ctor, (MarshalByRefObject)GetTransparentProxy());
            IMethodCallMessage call = (IMethodCallMessage)msg;
            object[] args = call.Args;
            try
            {
                object ret = Dispatch(call, args);
                return new ReturnMessage(ret, args, args.Length, call.LogicalCallContext, call);
            }
            catch (TargetInvocationException e) { return new ReturnMessage(e.InnerException, call); }
            catch (Exception e) { return new ReturnMessage(e, call); }
        }

        private object Dispatch(IMethodCallMessage call, object[] args)
        {
            MethodInfo im = call.MethodBase as MethodInfo;
            Type retType = im == null ? typeof(void) : im.ReturnType;
            string name = call.MethodName;
            const BindingFlags Any = BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase;
            if (name.StartsWith("get_") || name.StartsWith("set_"))
            {
                string prop = name.Substring(4);
                PropertyInfo pi = Target.GetType().GetProperty(prop, Any);
                if (name.StartsWith("get_"))
                {
                    if (pi != null && pi.CanRead) return Convert(pi.GetValue(Target, null), retType);
                    object v;
                    return bag.TryGetValue(prop, out v) ? Convert(v, retType) : Default(retType);
                }
                object value = args[args.Length - 1];
                if (pi != null && pi.CanWrite) pi.SetValue(Target, Convert(value, pi.PropertyType), null);
                else bag[prop] = value;
                return null;
            }
            foreach (MethodInfo m in Target.GetType().GetMethods(Any))
            {
                if (!string.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase) || m.GetParameters().Length != args.Length) continue;
                ParameterInfo[] ps = m.GetParameters();
                for (int i = 0; i < args.Length; i++) args[i] = Convert(args[i], ps[i].ParameterType);
                return Convert(m.Invoke(Target, args), retType);
            }
            // A member the device does not support.
            return retType == typeof(int) ? (object)OposResult.OPOS_E_ILLEGAL : Default(retType);
        }

        private static object Default(Type t)
        {
            if (t == typeof(void)) return null;
            if (t == typeof(string)) return "";
            return t.IsValueType ? Activator.CreateInstance(t) : null;
        }

        private static object Convert(object v, Type t)
        {
            if (t.IsByRef) t = t.GetElementType();
            if (t == typeof(void) || v == null || t.IsInstanceOfType(v)) return v;
            try { return System.Convert.ChangeType(v, t); } catch (Exception) { return v; }
        }
    }

    /// <summary>
    /// Base of the AxHost class each wrapper namespace declares (there is no COM to create an
    /// ActiveX control, and the framework's own CreateControl and ConnectionPointCookie throw here).
    /// </summary>
    public abstract class ActiveXHost : System.Windows.Forms.AxHost
    {
        private readonly Guid clsid;
        private object ocx;

        protected ActiveXHost(string clsid) : base(clsid) { this.clsid = new Guid(clsid); }

        /// <summary>Creates the control by CLSID, attaches its interface and connects its events.</summary>
        public new void CreateControl()
        {
            if (ocx != null) return;
            ocx = ComRegistry.CreateInstance(clsid);
            AttachInterfaces();
            CreateSink();
        }

        public new object GetOcx() { return ocx; }

        protected override void Dispose(bool disposing)
        {
            if (ocx != null) { try { DetachSink(); } catch (Exception) { } ocx = null; }
            try { base.Dispose(disposing); } catch (Exception) { }
        }

        /// <summary>Connects a sink to the events of a device made by ComRegistry.</summary>
        public new class ConnectionPointCookie
        {
            private OposDevice device;
            private object sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                device = ComRegistry.ModelOf(source) as OposDevice;
                if (device == null) throw new InvalidCastException("The object has no connection point for " + eventInterface.Name);
                this.sink = sink;
                device.Advise(sink);
            }

            public void Disconnect()
            {
                if (device != null) device.Unadvise(sink);
                device = null;
            }
        }
    }
}
