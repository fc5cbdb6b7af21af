// YesPay card terminal stand-in (stubs/YesPayTerminal): the terminal and its PC software cannot be had here, so this
// plain stand-in watches C:\YESEFT (and C:\YESEFT\FILE) for request files input*.txt and answers each one from what it
// asks, the way 012 DrateLio, 013 PrivaVia and 037's YESPAY payment read the answers:
//   request lines key=value (LF or CR): 1 transaction id, 2 type (0 sale, 20 refund, 9 cash back, 3 cancel, 41 delete),
//   3 amount, 5 card (card not present), 13 PGTR of the sale to cancel, 97 target reference, 99 end.
//   With 97=<ref>: the answer is output<ref>.txt beside the request (012). Without: MainReceipt.txt and
//   CustomerReceipt.txt in C:\YESEFT, then FILE\output.txt (013, 037).
//   Answer lines: 98 transaction id, 2 type, 3 result, 4 auth code, 28 PGTR, 29 AID, 5 card, 6 expiry, 1 entry mode,
//   14 verification, 38 cash back enabled.
// Results: the card in DeclinedCards or an amount ending in .05 -> 3=4 declined online; an amount ending in .09 ->
// 3=9 cancelled on the PIN pad; cancel of a PGTR this terminal approved -> 3=9, of another -> 3=26; delete -> 3=46;
// otherwise 3=1 approved online with an auth code and a PGTR.
// Paths: the programs keep writing C:\YESEFT\...; on Linux that lands in their working folder (Root), as one file
// named "C:\YESEFT\x.txt", or, where MONO_IOMAP maps the open call only, as C:/YESEFT/x.txt (File.Exists and
// File.Delete find the first, Kill the second). Each answer is written as C:/YESEFT/x.txt, and "C:\YESEFT\x.txt" is a
// symbolic link to it: File.Exists, the read and Kill all reach the one answer, and once it is killed it is gone.
// Run: mono YesPayTerminal.exe [--root DIR]   (App.config: Root, Card, DeclinedCards)
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;

namespace YesPayTerminal
{
    public class Terminal
    {
        const string Folder = @"C:\YESEFT";
        readonly string root;
        public string Card = ConfigurationManager.AppSettings["Card"] ?? "4929123123123";
        public string[] DeclinedCards = (ConfigurationManager.AppSettings["DeclinedCards"] ?? "").Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
        readonly HashSet<string> approved = new HashSet<string>();
        int pgtr;

        [DllImport("libc", SetLastError = true)]
        static extern int symlink(string target, string linkpath);

        // unlink as named: under MONO_IOMAP, File.Delete of the link would find the file it points to.
        [DllImport("libc", SetLastError = true)]
        static extern int unlink(string path);

        // mkdir as named: under MONO_IOMAP, Directory.CreateDirectory would map the backslashes.
        [DllImport("libc", SetLastError = true)]
        static extern int mkdir(string path, int mode);

        public Terminal(string root)
        {
            this.root = Path.GetFullPath(root);
            foreach (var dir in new[] { Folder, Folder + @"\FILE" })
            {
                mkdir(Path.Combine(this.root, dir), Convert.ToInt32("755", 8));
                Directory.CreateDirectory(Mapped(dir));
            }
        }

        static int Main(string[] args)
        {
            string root = ConfigurationManager.AppSettings["Root"] ?? ".";
            if (args.Length == 2 && args[0] == "--root") root = args[1];
            else if (args.Length > 0) { Console.Error.WriteLine("usage: YesPayTerminal.exe [--root DIR]"); return 2; }
            var t = new Terminal(root);
            Console.WriteLine("YesPay terminal stand-in answering {0} under {1}", Folder, t.root);
            while (true) { t.AnswerRequests(); Thread.Sleep(200); }
        }

        /// <summary>Starts answering on a background thread (for a program or test in the same process).</summary>
        public Terminal Start()
        {
            new Thread(() => { while (true) { try { AnswerRequests(); } catch (IOException) { } Thread.Sleep(100); } }) { IsBackground = true }.Start();
            return this;
        }

        string Mapped(string windowsPath) { return Path.Combine(root, windowsPath.Replace('\\', '/')); }

        /// <summary>One pass: answers and removes every request found.</summary>
        public void AnswerRequests()
        {
            var requests = new List<KeyValuePair<string, string>>();   // file, Windows path
            foreach (var f in Directory.GetFiles(root))
                if (Path.GetFileName(f).StartsWith(Folder + @"\")) requests.Add(new KeyValuePair<string, string>(f, Path.GetFileName(f)));
            foreach (var dir in new[] { Folder, Folder + @"\FILE" })
                foreach (var d in new[] { Path.Combine(root, dir), Mapped(dir) })
                    foreach (var f in Directory.GetFiles(d))
                        requests.Add(new KeyValuePair<string, string>(f, dir + @"\" + Path.GetFileName(f)));
            foreach (var r in requests)
            {
                var name = r.Value.Substring(r.Value.LastIndexOf('\\') + 1);
                if (!name.StartsWith("input", StringComparison.OrdinalIgnoreCase) || !name.EndsWith(".txt", StringComparison.OrdinalIgnoreCase)) continue;
                string text;
                try { text = File.ReadAllText(r.Key); File.Delete(r.Key); }
                catch (IOException) { continue; }
                Answer(r.Value.Substring(0, r.Value.LastIndexOf('\\')), text);
            }
        }

        void Answer(string folder, string text)
        {
            var req = new Dictionary<string, string>();
            foreach (var line in text.Split('\r', '\n'))
            {
                int eq = line.IndexOf('=');
                if (eq > 0) req[line.Substring(0, eq)] = line.Substring(eq + 1);
            }
            string Get(string k) { string v; return req.TryGetValue(k, out v) ? v : ""; }
            string type = Get("2"), card = Get("5") != "" ? Get("5") : Card, result, auth = "", reference = "";
            decimal amount;
            decimal.TryParse(Get("3"), NumberStyles.Number, CultureInfo.InvariantCulture, out amount);
            int pence = (int)(amount * 100 % 100);
            if (type == "41") result = "46";
            else if (type == "3") result = approved.Remove(Get("13")) ? "9" : "26";
            else if (DeclinedCards.Contains(card) || pence == 5) result = "4";
            else if (pence == 9) result = "9";
            else
            {
                result = "1";
                auth = ((Math.Abs((Get("1") + Get("3") + card).GetHashCode()) % 900000) + 100000).ToString();
                reference = DateTime.Now.ToString("yyMMdd") + (++pgtr).ToString("00000");
                approved.Add(reference);
            }
            var masked = new string('*', Math.Max(0, card.Length - 4)) + card.Substring(Math.Max(0, card.Length - 4));
            var answer = new StringBuilder();
            foreach (var kv in new[] { "98=" + Get("1"), "2=" + type, "3=" + result, "4=" + auth, "28=" + reference, "29=" + auth,
                "5=" + masked, "6=" + (Get("6") != "" ? Get("6") : "1228"), "1=" + (Get("12") == "1" ? "81" : "5"),
                "14=" + (Get("12") == "1" ? "7" : "2"), "38=0", "99=0" })
                answer.Append(kv).Append('\n');
            if (req.ContainsKey("97"))
            {
                Write(folder + @"\output" + Get("97") + ".txt", answer.ToString());
                return;
            }
            string receipt = string.Format("CARD {0}\nAMOUNT {1:0.00}\n{2}\nAUTH CODE {3}\n", masked, amount,
                result == "1" ? "APPROVED" : result == "4" ? "DECLINED" : "CANCELLED", auth);
            Write(Folder + @"\MainReceipt.txt", "MERCHANT COPY\n" + receipt);
            Write(Folder + @"\CustomerReceipt.txt", "CUSTOMER COPY\n" + receipt);
            Write(Folder + @"\FILE\output.txt", answer.ToString());
        }

        // Writes the answer at its mapped path, then links its one-name form to it.
        void Write(string windowsPath, string text)
        {
            string mapped = Mapped(windowsPath), literal = Path.Combine(root, windowsPath);
            unlink(literal);
            File.WriteAllText(mapped, text);
            if (symlink(mapped, literal) != 0) File.Copy(mapped, literal, true);
        }
    }
}
