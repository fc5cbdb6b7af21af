// Stand-in for the card terminal's COM library ECRUtilATLLib (there is no COM here). Each class the
// till calls sends its request as one text line to the terminal stand-in (Terminal/, a device) at the
// address set by TerminalIPAddress.SetIPAddress (default 127.0.0.1) on port ECR_TERMINAL_PORT
// (environment, default 5188), and fills its *Out members from the one-line reply.
// DiagRequestOut: "0" done, "1" terminal not reachable, "2" no answer in time, "4" bad request.
namespace ECRUtilATLLib
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net.Sockets;
    using System.Text;

    public static class EcrLink
    {
        public static string Address = "127.0.0.1";

        public static int Port
        {
            get
            {
                int p;
                return int.TryParse(Environment.GetEnvironmentVariable("ECR_TERMINAL_PORT"), out p) ? p : 5188;
            }
        }

        public static string Encode(IDictionary<string, string> fields)
        {
            var sb = new StringBuilder();
            foreach (var kv in fields)
            {
                if (sb.Length > 0) sb.Append('|');
                sb.Append(kv.Key).Append('=').Append((kv.Value ?? "").Replace("|", "/").Replace("\n", " ").Replace("\r", ""));
            }
            return sb.ToString();
        }

        public static Dictionary<string, string> Decode(string line)
        {
            var d = new Dictionary<string, string>();
            foreach (var part in (line ?? "").Split('|'))
            {
                int i = part.IndexOf('=');
                if (i > 0) d[part.Substring(0, i)] = part.Substring(i + 1);
            }
            return d;
        }

        /// <summary>Sends "COMMAND|k=v|..." and returns the reply fields; DiagRequestOut carries the outcome.</summary>
        public static Dictionary<string, string> Send(string command, IDictionary<string, string> inputs)
        {
            try
            {
                using (var client = new TcpClient())
                {
                    var connect = client.BeginConnect(Address, Port, null, null);
                    if (!connect.AsyncWaitHandle.WaitOne(3000) || !client.Connected)
                        return new Dictionary<string, string> { { "DiagRequestOut", "1" } };
                    client.EndConnect(connect);
                    client.ReceiveTimeout = 120000;
                    var stream = client.GetStream();
                    var writer = new StreamWriter(stream, new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
                    writer.WriteLine(command + "|" + Encode(inputs));
                    var reply = new StreamReader(stream, Encoding.UTF8).ReadLine();
                    if (reply == null) return new Dictionary<string, string> { { "DiagRequestOut", "2" } };
                    var d = Decode(reply);
                    if (!d.ContainsKey("DiagRequestOut")) d["DiagRequestOut"] = "4";
                    return d;
                }
            }
            catch (IOException) { return new Dictionary<string, string> { { "DiagRequestOut", "2" } }; }
            catch (SocketException) { return new Dictionary<string, string> { { "DiagRequestOut", "1" } }; }
        }
    }

    /// <summary>Common base: the last reply and its DiagRequestOut.</summary>
    public abstract class EcrRequest
    {
        protected Dictionary<string, string> Reply = new Dictionary<string, string>();
        public string DiagRequestOut { get { return Get("DiagRequestOut"); } }
        protected string Get(string name) { string v; return Reply.TryGetValue(name, out v) ? v : ""; }
        protected short GetShort(string name) { short v; return short.TryParse(Get(name), out v) ? v : (short)0; }
        protected void Call(string command, params object[] nameValues)
        {
            var d = new Dictionary<string, string>();
            for (int i = 0; i + 1 < nameValues.Length; i += 2) d[(string)nameValues[i]] = Convert.ToString(nameValues[i + 1]);
            Reply = EcrLink.Send(command, d);
        }
    }
}
