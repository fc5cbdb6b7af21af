// Stand-in for the card terminal software (a device) that the till's COMMIDEA and SENTINEL payment
// screens (037 obsatia_commideachippin / obsatia_sentinelchippin) reach over TCP, by default on
// 127.0.0.1:25000. One comma-separated record per line:
//   L,<login id>,<pin>                                  -> OK             (Sentinel sign-on, payment screen)
//   L2,<login id>,<pin>,<n>                             -> OK             (Sentinel sign-on, frmMain's LoginProcess)
//   T,<trans id>,<type 01 sale|02 refund>,<CNP code>,<amount 0.00>,<gratuity>,<account id>
//                                                       -> <status>,<auth code>,<cashback>,<message>
// Status is Success or Declined. A card is declined when the amount's pence are 05 (e.g. 12.05, as the YesPay stand-in);
// otherwise it is approved with a six-digit auth code worked out from the transaction id and amount.
// Run: mono CommideaTerminal.exe [port]
namespace CommideaTerminal
{
    using System;
    using System.Globalization;
    using System.IO;
    using System.Net;
    using System.Net.Sockets;
    using System.Text;
    using System.Threading;

    public static class Terminal
    {
        public static TcpListener Start(int port)
        {
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            var t = new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); } catch { return; }
                    new Thread(() => Serve(client)) { IsBackground = true }.Start();
                }
            }) { IsBackground = true };
            t.Start();
            return listener;
        }

        static void Serve(TcpClient client)
        {
            using (client)
            {
                try
                {
                    var stream = client.GetStream();
                    var reader = new StreamReader(stream, Encoding.ASCII);
                    var writer = new StreamWriter(stream, Encoding.ASCII) { AutoFlush = true, NewLine = "\r\n" };
                    string line;
                    while ((line = reader.ReadLine()) != null)
                    {
                        var reply = Answer(line);
                        Console.WriteLine(line + " -> " + reply);
                        writer.WriteLine(reply);
                    }
                }
                catch (IOException) { }
            }
        }

        public static string Answer(string record)
        {
            var f = record.Split(',');
            if (f[0] == "L" || f[0] == "L2") return f.Length >= 3 && f[1].Length > 0 ? "OK" : "Declined,,0,Login failed";
            if (f[0] != "T" || f.Length < 5) return "Declined,,0,Bad request";
            decimal amount;
            if (!decimal.TryParse(f[4], NumberStyles.Number, CultureInfo.InvariantCulture, out amount) || amount <= 0)
                return "Declined,,0,Invalid amount";
            if ((int)(amount * 100) % 100 == 5) return "Declined,,0,Card declined";
            return "Success," + AuthCode(f[1] + "|" + f[4]) + ",0,Approved";
        }

        public static string AuthCode(string seed)
        {
            int h = 17;
            foreach (char c in seed) h = unchecked(h * 31 + c);
            return ((h & 0x7fffffff) % 1000000).ToString("000000");
        }

        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 25000;
            Start(port);
            Console.WriteLine("Card terminal software stand-in listening on 127.0.0.1:" + port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
