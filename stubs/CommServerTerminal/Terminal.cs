// CommServer terminal stand-in (stubs/CommServerTerminal): the card terminal's controller that 010 WelroNix's CommServer
// talks to by files cannot be had here, so this plain stand-in watches the lookup folder and answers each request.
//   T000<seq>.in  (T,merchant,01 sale/02 refund,modifier,,track2 or card number,...,amount,...): answered with
//                 T000<seq>.out, one line of 17 fields (result code, flag 1, ..., card number, expiry, issue, start,
//                 ..., merchant, terminal id, scheme, ..., EFT sequence, auth code, referral phone, message).
//                 Result by the amount's pence: .02 referred (2), .05 declined (5), else authorised (6).
//   T000<seq>.cnf (1 confirm / 2 reject, auth code, sequence): for an authorised or referred request, .out with 0
//                 (completed) or 7 (reversed); anything else gets no answer.
// Run: mono CommServerTerminal.exe --folder DIR [--terminal ID]
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Threading;

namespace CommServerTerminal
{
    public class Terminal
    {
        readonly string folder;
        readonly string terminalId;
        int sequence;
        // Requests waiting for their confirmation, by file sequence: the answer fields sent.
        readonly Dictionary<string, string[]> pending = new Dictionary<string, string[]>();

        public Terminal(string folder, string terminalId = "T0001")
        {
            this.folder = folder;
            this.terminalId = terminalId;
        }

        static int Main(string[] args)
        {
            string folder = null, id = "T0001";
            for (int i = 0; i + 1 < args.Length; i += 2)
            {
                if (args[i] == "--folder") folder = args[i + 1];
                else if (args[i] == "--terminal") id = args[i + 1];
            }
            if (folder == null) { Console.Error.WriteLine("usage: CommServerTerminal.exe --folder DIR [--terminal ID]"); return 2; }
            Directory.CreateDirectory(folder);
            var t = new Terminal(folder, id);
            Console.WriteLine("CommServer terminal stand-in watching {0}", Path.GetFullPath(folder));
            while (true) { t.AnswerRequests(); Thread.Sleep(200); }
        }

        /// <summary>Starts answering on a background thread (for a program or test in the same process), while the folder exists.</summary>
        public Terminal Start()
        {
            new Thread(() => { while (Directory.Exists(folder)) { try { AnswerRequests(); } catch (IOException) { } Thread.Sleep(100); } }) { IsBackground = true }.Start();
            return this;
        }

        /// <summary>One pass: answers and removes every request file found.</summary>
        public void AnswerRequests()
        {
            var files = new List<string>(Directory.GetFiles(folder, "T000*"));
            // CommServer writes "dir\T000n.in"; without MONO_IOMAP that is a file named so beside the folder.
            var parent = Path.GetDirectoryName(Path.GetFullPath(folder));
            if (parent != null) files.AddRange(Directory.GetFiles(parent, Path.GetFileName(Path.GetFullPath(folder)) + "\\T000*"));
            foreach (var file in files)
            {
                var name = file.Substring(file.LastIndexOfAny(new[] { '/', '\\' }) + 1);
                var ext = Path.GetExtension(name).ToLowerInvariant();
                if (ext != ".in" && ext != ".cnf") continue;
                string line;
                // A request CommServer is still writing (its line not yet ended) is left for the next pass.
                try { line = File.ReadAllText(file); if (!line.EndsWith("\n")) continue; File.Delete(file); line = line.Trim(); }
                catch (IOException) { continue; }
                var seq = Path.GetFileNameWithoutExtension(name).Substring(4);
                var answer = ext == ".in" ? Request(seq, line.Split(',')) : Confirmation(seq, line.Split(','));
                if (answer == null) continue;
                // Written aside and moved in whole: CommServer reads the answer as soon as its name appears.
                var part = Path.Combine(Directory.CreateDirectory(Path.Combine(folder, ".part")).FullName, name);
                var reply = Path.Combine(folder, "T000" + seq + ".out");
                File.WriteAllText(part, string.Join(",", answer) + "\r\n");
                File.Delete(reply);
                File.Move(part, reply);
            }
        }

        string[] Request(string seq, string[] f)
        {
            if (f.Length < 11 || f[0] != "T") return Answer("99", "", "", "", "", "", "", "Invalid request");
            string card, expiry, issue = f[8], start = f[9];
            if (f[5].StartsWith(";"))
            {
                // Track 2: ;PAN=YYMM...?
                var t2 = f[5].Substring(1).Split('=');
                card = t2[0];
                expiry = t2.Length > 1 && t2[1].Length >= 4 ? t2[1].Substring(2, 2) + t2[1].Substring(0, 2) : "";
                issue = start = "";
            }
            else { card = f[5]; expiry = f[7]; }
            decimal amount;
            if (!decimal.TryParse(f[10], NumberStyles.Number, CultureInfo.InvariantCulture, out amount) || card.Length < 4)
                return Answer("5", card, expiry, issue, start, f[1], "", "Invalid card or amount");
            int pence = (int)(amount * 100 % 100);
            string code = pence == 2 ? "2" : pence == 5 ? "5" : "6";
            string auth = code == "6" ? ((Math.Abs((card + f[10] + seq).GetHashCode()) % 900000) + 100000).ToString() : "";
            string message = code == "6" ? "AUTH CODE " + auth : code == "2" ? "CALL AUTH CENTRE" : "DECLINED";
            var a = Answer(code, card, expiry, issue, start, f[1], auth, message);
            if (code == "2") a[15] = "08001234567";
            if (code != "5") pending[seq] = a;
            return a;
        }

        string[] Confirmation(string seq, string[] f)
        {
            string[] a;
            if (!pending.TryGetValue(seq, out a)) return null;
            pending.Remove(seq);
            var done = (string[])a.Clone();
            done[0] = f[0] == "1" ? "0" : "7";
            if (f.Length > 1 && f[1] != "") done[14] = f[1];
            done[16] = f[0] == "1" ? "COMPLETED" : "REVERSED";
            return done;
        }

        string[] Answer(string code, string card, string expiry, string issue, string start, string merchant, string auth, string message)
        {
            var masked = card.Length > 4 ? new string('*', card.Length - 4) + card.Substring(card.Length - 4) : card;
            string scheme = card.StartsWith("4") ? "VISA" : card.StartsWith("5") ? "MASTERCARD" : card.StartsWith("3") ? "AMEX" : "MAESTRO";
            return new[] { code, "1", "", "", masked, expiry, issue, start, "", merchant, terminalId, scheme, "",
                (++sequence).ToString("0000"), auth, "", message };
        }
    }
}
