// Stand-in for the card terminal (a device) behind the ECRUtilATLLib stand-in (../EcrLink.cs): it
// listens on 127.0.0.1:<port> (default 5188) and answers one request line per connection.
//  - TRANSACTION: declined (TransactionStatus 1) when the amount's pence are 05 (e.g. 1205, as the YesPay stand-in), else
//    authorised (0) with a six-digit auth code worked out from the message number and amount. Before
//    answering it prints the customer receipt, one line per connection, to the caller's print server
//    on port ECR_PRINT_PORT (default 5187) in the terminal's print-request form; nothing listening
//    there is passed over.
//  - CHECK_* (signature, voice referral, DCC, cashback requests): "2", no such request in this
//    transaction (the stand-in reads chip and PIN only). Everything else: "0".
// Run: mono ECRTerminal.exe [port]
namespace ECRTerminal
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Net;
    using System.Net.Sockets;
    using System.Text;
    using System.Threading;
    using ECRUtilATLLib;

    public static class Terminal
    {
        public static TcpListener Start(int port)
        {
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); } catch { return; }
                    new Thread(() => Serve(client)) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        static void Serve(TcpClient client)
        {
            using (client)
            {
                try
                {
                    var stream = client.GetStream();
                    var line = new StreamReader(stream, Encoding.UTF8).ReadLine();
                    if (line == null) return;
                    int bar = line.IndexOf('|');
                    string command = bar < 0 ? line : line.Substring(0, bar);
                    var inputs = EcrLink.Decode(bar < 0 ? "" : line.Substring(bar + 1));
                    var peer = ((IPEndPoint)client.Client.RemoteEndPoint).Address;
                    var reply = Answer(command, inputs, peer);
                    Console.WriteLine(command + " -> " + EcrLink.Encode(reply));
                    var writer = new StreamWriter(stream, new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
                    writer.WriteLine(EcrLink.Encode(reply));
                }
                catch (IOException) { }
            }
        }

        public static Dictionary<string, string> Answer(string command, Dictionary<string, string> inputs, IPAddress till)
        {
            var reply = new Dictionary<string, string> { { "DiagRequestOut", "0" } };
            if (command.StartsWith("CHECK_") && command != "CHECK_ELIGIBILITY") { reply["DiagRequestOut"] = "2"; return reply; }
            if (command != "TRANSACTION") return reply;

            string amount, number;
            inputs.TryGetValue("Amount1", out amount);
            inputs.TryGetValue("MessageNumber", out number);
            long pence;
            if (!long.TryParse(amount, out pence) || pence <= 0) { reply["DiagRequestOut"] = "4"; return reply; }
            bool declined = pence % 100 == 5;
            string auth = declined ? "" : AuthCode(number + "|" + amount);
            string when = DateTime.Now.ToString("yyyyMMddHHmmss");
            reply["TransactionStatus"] = declined ? "1" : "0";
            reply["AuthorizationCode"] = auth;
            reply["TotalAmount"] = pence.ToString();
            reply["CashAmount"] = "0";
            reply["PAN"] = "************0119";
            reply["CardSchemeName"] = "VISA";
            reply["MessageNumber"] = number ?? "";
            reply["TxnDateTime"] = when;
            Print(till, new[] {
                "CUSTOMER COPY", "VISA ************0119", inputs.ContainsKey("TransactionType") && inputs["TransactionType"] == "1" ? "REFUND" : "SALE",
                "AMOUNT  GBP " + (pence / 100) + "." + (pence % 100).ToString("00"),
                declined ? "DECLINED" : "AUTH CODE " + auth, when.Substring(6, 2) + "/" + when.Substring(4, 2) + "/" + when.Substring(0, 4) + " " + when.Substring(8, 2) + ":" + when.Substring(10, 2) });
            return reply;
        }

        /// <summary>Sends each line as one print request: 4-byte length, version 0x0100, tag byte 4, then a TLV holding the text and LF.</summary>
        static void Print(IPAddress till, string[] lines)
        {
            int port;
            if (!int.TryParse(Environment.GetEnvironmentVariable("ECR_PRINT_PORT"), out port)) port = 5187;
            foreach (var text in lines)
            {
                try
                {
                    using (var c = new TcpClient())
                    {
                        c.Connect(till, port);
                        var body = Encoding.GetEncoding("iso-8859-1").GetBytes(text + "\n");
                        var msg = new List<byte>();
                        msg.AddRange(BitConverter.GetBytes(4 + body.Length));
                        msg.AddRange(BitConverter.GetBytes((short)0x100));
                        msg.Add(4);
                        msg.AddRange(BitConverter.GetBytes((short)1));
                        msg.AddRange(BitConverter.GetBytes((short)body.Length));
                        msg.AddRange(body);
                        var s = c.GetStream();
                        var header = msg.GetRange(0, 7).ToArray();
                        s.Write(header, 0, 7);
                        Thread.Sleep(20);
                        var rest = msg.GetRange(7, msg.Count - 7).ToArray();
                        s.Write(rest, 0, rest.Length);
                        c.ReceiveTimeout = 5000;
                        s.Read(new byte[16], 0, 16);
                    }
                }
                catch (Exception) { return; }
            }
        }

        public static string AuthCode(string seed)
        {
            int h = 17;
            foreach (char c in seed) h = unchecked(h * 31 + c);
            return ((h & 0x7fffffff) % 1000000).ToString("000000");
        }

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : EcrLink.Port;
            Start(port);
            Console.WriteLine("Card terminal (ECR) stand-in listening on 127.0.0.1:" + port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
