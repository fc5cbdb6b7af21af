// Licence service stand-in: a plain HTTP server on 127.0.0.1 standing in for the activation web service
// (SOAP 1.1, namespace http://tempuri.org/) that 033 POSConfig's ServiceReference1 client calls. It issues
// no licence and no activation code: every operation is answered with a refusal in the operation's own
// <Op>Response/<Op>Result element; a GET gets a short page (so a connection check sees the service).
// Requests sent through it as an HTTP proxy (absolute URI in the request line) are answered the same way.
// Usage: LicenceService.exe [port]   (default: appSettings Port, else 18090)
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Security;
using System.Text;
using System.Threading;

namespace LicenceService
{
    public static class Program
    {
        public const string Refusal = "Activation refused: this licence service does not issue licences.";

        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : int.Parse(ConfigurationManager.AppSettings["Port"] ?? "18090");
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("Licence service stand-in listening on 127.0.0.1:" + port);
            while (true)
            {
                var client = listener.AcceptTcpClient();
                ThreadPool.QueueUserWorkItem(_ => Serve(client));
            }
        }

        static void Serve(TcpClient client)
        {
            try
            {
                client.ReceiveTimeout = 120000;
                using (client)
                using (var stream = client.GetStream())
                {
                    // One request per connection, answered with "Connection: close": under Mono a request sent again on a
                    // kept-alive connection now and then leaves its answer unread and times out (the wizard's activation calls).
                    string requestLine;
                    if (!string.IsNullOrEmpty(requestLine = ReadLine(stream)))
                    {
                        string soapAction = "", line;
                        int length = 0;
                        bool expectContinue = false;
                        while (!string.IsNullOrEmpty(line = ReadLine(stream)))
                        {
                            int colon = line.IndexOf(':');
                            if (colon < 0) continue;
                            string name = line.Substring(0, colon).Trim().ToLowerInvariant(), value = line.Substring(colon + 1).Trim();
                            if (name == "content-length") length = int.Parse(value);
                            else if (name == "soapaction") soapAction = value.Trim('"');
                            else if (name == "expect" && value.ToLowerInvariant() == "100-continue") expectContinue = true;
                        }
                        if (expectContinue) Write(stream, "HTTP/1.1 100 Continue\r\n\r\n");
                        var body = new byte[length];
                        for (int read = 0; read < length; )
                        {
                            int n = stream.Read(body, read, length - read);
                            if (n <= 0) break;
                            read += n;
                        }
                        string contentType, reply;
                        if (requestLine.StartsWith("POST", StringComparison.OrdinalIgnoreCase))
                        {
                            string op = soapAction.Substring(soapAction.LastIndexOf('/') + 1);
                            contentType = "text/xml; charset=utf-8";
                            reply = "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>"
                                  + "<" + op + "Response xmlns=\"http://tempuri.org/\"><" + op + "Result>" + SecurityElement.Escape(Refusal) + "</" + op + "Result></" + op + "Response>"
                                  + "</soap:Body></soap:Envelope>";
                            Console.WriteLine("refused " + op);
                        }
                        else
                        {
                            contentType = "text/plain; charset=utf-8";
                            reply = "Licence service stand-in: every request is refused.";
                        }
                        byte[] bytes = Encoding.UTF8.GetBytes(reply);
                        Write(stream, "HTTP/1.1 200 OK\r\nContent-Type: " + contentType + "\r\nConnection: close\r\nContent-Length: " + bytes.Length + "\r\n\r\n");
                        stream.Write(bytes, 0, bytes.Length);
                    }
                }
            }
            catch (IOException) { }
            catch (SocketException) { }
        }

        static string ReadLine(Stream s)
        {
            var sb = new StringBuilder();
            int b;
            while ((b = s.ReadByte()) >= 0 && b != '\n') if (b != '\r') sb.Append((char)b);
            return b < 0 && sb.Length == 0 ? null : sb.ToString();
        }

        static void Write(Stream s, string text)
        {
            byte[] bytes = Encoding.ASCII.GetBytes(text);
            s.Write(bytes, 0, bytes.Length);
        }
    }
}
