// SQL Server stand-in (stubs/SqlServerStandIn): Microsoft SQL Server cannot run here, so this small TDS server on
// 127.0.0.1 (and on this machine's own addresses, for code that names the server by Dns.GetHostName) lets the
// project's SqlClient and ADODB code reach a database: it runs each statement on SQLite
// (Mono.Data.Sqlite), one file per database name, created from database/schema/*.sql on first use.
// Run: mono SqlServerStandIn.exe [--port N] [--data folder] [--schema folder] [--log] [--browser-port N]
// Settings (App.config): Port, DataFolder, SchemaFolder, Log, BrowserPort (UDP port answering named-instance look-ups,
// 1434 as SQL Server Browser; 0 = off; not served when --port is given unless --browser-port is too);
// command-line values win.
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        static int Main(string[] args)
        {
            var exeDir = AppDomain.CurrentDomain.BaseDirectory;
            var s = ConfigurationManager.AppSettings;
            int port = int.Parse(s["Port"] ?? "1433");
            string data = FromDir(exeDir, s["DataFolder"] ?? @"..\..\data");
            string schema = FromDir(exeDir, s["SchemaFolder"] ?? @"..\..\..\..\database\schema");
            bool log = string.Equals(s["Log"], "true", StringComparison.OrdinalIgnoreCase);
            int browserPort = int.Parse(s["BrowserPort"] ?? "0");
            for (int i = 0; i < args.Length; i++)
            {
                switch (args[i].ToLowerInvariant())
                {
                    case "--port": port = int.Parse(args[++i]); if (Array.IndexOf(args, "--browser-port") < 0) browserPort = 0; break;
                    case "--data": data = FromDir(Environment.CurrentDirectory, args[++i]); break;
                    case "--schema": schema = FromDir(Environment.CurrentDirectory, args[++i]); break;
                    case "--log": log = true; break;
                    case "--browser-port": browserPort = int.Parse(args[++i]); break;
                    default: Console.Error.WriteLine("usage: SqlServerStandIn.exe [--port N] [--data folder] [--schema folder] [--log] [--browser-port N]"); return 2;
                }
            }
            Databases.DataFolder = data;
            Databases.SchemaFolder = schema;
            Databases.Log = log;
            Directory.CreateDirectory(data);
            Functions.Register();

            Console.WriteLine("SqlServerStandIn listening on 127.0.0.1:{0} (data {1}, schema {2})", port, data, schema);
            foreach (var address in Addresses())
            {
                var listener = new TcpListener(address, port);
                listener.Start();
                if (browserPort > 0) Browser(address, browserPort, port);
                new Thread(() => Accept(listener)) { IsBackground = true }.Start();
            }
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        // Loopback, and the addresses this machine's host name stands for (Mono gives the interfaces' addresses).
        static System.Collections.Generic.List<IPAddress> Addresses()
        {
            var list = new System.Collections.Generic.List<IPAddress> { IPAddress.Loopback };
            try
            {
                foreach (var a in Dns.GetHostAddresses(Dns.GetHostName()))
                    if (a.AddressFamily == AddressFamily.InterNetwork && !list.Contains(a)) list.Add(a);
            }
            catch (SocketException) { }
            return list;
        }

        static void Accept(TcpListener listener)
        {
            while (true)
            {
                var c = listener.AcceptTcpClient();
                c.NoDelay = true;
                new Thread(new Session(c).Run) { IsBackground = true }.Start();
            }
        }

        // SQL Server Browser (UDP): a client given a named instance ("(local)\\NAME") asks here for its TCP port; every
        // instance name is answered with this server's port.
        static void Browser(IPAddress address, int udpPort, int tcpPort)
        {
            UdpClient udp;
            try { udp = new UdpClient(new IPEndPoint(address, udpPort)); }
            catch (SocketException e) { Console.Error.WriteLine("Browser port {0} not served: {1}", udpPort, e.Message); return; }
            new Thread(() =>
            {
                while (true)
                {
                    var from = new IPEndPoint(IPAddress.Any, 0);
                    var req = udp.Receive(ref from);
                    if (req.Length == 0 || (req[0] != 3 && req[0] != 4)) continue;
                    var inst = req[0] == 4 ? System.Text.Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "MSSQLSERVER";
                    var text = "ServerName;" + Environment.MachineName + ";InstanceName;" + inst + ";IsClustered;No;Version;12.0.2000.8;tcp;" + tcpPort + ";;";
                    var b = System.Text.Encoding.ASCII.GetBytes(text);
                    var resp = new byte[b.Length + 3];
                    resp[0] = 5; resp[1] = (byte)b.Length; resp[2] = (byte)(b.Length >> 8);
                    b.CopyTo(resp, 3);
                    udp.Send(resp, resp.Length, from);
                }
            }) { IsBackground = true }.Start();
        }

        static string FromDir(string dir, string path)
        {
            path = path.Replace('\\', Path.DirectorySeparatorChar);
            return Path.GetFullPath(Path.IsPathRooted(path) ? path : Path.Combine(dir, path));
        }
    }
}
