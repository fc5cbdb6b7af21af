// SQL Server stand-in: one client connection speaking TDS 7.4 (the part of it System.Data.SqlClient uses):
// PRELOGIN (no encryption), LOGIN7, SQL batches, RPC (sp_executesql and procedures by name, output parameters), transaction manager
// requests, attention. Results are typed from the SQLite columns' declared types, or from their values.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn
{
    class TdsWriter : ISink
    {
        public MemoryStream Ms = new MemoryStream();
        public BinaryWriter W;
        public bool Rpc, Failed;
        byte[] pending;   // the last DONE, written once it is known whether more follows
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        public TdsWriter() { W = new BinaryWriter(Ms, Encoding.Unicode); }

        void Flush(bool more)
        {
            if (pending == null) return;
            if (more) pending[1] |= 0x01;
            W.Write(pending);
            pending = null;
        }

        public void Token(byte b) { Flush(true); W.Write(b); }

        static byte[] DoneBytes(byte token, ushort status, ushort cmd, long count)
        {
            var b = new byte[13];
            b[0] = token;
            BitConverter.GetBytes(status).CopyTo(b, 1);
            BitConverter.GetBytes(cmd).CopyTo(b, 3);
            BitConverter.GetBytes(count).CopyTo(b, 5);
            return b;
        }

        public void Done(string verb, long count)
        {
            ushort cmd = 0;
            switch (verb) { case "select": cmd = 0xC1; break; case "insert": cmd = 0xC3; break; case "delete": cmd = 0xC4; break; case "update": cmd = 0xC5; break; }
            Flush(true);
            pending = DoneBytes(Rpc ? (byte)0xFF : (byte)0xFD, (ushort)(cmd != 0 ? 0x10 : 0), cmd, cmd != 0 ? Math.Max(count, 0) : 0);
        }

        public void Error(string msg, int number)
        {
            Token(0xAA);
            var body = new MemoryStream();
            var b = new BinaryWriter(body, Encoding.Unicode);
            b.Write(number); b.Write((byte)1); b.Write((byte)16);
            b.Write((ushort)msg.Length); b.Write(Encoding.Unicode.GetBytes(msg));
            BVarchar(b, "SqlServerStandIn"); BVarchar(b, "");
            b.Write(1);
            W.Write((ushort)body.Length); W.Write(body.ToArray());
            pending = DoneBytes(Rpc ? (byte)0xFF : (byte)0xFD, 0x02, 0, 0);
            Failed = true;
        }

        public byte[] Finish()
        {
            if (Rpc)
            {
                Flush(true);
                W.Write((byte)0x79); W.Write(Failed ? -6 : 0);
                W.Write(DoneBytes(0xFE, (ushort)(Failed ? 0x02 : 0), 0, 0));
            }
            else if (pending != null) Flush(false);
            else W.Write(DoneBytes(0xFD, 0, 0, 0));
            return Ms.ToArray();
        }

        public static void BVarchar(BinaryWriter b, string s) { b.Write((byte)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }

        public void EnvChange(byte type, string newValue, string oldValue)
        {
            Token(0xE3);
            var body = new MemoryStream();
            var b = new BinaryWriter(body);
            b.Write(type); BVarchar(b, newValue); BVarchar(b, oldValue);
            W.Write((ushort)body.Length); W.Write(body.ToArray());
        }

        public void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue)
        {
            Token(0xE3);
            W.Write((ushort)(3 + newValue.Length + oldValue.Length));
            W.Write(type);
            W.Write((byte)newValue.Length); W.Write(newValue);
            W.Write((byte)oldValue.Length); W.Write(oldValue);
        }

        public void Database(string oldDb, string newDb) { EnvChange(1, newDb, oldDb); }

        public void Transaction(int kind, long id)
        {
            var d = BitConverter.GetBytes(id);
            if (kind == 8) EnvChangeBytes(8, d, new byte[0]);
            else EnvChangeBytes((byte)kind, new byte[0], d);
        }

        public void LoginAck()
        {
            Token(0xAD);
            var prog = "Microsoft SQL Server";
            W.Write((ushort)(1 + 4 + 1 + prog.Length * 2 + 4));
            W.Write((byte)1);
            W.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            BVarchar(W, prog);
            W.Write(new byte[] { 12, 0, 0, 1 });
        }

        // ---- result sets ----

        enum T { Int, BigInt, Bit, Float, Decimal, DateTime, NVarChar, NVarCharMax, VarBinary, VarBinaryMax }

        class ColType { public T T; public byte Prec, Scale; }

        static ColType TypeOf(Column c, List<object[]> rows, int i)
        {
            var d = c.Declared.ToLowerInvariant();
            var vals = rows.Select(r => r[i]).Where(v => v != null && !(v is DBNull)).ToList();
            if (d.Contains("char") || d.Contains("text") || d.Contains("xml") || d.Contains("uniqueidentifier"))
                return new ColType { T = vals.Any(v => v.ToString().Length > 4000) ? T.NVarCharMax : T.NVarChar };
            if (d.Contains("bigint")) return new ColType { T = T.BigInt };
            if (d.Contains("int")) return new ColType { T = T.Int };
            if (d.StartsWith("bit")) return new ColType { T = T.Bit };
            if (d.StartsWith("float") || d.StartsWith("real") || d.StartsWith("double")) return new ColType { T = T.Float };
            if (d.Contains("money")) return new ColType { T = T.Decimal, Prec = 19, Scale = 4 };
            if (d.StartsWith("decimal") || d.StartsWith("numeric"))
            {
                byte p = 18, s = 0;
                var a = d.IndexOf('(');
                if (a > 0)
                {
                    var parts = d.Substring(a + 1).TrimEnd(')').Split(',');
                    byte.TryParse(parts[0].Trim(), out p);
                    if (parts.Length > 1) byte.TryParse(parts[1].Trim(), out s);
                }
                return new ColType { T = T.Decimal, Prec = p, Scale = s };
            }
            if (d.Contains("date") || d.Contains("time")) return new ColType { T = T.DateTime };
            if (d.Contains("binary") || d.Contains("image") || d.Contains("blob")) return new ColType { T = vals.Any(v => v is byte[] && ((byte[])v).Length > 8000) ? T.VarBinaryMax : T.VarBinary };
            // an expression: typed from its values
            if (vals.Count == 0) return new ColType { T = T.NVarChar };
            if (vals.All(v => v is long || v is int || v is short || v is byte))
                return new ColType { T = vals.All(v => Convert.ToInt64(v) >= int.MinValue && Convert.ToInt64(v) <= int.MaxValue) ? T.Int : T.BigInt };
            if (vals.All(v => v is long || v is int || v is double || v is float)) return new ColType { T = T.Float };
            if (vals.All(v => v is decimal)) return new ColType { T = T.Float };
            if (vals.All(v => v is bool)) return new ColType { T = T.Bit };
            if (vals.All(v => v is DateTime || (v is string && IsoDate((string)v)))) return new ColType { T = T.DateTime };
            if (vals.All(v => v is byte[])) return new ColType { T = vals.Any(v => ((byte[])v).Length > 8000) ? T.VarBinaryMax : T.VarBinary };
            return new ColType { T = vals.Any(v => Str(v).Length > 4000) ? T.NVarCharMax : T.NVarChar };
        }

        static bool IsoDate(string s)
        {
            return s.Length >= 10 && s.Length <= 27 && s[4] == '-' && s[7] == '-' && char.IsDigit(s[0]) && Functions.ToDate(s) != null;
        }

        static string Str(object v)
        {
            if (v is DateTime) return Functions.Fmt((DateTime)v);
            if (v is double) return ((double)v).ToString("R", CultureInfo.InvariantCulture);
            if (v is byte[]) return Encoding.UTF8.GetString((byte[])v);
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        public void Rows(List<Column> cols, List<object[]> rows)
        {
            var types = cols.Select((c, i) => TypeOf(c, rows, i)).ToList();
            Token(0x81);
            W.Write((ushort)cols.Count);
            for (int i = 0; i < cols.Count; i++)
            {
                var t = types[i];
                W.Write(0); W.Write((ushort)0x09);   // user type; flags: nullable, updatable unknown
                switch (t.T)
                {
                    case T.Int: W.Write((byte)0x26); W.Write((byte)4); break;
                    case T.BigInt: W.Write((byte)0x26); W.Write((byte)8); break;
                    case T.Bit: W.Write((byte)0x68); W.Write((byte)1); break;
                    case T.Float: W.Write((byte)0x6D); W.Write((byte)8); break;
                    case T.Decimal: W.Write((byte)0x6A); W.Write((byte)17); W.Write(t.Prec); W.Write(t.Scale); break;
                    case T.DateTime: W.Write((byte)0x6F); W.Write((byte)8); break;
                    case T.NVarChar: W.Write((byte)0xE7); W.Write((ushort)8000); W.Write(Collation); break;
                    case T.NVarCharMax: W.Write((byte)0xE7); W.Write((ushort)0xFFFF); W.Write(Collation); break;
                    case T.VarBinary: W.Write((byte)0xA5); W.Write((ushort)8000); break;
                    case T.VarBinaryMax: W.Write((byte)0xA5); W.Write((ushort)0xFFFF); break;
                }
                // SQLite names an unnamed expression by its text; SQL Server names are at most 128 characters.
                string name = cols[i].Name ?? "";
                BVarchar(W, name.Length > 128 ? "" : name);
            }
            foreach (var r in rows)
            {
                W.Write((byte)0xD1);
                for (int i = 0; i < cols.Count; i++) Value(types[i], r[i]);
            }
        }

        void Value(ColType t, object v)
        {
            bool nul = v == null || v is DBNull;
            var inv = CultureInfo.InvariantCulture;
            try
            {
                switch (t.T)
                {
                    case T.Int:
                        if (nul) { W.Write((byte)0); return; }
                        var iv = ToLong(v);
                        if (iv == null) { W.Write((byte)0); return; }
                        W.Write((byte)4); W.Write((int)iv.Value); return;
                    case T.BigInt:
                        if (nul || ToLong(v) == null) { W.Write((byte)0); return; }
                        W.Write((byte)8); W.Write(ToLong(v).Value); return;
                    case T.Bit:
                        if (nul) { W.Write((byte)0); return; }
                        bool bv;
                        if (v is bool) bv = (bool)v;
                        else if (v is string) bv = ((string)v).Equals("true", StringComparison.OrdinalIgnoreCase) || ((string)v).Trim() == "1";
                        else bv = Convert.ToDouble(v, inv) != 0;
                        W.Write((byte)1); W.Write((byte)(bv ? 1 : 0)); return;
                    case T.Float:
                        double dv;
                        if (nul || !double.TryParse(Convert.ToString(v, inv), NumberStyles.Float, inv, out dv)) { W.Write((byte)0); return; }
                        W.Write((byte)8); W.Write(dv); return;
                    case T.Decimal:
                        decimal m;
                        if (nul || !decimal.TryParse(Convert.ToString(v, inv), NumberStyles.Float, inv, out m)) { W.Write((byte)0); return; }
                        m = decimal.Round(m, t.Scale, MidpointRounding.AwayFromZero) + new decimal(0, 0, 0, false, t.Scale);
                        var bits = decimal.GetBits(m);
                        W.Write((byte)17); W.Write((byte)(m < 0 ? 0 : 1));
                        W.Write(bits[0]); W.Write(bits[1]); W.Write(bits[2]); W.Write(0);
                        return;
                    case T.DateTime:
                        var d = nul ? null : Functions.ToDate(v);
                        if (d == null) { W.Write((byte)0); return; }
                        var days = (d.Value.Date - new DateTime(1900, 1, 1)).Days;
                        var ticks = (int)Math.Round(d.Value.TimeOfDay.TotalMilliseconds * 0.3);
                        if (ticks >= 300 * 86400) { days++; ticks = 0; }
                        W.Write((byte)8); W.Write(days); W.Write(ticks); return;
                    case T.NVarChar:
                        if (nul) { W.Write((ushort)0xFFFF); return; }
                        var s = Encoding.Unicode.GetBytes(Str(v));
                        W.Write((ushort)s.Length); W.Write(s); return;
                    case T.VarBinary:
                        if (nul) { W.Write((ushort)0xFFFF); return; }
                        var bb = v as byte[] ?? Encoding.UTF8.GetBytes(Str(v));
                        W.Write((ushort)bb.Length); W.Write(bb); return;
                    case T.NVarCharMax:
                    case T.VarBinaryMax:
                        if (nul) { W.Write(ulong.MaxValue); return; }
                        var p = t.T == T.NVarCharMax ? Encoding.Unicode.GetBytes(Str(v)) : (v as byte[] ?? Encoding.UTF8.GetBytes(Str(v)));
                        W.Write((ulong)p.Length);
                        if (p.Length > 0) { W.Write(p.Length); W.Write(p); }
                        W.Write(0); return;
                }
            }
            catch (Exception e) when (e is FormatException || e is InvalidCastException || e is OverflowException)
            {
                throw new SqlError("Conversion failed for value '" + v + "': " + e.Message, 245);
            }
        }

        // RETURNVALUE: an output parameter's value, typed as the client declared it (ti: its TYPE_INFO as sent, one of
        // the types Session.TypeInfo lets through).
        public void ReturnValue(int ordinal, string name, byte[] ti, object v)
        {
            Token(0xAC); W.Write((ushort)ordinal); BVarchar(W, name); W.Write((byte)0x01);
            W.Write(0); W.Write((ushort)0x09); W.Write(ti);
            bool nul = v == null || v is DBNull;
            var inv = CultureInfo.InvariantCulture;
            switch (ti[0])
            {
                case 0x26:
                    var l = nul ? null : ToLong(v);
                    if (l == null) { W.Write((byte)0); return; }
                    W.Write(ti[1]);
                    if (ti[1] == 1) W.Write((byte)l.Value); else if (ti[1] == 2) W.Write((short)l.Value); else if (ti[1] == 4) W.Write((int)l.Value); else W.Write(l.Value);
                    return;
                case 0x6D:
                    if (ti[1] == 8) { Value(new ColType { T = T.Float }, v); return; }
                    double f;
                    if (nul || !double.TryParse(Convert.ToString(v, inv), NumberStyles.Float, inv, out f)) { W.Write((byte)0); return; }
                    W.Write((byte)4); W.Write((float)f); return;
                case 0x6E:
                    decimal m;
                    if (nul || !decimal.TryParse(Convert.ToString(v, inv), NumberStyles.Float, inv, out m)) { W.Write((byte)0); return; }
                    var units = (long)decimal.Round(m * 10000, MidpointRounding.AwayFromZero);
                    W.Write(ti[1]);
                    if (ti[1] == 4) W.Write((int)units); else { W.Write((int)(units >> 32)); W.Write((uint)units); }
                    return;
                case 0x68: Value(new ColType { T = T.Bit }, v); return;
                case 0x6F: Value(new ColType { T = T.DateTime }, v); return;
                case 0x6A: case 0x6C: Value(new ColType { T = T.Decimal, Prec = ti[2], Scale = ti[3] }, v); return;
                default:   // character and binary types
                    {
                        int max = BitConverter.ToUInt16(ti, 1);
                        bool bin = ti[0] == 0xA5 || ti[0] == 0xAD;
                        var b = nul ? null : bin ? (v as byte[] ?? Encoding.UTF8.GetBytes(Str(v))) : (ti[0] == 0xE7 || ti[0] == 0xEF ? Encoding.Unicode : Encoding.GetEncoding(1252)).GetBytes(Str(v));
                        if (max == 0xFFFF)
                        {
                            if (b == null) { W.Write(ulong.MaxValue); return; }
                            W.Write((ulong)b.Length);
                            if (b.Length > 0) { W.Write(b.Length); W.Write(b); }
                            W.Write(0); return;
                        }
                        if (b == null) { W.Write((ushort)0xFFFF); return; }
                        if (b.Length > max) Array.Resize(ref b, max);
                        W.Write((ushort)b.Length); W.Write(b); return;
                    }
            }
        }

        static long? ToLong(object v)
        {
            if (v is bool) return (bool)v ? 1 : 0;
            double d;
            if (double.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, out d)) return (long)Math.Truncate(d);
            return null;
        }
    }

    class Session
    {
        readonly TcpClient client;
        readonly NetworkStream net;
        Engine engine;
        string loginDb = "master";
        int packetSize = 4096;
        byte packetId;

        public Session(TcpClient c) { client = c; net = c.GetStream(); }

        public void Run()
        {
            try
            {
                while (true)
                {
                    byte type, status;
                    var msg = Read(out type, out status);
                    if (msg == null) break;
                    if ((status & 0x08) != 0 && engine != null) Reset();
                    switch (type)
                    {
                        case 0x12: PreLogin(); break;
                        case 0x10: Login(msg); break;
                        case 0x01: Answer(w => engine.Batch(Encoding.Unicode.GetString(msg, Headers(msg), msg.Length - Headers(msg)), null), false); break;
                        case 0x03: Answer(w => Rpc(msg, w), true); break;
                        case 0x0E: Answer(w => Tm(msg), false); break;
                        case 0x06:
                            var a = new TdsWriter();
                            a.W.Write(new byte[] { 0xFD, 0x20, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0 });
                            Send(a.Ms.ToArray());
                            break;
                    }
                }
            }
            catch (IOException) { }
            catch (Exception e) { Console.Error.WriteLine("Connection ended: " + e); }
            finally
            {
                if (engine != null) { try { if (engine.TranCount > 0) engine.Rollback(); } catch (Exception) { } engine.Conn.Dispose(); }
                client.Close();
            }
        }

        void Reset()
        {
            var w = new TdsWriter();
            engine.Sink = new NullSink();
            if (engine.TranCount > 0) engine.Rollback();
            if (!string.Equals(engine.Database, loginDb, StringComparison.OrdinalIgnoreCase))
            {
                engine.Conn.Dispose();
                engine.Conn = Databases.Open(loginDb);
                engine.Database = loginDb;
            }
        }

        static int Headers(byte[] msg) { return msg.Length >= 4 ? BitConverter.ToInt32(msg, 0) : 0; }

        byte[] Read(out byte type, out byte status)
        {
            type = 0; status = 0;
            var all = new MemoryStream();
            var hdr = new byte[8];
            bool first = true;
            while (true)
            {
                if (!Fill(hdr)) return null;
                if (first) { type = hdr[0]; status = hdr[1]; first = false; }
                var len = (hdr[2] << 8) | hdr[3];
                var body = new byte[len - 8];
                if (!Fill(body)) return null;
                all.Write(body, 0, body.Length);
                if ((hdr[1] & 0x01) != 0) return all.ToArray();
            }
        }

        bool Fill(byte[] b)
        {
            int o = 0;
            while (o < b.Length)
            {
                int n = net.Read(b, o, b.Length - o);
                if (n <= 0) return false;
                o += n;
            }
            return true;
        }

        void Send(byte[] data)
        {
            int max = packetSize - 8, o = 0;
            do
            {
                int n = Math.Min(max, data.Length - o);
                var p = new byte[n + 8];
                p[0] = 0x04; p[1] = (byte)(o + n >= data.Length ? 1 : 0);
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                p[4] = 0; p[5] = 0x33; p[6] = ++packetId; p[7] = 0;
                Array.Copy(data, o, p, 8, n);
                net.Write(p, 0, p.Length);
                o += n;
            } while (o < data.Length);
        }

        void PreLogin()
        {
            // options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
            var opts = new List<Tuple<byte, byte[]>> {
                Tuple.Create((byte)0, new byte[] { 12, 0, 0x0F, 0xA0, 0, 0 }),
                Tuple.Create((byte)1, new byte[] { 2 }),
                Tuple.Create((byte)2, new byte[] { 0 }),
                Tuple.Create((byte)3, new byte[0]),
                Tuple.Create((byte)4, new byte[] { 0 }) };
            var ms = new MemoryStream();
            int off = opts.Count * 5 + 1;
            foreach (var o in opts)
            {
                ms.WriteByte(o.Item1);
                ms.WriteByte((byte)(off >> 8)); ms.WriteByte((byte)off);
                ms.WriteByte((byte)(o.Item2.Length >> 8)); ms.WriteByte((byte)o.Item2.Length);
                off += o.Item2.Length;
            }
            ms.WriteByte(0xFF);
            foreach (var o in opts) ms.Write(o.Item2, 0, o.Item2.Length);
            Send(ms.ToArray());
        }

        static string LoginString(byte[] m, int at)
        {
            int off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2);
            return len == 0 ? "" : Encoding.Unicode.GetString(m, off, len * 2);
        }

        void Login(byte[] m)
        {
            var w = new TdsWriter();
            var db = LoginString(m, 68);
            if (db == "") db = "master";
            try
            {
                var conn = Databases.Open(db);
                loginDb = db;
                engine = new Engine(conn, db, w);
            }
            catch (Exception e)
            {
                w.Error("Cannot open database \"" + db + "\" requested by the login. " + e.Message, 4060);
                Send(w.Finish());
                return;
            }
            w.EnvChange(1, db, "master");
            w.EnvChangeBytes(7, new byte[] { 0x09, 0x04, 0xD0, 0x00, 0x34 }, new byte[0]);
            w.EnvChange(2, "us_english", "");
            w.EnvChange(4, packetSize.ToString(), packetSize.ToString());
            w.LoginAck();
            Send(w.Finish());
        }

        void Answer(Action<TdsWriter> work, bool rpc)
        {
            var w = new TdsWriter { Rpc = rpc };
            engine.Sink = w;
            try { work(w); }
            catch (SqlError e) { w.Error(e.Message, e.Number); }
            catch (Exception e) { w.Error(e.Message, 50000); }
            finally { engine.Sink = new NullSink(); }
            Send(w.Finish());
        }

        void Tm(byte[] m)
        {
            int p = Headers(m);
            var req = BitConverter.ToUInt16(m, p);
            switch (req)
            {
                case 5: engine.Begin(); break;
                case 7: engine.Commit(); break;
                case 8: engine.Rollback(); break;
                default: engine.Sink.Done("", 0); break;
            }
        }

        // ---- RPC ----

        void Rpc(byte[] m, TdsWriter w)
        {
            var r = new BinaryReader(new MemoryStream(m), Encoding.Unicode);
            r.BaseStream.Position = Headers(m);
            var nameLen = r.ReadUInt16();
            string proc = null; int procId = 0;
            if (nameLen == 0xFFFF) procId = r.ReadUInt16();
            else proc = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2));
            r.ReadUInt16();   // option flags
            var args = new List<KeyValuePair<string, object>>();
            var outs = new List<Tuple<int, string, byte[]>>();   // output parameters: position, name as sent, TYPE_INFO
            while (r.BaseStream.Position < r.BaseStream.Length)
            {
                var b = r.ReadByte();
                if (b == 0x80 || b == 0xFF) break;   // a further request in the batch: not used by the client
                var name = Encoding.Unicode.GetString(r.ReadBytes(b * 2));
                if ((r.ReadByte() & 0x01) != 0) outs.Add(Tuple.Create(args.Count, name, TypeInfo(m, (int)r.BaseStream.Position)));   // by reference: output
                args.Add(new KeyValuePair<string, object>(name == "" ? null : name.ToLowerInvariant(), ReadValue(r)));
            }
            if (proc == null && procId != 10) throw new SqlError("The stand-in runs only sp_executesql among the special procedures (asked for id " + procId + ").", 2812);
            if (proc != null && proc.Trim('[', ']').Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) procId = 10;
            if (procId == 10)
            {
                var pars = new Dictionary<string, object>();
                foreach (var a in args.Skip(2)) if (a.Key != null) pars[a.Key] = a.Value;
                engine.Batch(args[0].Value.ToString(), pars);
                foreach (var o in outs) { object v; pars.TryGetValue(o.Item2.ToLowerInvariant(), out v); w.ReturnValue(o.Item1, o.Item2, o.Item3, v); }
                return;
            }
            var t = SqlText.Tokenize(proc);
            var last = t.Last(x => x.K == K.Word || x.K == K.Quoted);
            var vals = engine.CallProcedure(last.Name, args.Where(a => a.Key != "@return_value").ToList());
            foreach (var o in outs) { object v; vals.TryGetValue(o.Item2.ToLowerInvariant(), out v); w.ReturnValue(o.Item1, o.Item2, o.Item3, v); }
        }

        // The TYPE_INFO of a parameter starting at m[at], for the types an output parameter can be returned as.
        static byte[] TypeInfo(byte[] m, int at)
        {
            int len;
            switch (m[at])
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: len = 2; break;
                case 0x6A: case 0x6C: len = 4; break;
                case 0xA5: case 0xAD: len = 3; break;
                case 0xE7: case 0xEF: case 0xA7: case 0xAF: len = 8; break;
                default: throw new SqlError("The stand-in cannot return an output parameter of TDS type 0x" + m[at].ToString("X2") + ".", 8000);
            }
            var ti = new byte[len];
            Array.Copy(m, at, ti, 0, len);
            return ti;
        }

        static object ReadValue(BinaryReader r)
        {
            var t = r.ReadByte();
            int len;
            switch (t)
            {
                case 0x1F: return DBNull.Value;
                case 0x30: return (long)r.ReadByte();
                case 0x32: return r.ReadByte() != 0;
                case 0x34: return (long)r.ReadInt16();
                case 0x38: return (long)r.ReadInt32();
                case 0x7F: return r.ReadInt64();
                case 0x3B: return (double)r.ReadSingle();
                case 0x3E: return r.ReadDouble();
                case 0x3D: return DateTime8(r);
                case 0x3A: { var days = r.ReadUInt16(); var min = r.ReadUInt16(); return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(min); }
                case 0x3C: return Money8(r);
                case 0x7A: return r.ReadInt32() / 10000m;
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    r.ReadByte();
                    len = r.ReadByte();
                    if (len == 0) return DBNull.Value;
                    switch (t)
                    {
                        case 0x26: return len == 1 ? r.ReadByte() : len == 2 ? r.ReadInt16() : len == 4 ? r.ReadInt32() : r.ReadInt64();
                        case 0x68: return r.ReadByte() != 0;
                        case 0x6D: return len == 4 ? r.ReadSingle() : r.ReadDouble();
                        case 0x6E: return len == 4 ? r.ReadInt32() / 10000m : Money8(r);
                        case 0x6F: if (len == 4) { var days = r.ReadUInt16(); var min = r.ReadUInt16(); return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(min); } return DateTime8(r);
                        default: return new Guid(r.ReadBytes(16));
                    }
                case 0x6A: case 0x6C:
                    {
                        r.ReadByte(); r.ReadByte(); var scale = r.ReadByte();
                        len = r.ReadByte();
                        if (len == 0) return DBNull.Value;
                        var pos = r.ReadByte() == 1;
                        var mag = new byte[16];
                        Array.Copy(r.ReadBytes(len - 1), mag, len - 1);
                        return new decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), !pos, scale);
                    }
                case 0x28:
                    len = r.ReadByte();
                    if (len == 0) return DBNull.Value;
                    return Date3(r);
                case 0x29: case 0x2A: case 0x2B:
                    {
                        var scale = r.ReadByte();
                        len = r.ReadByte();
                        if (len == 0) return DBNull.Value;
                        int tl = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                        var tb = new byte[8];
                        Array.Copy(r.ReadBytes(tl), tb, tl);
                        var time = TimeSpan.FromTicks((long)(BitConverter.ToInt64(tb, 0) * Math.Pow(10, 7 - scale)));
                        if (t == 0x29) return new DateTime(1900, 1, 1).Add(time);
                        var d = Date3(r).Add(time);
                        if (t == 0x2B) r.ReadInt16();
                        return d;
                    }
                case 0xE7: case 0xA7: case 0xEF: case 0xAF:
                    {
                        var max = r.ReadUInt16(); r.ReadBytes(5);
                        var enc = t == 0xE7 || t == 0xEF ? Encoding.Unicode : Encoding.GetEncoding(1252);
                        var bytes = max == 0xFFFF ? Plp(r) : Short(r);
                        return bytes == null ? (object)DBNull.Value : enc.GetString(bytes);
                    }
                case 0xA5: case 0xAD:
                    {
                        var max = r.ReadUInt16();
                        var bytes = max == 0xFFFF ? Plp(r) : Short(r);
                        return bytes == null ? (object)DBNull.Value : bytes;
                    }
                case 0x63: case 0x23: case 0x22:
                    {
                        r.ReadInt32();
                        if (t != 0x22) r.ReadBytes(5);
                        len = r.ReadInt32();
                        if (len < 0) return DBNull.Value;
                        var bytes = r.ReadBytes(len);
                        return t == 0x63 ? Encoding.Unicode.GetString(bytes) : t == 0x23 ? Encoding.GetEncoding(1252).GetString(bytes) : (object)bytes;
                    }
                default: throw new SqlError("The stand-in cannot read a parameter of TDS type 0x" + t.ToString("X2") + ".", 8000);
            }
        }

        static byte[] Short(BinaryReader r) { var l = r.ReadUInt16(); return l == 0xFFFF ? null : r.ReadBytes(l); }

        static byte[] Plp(BinaryReader r)
        {
            var total = r.ReadUInt64();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                var n = r.ReadInt32();
                if (n == 0) break;
                ms.Write(r.ReadBytes(n), 0, n);
            }
            return ms.ToArray();
        }

        static DateTime DateTime8(BinaryReader r)
        {
            var days = r.ReadInt32(); var ticks = r.ReadUInt32();
            return new DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3));
        }

        static decimal Money8(BinaryReader r) { long hi = r.ReadInt32(); long lo = r.ReadUInt32(); return ((hi << 32) | lo) / 10000m; }

        static DateTime Date3(BinaryReader r) { var b = r.ReadBytes(3); return new DateTime(1, 1, 1).AddDays(b[0] | (b[1] << 8) | (b[2] << 16)); }
    }
}
