using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Threading;
using WelroNix;
using Xunit;

namespace WelroNix.Tests
{
    // A payment through CommServer's file drop against the terminal stand-in (stubs/CommServerTerminal), answered
    // the way 036's frmTakePaymentCardPresent answers: an authorised sale is confirmed.
    public class CommServerTests : IDisposable
    {
        readonly string folder = Path.Combine(Path.GetTempPath(), "commserver-" + Guid.NewGuid().ToString("N"));
        readonly List<int> statuses = new List<int>();
        readonly CommServer server;

        public CommServerTests()
        {
            Directory.CreateDirectory(folder);
            server = new CommServer(folder) { MerchantId = "M123", FileSeqNumber = "0001" };
            server.TransactionStatusUpdated += status =>
            {
                lock (statuses) statuses.Add(status);
                if (status == (int)CommServer.TransactionStatus.Complete)
                    server.AuthorisationStatus = (int)CommServer.TransactionAuthorisationStatus.Authorised;
                return true;
            };
        }

        int[] Pay(decimal amount, int count)
        {
            server.ProcessPayment(amount, ";4929123123123=041210100000?0", 0);
            for (int i = 0; i < 100 && statuses.Count < count; i++) Thread.Sleep(100);
            lock (statuses) return statuses.ToArray();
        }

        [Fact]
        public void SaleIsAuthorisedConfirmedAndCompleted()
        {
            new CommServerTerminal.Terminal(folder).Start();
            Assert.Equal(new[] { 6, 0 }, Pay(23.30m, 2));
            Assert.Equal(TranStatus.Completed, server.CurrentStatus);
            Assert.Equal("VISA", server.CardType);
            Assert.Equal(6, server.AuthorisationCode.Length);
        }

        [Fact]
        public void DeclinedSaleIsRefused()
        {
            new CommServerTerminal.Terminal(folder).Start();
            Assert.Equal(new[] { (int)CommServer.TransactionStatus.Refused }, Pay(23.05m, 1));
            Assert.Equal("DECLINED", server.TransactionMessage);
        }

        // The amount reaches the terminal with a decimal point under a decimal-comma culture too: 23.05 is not read as 23.
        [Fact]
        public void DeclinedSaleIsRefusedUnderADecimalComma()
        {
            CultureInfo culture = Thread.CurrentThread.CurrentCulture;
            Thread.CurrentThread.CurrentCulture = new CultureInfo("fr-FR");
            try { DeclinedSaleIsRefused(); }
            finally { Thread.CurrentThread.CurrentCulture = culture; }
        }

        [Fact]
        public void SaleWithNoTerminalTimesOut()
        {
            typeof(CommServer).GetField("TimeOutPeriod", BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, 1000);
            try
            {
                Assert.Equal(new[] { (int)CommServer.TransactionStatus.DeviceRequestTimedOut }, Pay(23.30m, 1));
                // The next payment is taken, not ignored.
                new CommServerTerminal.Terminal(folder).Start();
                Assert.Equal(new[] { (int)CommServer.TransactionStatus.DeviceRequestTimedOut, 6, 0 }, Pay(23.30m, 3));
            }
            finally { typeof(CommServer).GetField("TimeOutPeriod", BindingFlags.NonPublic | BindingFlags.Static).SetValue(null, 45000); }
        }

        // An answer whose message holds a comma (18 fields) is reported as a host error at once, and the next payment is taken.
        [Fact]
        public void AnswerWithoutSeventeenFieldsIsAHostError()
        {
            new Thread(() =>
            {
                Thread.Sleep(500);
                // The request is taken and the answer written aside and moved in whole, as the terminal stand-in does.
                File.Delete(Path.Combine(folder, "T0000001.in"));
                string part = Path.Combine(Directory.CreateDirectory(Path.Combine(folder, ".part")).FullName, "T0000001.out");
                File.WriteAllText(part, "5,1,,,4929123123123,1204,,,,M123,T0001,VISA,,000001,,,DECLINED, CARD EXPIRED\r\n");
                File.Move(part, Path.Combine(folder, "T0000001.out"));
            }) { IsBackground = true }.Start();
            Assert.Equal(new[] { (int)CommServer.TransactionStatus.HostError }, Pay(23.30m, 1));
            new CommServerTerminal.Terminal(folder).Start();
            Assert.Equal(new[] { (int)CommServer.TransactionStatus.HostError, 6, 0 }, Pay(23.30m, 3));
        }

        public void Dispose()
        {
            // The worker parks itself (Suspend) after a final result; CloseServer lets it end.
            var worker = (Thread)typeof(CommServer).GetField("FileLookupThread", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(server);
            for (int i = 0; i < 50 && worker.ThreadState != ThreadState.Suspended && worker.IsAlive; i++) Thread.Sleep(50);
            server.CloseServer();
            try { Directory.Delete(folder, true); } catch (IOException) { }
        }
    }
}
