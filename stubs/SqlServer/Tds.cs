// A plain stand-in for Microsoft SQL Server: the TDS 7.4 side (no encryption) of a small server on 127.0.0.1.
// Usage: mono SqlServer.exe PORT [schema.sql ...]. Statements run on SQLite (Engine.cs); nothing is canned.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        static int Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("usage: SqlServer.exe PORT [schema.sql ...]"); return 2; }
            var db = new Database();
            for (int i = 1; i < args.Length; i++) db.LoadScript(File.ReadAllText(args[i]));
            var listener = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + ((IPEndPoint)listener.LocalEndpoint).Port);
            while (true)
            {
                var client = listener.AcceptTcpClient();
                new Thread(() => new Session(client, db).Run()) { IsBackground = true }.Start();
            }
        }
    }

    /// <summary>A TDS value type: the token byte, its length field, collation, precision and scale.</summary>
    class TdsType
    {
        public byte T; public int Len; public byte Prec, Scale;
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // Latin1_General CI_AS, code page 1252
        public static readonly Encoding Ansi = Encoding.GetEncoding(1252);
        public TdsType(byte t, int len) { T = t; Len = len; }
        bool IsChar { get { return T == 0xA7 || T == 0xAF || T == 0xE7 || T == 0xEF || T == 0x23 || T == 0x63; } }
        bool IsUShort { get { return T == 0xA5 || T == 0xAD || T == 0xA7 || T == 0xAF || T == 0xE7 || T == 0xEF; } }
        bool IsLong { get { return T == 0x22 || T == 0x23 || T == 0x63; } }
        bool IsPlp { get { return IsUShort && Len == 0xFFFF; } }

        /// <summary>The type a result column of this SQL type name (or, with none, of these values) is sent as.</summary>
        public static TdsType ForColumn(string decl, List<object[]> rows, int col)
        {
            decl = (decl ?? "").ToLowerInvariant();
            if (decl.Length == 0)
            {
                object v = null;
                foreach (var r in rows) if (!(r[col] is DBNull) && r[col] != null) { v = r[col]; break; }
                if (v is string) decl = "nvarchar";
                else if (v is byte[]) decl = "varbinary";
                else if (v is double || v is float || v is decimal) decl = "float";
                else if (v is DateTime) decl = "datetime";
                else
                {
                    decl = "int";
                    foreach (var r in rows) if (r[col] is long && ((long)r[col] > int.MaxValue || (long)r[col] < int.MinValue)) decl = "bigint";
                }
            }
            if (decl.StartsWith("bigint")) return new TdsType(0x26, 8);
            if (decl.StartsWith("smallint")) return new TdsType(0x26, 2);
            if (decl.StartsWith("tinyint")) return new TdsType(0x26, 1);
            if (decl.StartsWith("int")) return new TdsType(0x26, 4);
            if (decl.StartsWith("bit") || decl.StartsWith("bool")) return new TdsType(0x68, 1);
            if (decl.StartsWith("real")) return new TdsType(0x6D, 4);
            if (decl.StartsWith("float") || decl.StartsWith("double")) return new TdsType(0x6D, 8);
            // Every type whose name contains date or time, including date, time, datetime2 and
            // datetimeoffset, is sent here as an 8-byte datetime, whereas SQL Server sends those
            // types with their own TDS type codes.
            if (decl.Contains("date") || decl.Contains("time")) return new TdsType(0x6F, 8);
            // Decimal columns always go out with precision 38, and money and smallmoney go out as
            // decimal with scale 4, whereas SQL Server reports the declared precision and sends
            // money in its own money type.
            if (decl.StartsWith("decimal") || decl.StartsWith("numeric") || decl.Contains("money"))
                return new TdsType(0x6A, 17) { Prec = 38, Scale = (byte)(decl.Contains(",") ? int.Parse(decl.Split(',')[1].Trim(' ', ')')) : 4) };
            if (decl.Contains("binary") || decl.Contains("image") || decl.Contains("blob")) return new TdsType(0xA5, 0xFFFF);
            // Any other name, varchar and char included, is sent as nvarchar(max), whereas SQL
            // Server sends each character column with its own type, declared length and collation.
            return new TdsType(0xE7, 0xFFFF);
        }

        public static TdsType Read(BinaryReader r)
        {
            var t = new TdsType(r.ReadByte(), 0);
            switch (t.T)
            {
                case 0x30: case 0x32: t.Len = 1; break;
                case 0x34: t.Len = 2; break;
                case 0x38: case 0x3A: case 0x3B: case 0x7A: t.Len = 4; break;
                case 0x3C: case 0x3D: case 0x3E: case 0x7F: t.Len = 8; break;
                case 0x24: case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: t.Len = r.ReadByte(); break;
                case 0x6A: case 0x6C: t.Len = r.ReadByte(); t.Prec = r.ReadByte(); t.Scale = r.ReadByte(); break;
                default:
                    if (t.IsUShort) t.Len = r.ReadUInt16();
                    else if (t.IsLong) t.Len = r.ReadInt32();
                    else throw new NotSupportedException("TDS type 0x" + t.T.ToString("X2") + " is not supported by this stand-in");
                    if (t.IsChar) r.ReadBytes(5);
                    break;
            }
            return t;
        }

        public void Write(BinaryWriter w)
        {
            w.Write(T);
            if (IsUShort) w.Write((ushort)Len);
            else if (IsLong) w.Write(Len);
            else if (T >= 0x24 && T <= 0x6F && T != 0x28) w.Write((byte)Len);
            if (T == 0x6A || T == 0x6C) { w.Write(Prec); w.Write(Scale); }
            if (IsChar) w.Write(Collation);
        }

        static readonly DateTime Epoch = new DateTime(1900, 1, 1);

        public object ReadValue(BinaryReader r)
        {
            int n = Len;
            if (IsPlp)
            {
                if (r.ReadUInt64() == ulong.MaxValue) return DBNull.Value;
                var ms = new MemoryStream();
                for (int c; (c = r.ReadInt32()) != 0; ) ms.Write(r.ReadBytes(c), 0, c);
                return Decode(ms.ToArray());
            }
            if (IsUShort) { n = r.ReadUInt16(); if (n == 0xFFFF) return DBNull.Value; return Decode(r.ReadBytes(n)); }
            if (IsLong) { n = r.ReadInt32(); if (n == -1) return DBNull.Value; return Decode(r.ReadBytes(n)); }
            if (T >= 0x24 && T <= 0x6F && !(T >= 0x30 && T <= 0x3E)) { n = r.ReadByte(); if (n == 0) return DBNull.Value; }
            switch (T)
            {
                case 0x30: case 0x32: case 0x34: case 0x38: case 0x7F: case 0x26:
                    return n == 1 ? r.ReadByte() : n == 2 ? r.ReadInt16() : n == 4 ? r.ReadInt32() : (object)r.ReadInt64();
                case 0x68: return r.ReadByte() != 0;
                case 0x3B: case 0x3E: case 0x6D: return n == 4 ? r.ReadSingle() : (object)r.ReadDouble();
                case 0x3A: case 0x3D: case 0x6F:
                    if (n == 4) return Epoch.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16());
                    return Epoch.AddDays(r.ReadInt32()).AddMilliseconds(r.ReadUInt32() * 10.0 / 3);
                case 0x6A: case 0x6C:
                    bool pos = r.ReadByte() == 1;
                    var b = r.ReadBytes(n - 1); var m = new byte[16]; Array.Copy(b, m, Math.Min(b.Length, 12));
                    return new decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), !pos, Scale);
                case 0x24: return new Guid(r.ReadBytes(16));
            }
            throw new NotSupportedException("TDS type 0x" + T.ToString("X2") + " is not supported by this stand-in");
        }

        object Decode(byte[] b)
        {
            if (T == 0xE7 || T == 0xEF || T == 0x63) return Encoding.Unicode.GetString(b);
            if (IsChar) return Ansi.GetString(b);
            return b;
        }

        public void WriteValue(BinaryWriter w, object v)
        {
            bool nul = v == null || v is DBNull;
            if (IsUShort || IsLong)
            {
                byte[] b = nul ? null : v is byte[] ? (byte[])v
                    : (T == 0xE7 || T == 0xEF || T == 0x63 ? Encoding.Unicode : Ansi).GetBytes(Str(v));
                if (IsPlp)
                {
                    if (nul) { w.Write(ulong.MaxValue); return; }
                    w.Write((ulong)b.Length);
                    if (b.Length > 0) { w.Write(b.Length); w.Write(b); }
                    w.Write(0);
                }
                else if (IsLong) { w.Write(nul ? -1 : b.Length); if (!nul) w.Write(b); }
                else { w.Write((ushort)(nul ? 0xFFFF : b.Length)); if (!nul) w.Write(b); }
                return;
            }
            if (nul) { w.Write((byte)0); return; }
            w.Write((byte)Len);
            switch (T)
            {
                case 0x26:
                    long l = Convert.ToInt64(v is string ? decimal.Parse((string)v, CultureInfo.InvariantCulture) : v);
                    if (Len == 1) w.Write((byte)l); else if (Len == 2) w.Write((short)l); else if (Len == 4) w.Write((int)l); else w.Write(l);
                    break;
                case 0x68: w.Write((byte)(v is string ? (((string)v) == "0" || ((string)v).ToLower() == "false" ? 0 : 1) : Convert.ToDouble(v) != 0 ? 1 : 0)); break;
                case 0x6D: double d = Convert.ToDouble(v, CultureInfo.InvariantCulture); if (Len == 4) w.Write((float)d); else w.Write(d); break;
                case 0x6F:
                    DateTime t = v is DateTime ? (DateTime)v : DateTime.Parse(Str(v), CultureInfo.InvariantCulture);
                    if (Len == 4) { w.Write((ushort)(t - Epoch).Days); w.Write((ushort)t.TimeOfDay.TotalMinutes); }
                    else { w.Write((t.Date - Epoch).Days); w.Write((uint)Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3)); }
                    break;
                case 0x6A: case 0x6C:
                    decimal dv = Convert.ToDecimal(v, CultureInfo.InvariantCulture);
                    int[] bits = decimal.GetBits(decimal.Truncate(Math.Abs(dv) * (decimal)Math.Pow(10, Scale)));
                    w.Write((byte)(dv < 0 ? 0 : 1));
                    w.Write(bits[0]); w.Write(bits[1]); w.Write(bits[2]); w.Write(0);
                    break;
                case 0x24: w.Write(((Guid)v).ToByteArray()); break;
                default: throw new NotSupportedException("TDS type 0x" + T.ToString("X2"));
            }
        }

        public static string Str(object v)
        {
            if (v is DateTime) return ((DateTime)v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
            if (v is bool) return (bool)v ? "1" : "0";
            return Convert.ToString(v, CultureInfo.InvariantCulture);
        }
    }

    /// <summary>One client connection: reads TDS messages, answers each with a token stream.</summary>
    class Session
    {
        readonly TcpClient client; readonly Stream net; readonly Engine engine;
        MemoryStream buf; BinaryWriter w;
        int packetSize = 4096;
        long tranId;

        public Session(TcpClient c, Database db) { client = c; net = c.GetStream(); engine = new Engine(db, this); }

        public void Run()
        {
            try
            {
                while (true)
                {
                    byte type; var msg = ReadMessage(out type);
                    if (msg == null) break;
                    buf = new MemoryStream(); w = new BinaryWriter(buf, Encoding.Unicode);
                    var r = new BinaryReader(new MemoryStream(msg), Encoding.Unicode);
                    switch (type)
                    {
                        case 18: PreLogin(); break;
                        case 16: Login(msg); break;
                        case 1: SkipHeaders(r); Batch(Encoding.Unicode.GetString(msg, (int)r.BaseStream.Position, msg.Length - (int)r.BaseStream.Position)); break;
                        case 3: SkipHeaders(r); Rpc(r, msg.Length); break;
                        case 14: SkipHeaders(r); Tm(r); break;
                        case 6: Done(0xFD, 0x20, 0); break;
                        default: throw new InvalidDataException("TDS message type " + type);
                    }
                    Send(buf.ToArray());
                }
            }
            catch (IOException) { }
            catch (Exception e) { Console.Error.WriteLine(e); }
            finally { engine.Close(); client.Close(); }
        }

        byte[] ReadMessage(out byte type)
        {
            var all = new MemoryStream(); var h = new byte[8]; type = 0;
            while (true)
            {
                if (!Fill(h)) return null;
                type = h[0];
                var body = new byte[(h[2] << 8 | h[3]) - 8];
                if (!Fill(body)) return null;
                all.Write(body, 0, body.Length);
                if ((h[1] & 1) != 0) return all.ToArray();
            }
        }

        bool Fill(byte[] b)
        {
            for (int o = 0, n; o < b.Length; o += n) if ((n = net.Read(b, o, b.Length - o)) <= 0) return false;
            return true;
        }

        void Send(byte[] data)
        {
            int max = packetSize - 8, o = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - o);
                var p = new byte[n + 8];
                // Bytes 4 and 5 of the packet header, the server process id, stay zero here,
                // whereas SQL Server puts the session's id there.
                p[0] = 4; p[1] = (byte)(o + n >= data.Length ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[6] = id++;
                Array.Copy(data, o, p, 8, n);
                net.Write(p, 0, p.Length);
                o += n;
            } while (o < data.Length);
        }

        /// <summary>
        /// The ALL_HEADERS block, with its transaction descriptor and outstanding request count, is
        /// skipped unread, whereas SQL Server reads and checks it.
        /// </summary>
        static void SkipHeaders(BinaryReader r) { int total = r.ReadInt32(); r.BaseStream.Position = total; }

        void PreLogin()
        {
            // VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS (off), terminator
            byte[][] data = { new byte[] { 12, 0, 0, 0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
            int off = data.Length * 5 + 1;
            for (int i = 0; i < data.Length; i++)
            {
                w.Write((byte)i); w.Write((byte)(off >> 8)); w.Write((byte)off); w.Write((byte)0); w.Write((byte)data[i].Length);
                off += data[i].Length;
            }
            w.Write((byte)0xFF);
            foreach (var d in data) w.Write(d);
        }

        /// <summary>
        /// Any user name and password are accepted without a check, whereas SQL Server rejects bad
        /// credentials with a login error.
        /// </summary>
        void Login(byte[] m)
        {
            int dbOff = BitConverter.ToUInt16(m, 68), dbLen = BitConverter.ToUInt16(m, 70);
            string dbName = dbLen > 0 ? Encoding.Unicode.GetString(m, dbOff, dbLen * 2) : "master";
            EnvChange(1, dbName, "master");
            Token(0xE3, x => { x.Write((byte)7); x.Write((byte)5); x.Write(TdsType.Collation); x.Write((byte)0); });
            // The packet size stays at 4096 whatever the client asked for in its login, whereas
            // SQL Server takes the client's requested size.
            EnvChange(4, packetSize.ToString(), packetSize.ToString());
            Token(0xAD, x => { x.Write((byte)1); x.Write(new byte[] { 0x74, 0, 0, 4 }); BVarChar(x, "SqlServer stand-in"); x.Write(new byte[] { 12, 0, 0, 0 }); });
            Done(0xFD, 0, 0);
        }

        void EnvChange(byte type, string nv, string ov) { Token(0xE3, x => { x.Write(type); BVarChar(x, nv); BVarChar(x, ov); }); }

        void Token(byte token, Action<BinaryWriter> body)
        {
            var ms = new MemoryStream(); var x = new BinaryWriter(ms, Encoding.Unicode);
            body(x);
            w.Write(token); w.Write((ushort)ms.Length); w.Write(ms.ToArray());
        }

        static void BVarChar(BinaryWriter x, string s) { x.Write((byte)s.Length); x.Write(Encoding.Unicode.GetBytes(s)); }
        static void UsVarChar(BinaryWriter x, string s) { x.Write((ushort)s.Length); x.Write(Encoding.Unicode.GetBytes(s)); }
        static string ReadBVarChar(BinaryReader r) { return Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)); }

        // ---- what the engine reports ----
        public void Done(int token, int status, long count, int cmd = 0xC1)
        {
            w.Write((byte)token); w.Write((ushort)status); w.Write((ushort)cmd); w.Write(count);
        }

        public void ResultSet(string[] names, TdsType[] types, List<object[]> rows)
        {
            w.Write((byte)0x81); w.Write((ushort)names.Length);
            for (int i = 0; i < names.Length; i++)
            {
                // Every column is flagged nullable with user type 0, whatever the schema says,
                // whereas SQL Server reports each column's real nullability.
                w.Write(0); w.Write((ushort)0x0009); types[i].Write(w); BVarChar(w, names[i]);
            }
            foreach (var row in rows)
            {
                w.Write((byte)0xD1);
                for (int i = 0; i < names.Length; i++) types[i].WriteValue(w, row[i]);
            }
        }

        public void ReturnStatus(int value) { w.Write((byte)0x79); w.Write(value); }

        public void ReturnValue(int ordinal, string name, TdsType t, object v)
        {
            if (t.T == 0x22 || t.T == 0x23 || t.T == 0x63) t = new TdsType(t.T == 0x22 ? (byte)0xA5 : (byte)0xE7, 0xFFFF);
            w.Write((byte)0xAC); w.Write((ushort)ordinal); BVarChar(w, name); w.Write((byte)1); w.Write(0); w.Write((ushort)0);
            t.Write(w); t.WriteValue(w, v);
        }

        public void Error(string msg, int number)
        {
            Token(0xAA, x => { x.Write(number); x.Write((byte)1); x.Write((byte)16); UsVarChar(x, msg); BVarChar(x, "SqlServer stand-in"); BVarChar(x, ""); x.Write(1); });
        }

        public void Transaction(int kind)
        {
            // 8 = begun, 9 = committed, 10 = rolled back; the descriptor says which transaction.
            var id = BitConverter.GetBytes(kind == 8 ? ++tranId : tranId);
            Token(0xE3, x => { x.Write((byte)kind); if (kind == 8) { x.Write((byte)8); x.Write(id); x.Write((byte)0); } else { x.Write((byte)0); x.Write((byte)8); x.Write(id); } });
        }

        // ---- requests ----
        void Batch(string sql)
        {
            // Every failure comes back as error 50000, severity 16, state 1, with the exception's
            // message, whereas SQL Server sends the number and severity of the actual error.
            try { engine.RunBatch(sql, null); Done(0xFD, 0, 0); }
            catch (Exception e) { Error(e.Message, 50000); Done(0xFD, 2, 0); }
        }

        void Rpc(BinaryReader r, int end)
        {
            string name; int nameLen = r.ReadUInt16();
            // Only special procedure id 10 gets a name here, and any other id, such as sp_prepare
            // or sp_execute, goes to the engine as "#" plus the number, whereas SQL Server runs
            // each of its numbered system procedures.
            if (nameLen == 0xFFFF) { int id = r.ReadUInt16(); name = id == 10 ? "sp_executesql" : "#" + id; }
            else name = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2));
            r.ReadUInt16();
            var args = new List<Arg>();
            while (r.BaseStream.Position < end)
            {
                var a = new Arg { Name = ReadBVarChar(r), Output = (r.ReadByte() & 1) != 0 };
                a.Type = TdsType.Read(r); a.Value = a.Type.ReadValue(r);
                if (a.Name.Length == 0) a.Name = null;
                args.Add(a);
            }
            int ret = 0;
            try
            {
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                {
                    var vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                    // The parameter declaration string in the second argument is never parsed, and
                    // values are bound by name only, whereas SQL Server checks the passed
                    // parameters against that declaration.
                    for (int i = 2; i < args.Count; i++) vars[args[i].Name] = args[i].Value;
                    engine.RunBatch((string)args[0].Value, vars);
                    for (int i = 2; i < args.Count; i++) args[i].Value = vars[args[i].Name];
                }
                else ret = engine.CallProc(name, args, true);
                ReturnStatus(ret);
                for (int i = 0; i < args.Count; i++) if (args[i].Output) ReturnValue(i, args[i].Name, args[i].Type, args[i].Value);
                Done(0xFE, 0, 0);
            }
            catch (Exception e) { Error(e.Message, 50000); Done(0xFE, 2, 0); }
        }

        void Tm(BinaryReader r)
        {
            int req = r.ReadUInt16();
            try
            {
                // Only begin, commit and rollback are handled, and isolation level, transaction
                // name and save or promote requests are refused or ignored, whereas SQL Server
                // supports them.
                if (req == 5) { engine.Begin(); Transaction(8); }
                else if (req == 7) { engine.Commit(); Transaction(9); }
                else if (req == 8) { engine.Rollback(); Transaction(10); }
                else throw new NotSupportedException("transaction request " + req);
                Done(0xFD, 0, 0);
            }
            catch (Exception e) { Error(e.Message, 50000); Done(0xFD, 2, 0); }
        }
    }

    /// <summary>An argument of a procedure call (RPC or EXEC), with its TDS type when it came over the wire.</summary>
    class Arg { public string Name; public object Value; public bool Output; public TdsType Type; public List<Tok> Expr; }
}
