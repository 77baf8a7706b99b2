// Part of the SQL Server stand-in (see Program.cs): the TDS 7.4 protocol on one client
// connection (pre-login without encryption, login, SQL batches, RPC, transactions, attention).
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace TdsServer
{
    /// <summary>Type of an RPC parameter as the client sent it.</summary>
    internal sealed class TypeInfo
    {
        public byte Type; public int MaxLen; public byte Prec, Scale; public byte[] Collation;
        public bool Plp { get { return (MaxLen == 0xFFFF && (Type == 0xA5 || Type == 0xA7 || Type == 0xAD || Type == 0xAF || Type == 0xE7 || Type == 0xEF)) || Type == 0xF1; } }
        public string SqlType
        {
            get
            {
                switch (Type)
                {
                    case 0x30: return "tinyint";
                    case 0x34: return "smallint";
                    case 0x38: return "int";
                    case 0x7F: return "bigint";
                    case 0x26: return MaxLen == 1 ? "tinyint" : MaxLen == 2 ? "smallint" : MaxLen == 8 ? "bigint" : "int";
                    case 0x32: case 0x68: return "bit";
                    case 0x3B: return "real";
                    case 0x3E: return "float";
                    case 0x6D: return MaxLen == 4 ? "real" : "float";
                    case 0x3C: case 0x7A: case 0x6E: return "money";
                    case 0x6A: case 0x6C: return "decimal(" + Prec + "," + Scale + ")";
                    case 0x3A: case 0x3D: case 0x6F: case 0x28: case 0x2A: case 0x2B: return "datetime";
                    case 0x24: return "uniqueidentifier";
                    case 0xE7: case 0xEF: case 0x63: return "nvarchar";
                    case 0xA7: case 0xAF: case 0x23: return "varchar";
                    case 0xF1: return "xml";
                    case 0xA5: case 0xAD: case 0x22: return "varbinary";
                    default: return null;
                }
            }
        }
    }

    internal sealed class TdsWriter
    {
        public readonly MemoryStream M = new MemoryStream();
        public void B(byte b) { M.WriteByte(b); }
        public void U16(int v) { M.WriteByte((byte)v); M.WriteByte((byte)(v >> 8)); }
        public void I32(int v) { U16(v & 0xFFFF); U16((v >> 16) & 0xFFFF); }
        public void U32(uint v) { I32((int)v); }
        public void I64(long v) { I32((int)v); I32((int)(v >> 32)); }
        public void Bytes(byte[] b) { M.Write(b, 0, b.Length); }
        public void BVar(string s) { s = s ?? ""; if (s.Length > 255) s = s.Substring(0, 255); B((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
        public void UsVar(string s) { s = s ?? ""; U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
        public long Pos { get { return M.Position; } }
        public void PatchU16(long at, int v) { var p = M.Position; M.Position = at; U16(v); M.Position = p; }
    }

    internal sealed class TdsConnection : ISink
    {
        public static bool Verbose;
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        static int nextSpid = 51;

        const ushort DONE_MORE = 0x1, DONE_ERROR = 0x2, DONE_COUNT = 0x10, DONE_ATTN = 0x20;

        readonly TcpClient client;
        readonly NetworkStream stream;
        int packetSize = 4096;
        readonly int spid;
        Session session;
        string loginDb;
        TdsWriter w = new TdsWriter();
        bool errorSent;
        long tranId;

        public TdsConnection(TcpClient c)
        {
            client = c; stream = c.GetStream();
            spid = System.Threading.Interlocked.Increment(ref nextSpid);
        }

        public void Run()
        {
            try
            {
                while (true)
                {
                    byte type, status;
                    var data = ReadMessage(out type, out status);
                    if (data == null) break;
                    try { Handle(type, status, data); }
                    catch (Exception e) when (!(e is IOException))
                    {
                        Console.Error.WriteLine("[tds] internal error: " + e);
                        w = new TdsWriter();
                        Error(new TsqlError(50000, 16, "Internal error in the SQL Server stand-in: " + e.Message));
                        DoneToken(0xFD, DONE_ERROR, 0, 0);
                        Send(0x04);
                    }
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
            catch (SocketException) { }
            finally
            {
                if (session != null) { try { if (session.Db != null && session.Db.InTransaction) session.Db.Exec("ROLLBACK"); } catch { } session.Dispose(); }
                client.Close();
            }
        }

        // ---------- framing ----------

        bool ReadFull(byte[] buf, int n)
        {
            int got = 0;
            while (got < n) { int r = stream.Read(buf, got, n - got); if (r <= 0) return false; got += r; }
            return true;
        }

        byte[] ReadMessage(out byte type, out byte status)
        {
            var ms = new MemoryStream();
            var hdr = new byte[8];
            type = 0; status = 0;
            while (true)
            {
                if (!ReadFull(hdr, 8)) return null;
                type = hdr[0];
                status |= (byte)(hdr[1] & 0x08);
                int len = (hdr[2] << 8) | hdr[3];
                var body = new byte[len - 8];
                if (!ReadFull(body, body.Length)) return null;
                ms.Write(body, 0, body.Length);
                if ((hdr[1] & 0x01) != 0) return ms.ToArray();
            }
        }

        void Send(byte type)
        {
            var data = w.M.ToArray();
            w = new TdsWriter();
            int max = packetSize - 8, off = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off);
                var pkt = new byte[n + 8];
                pkt[0] = type; pkt[1] = (byte)(off + n >= data.Length ? 1 : 0);
                pkt[2] = (byte)((n + 8) >> 8); pkt[3] = (byte)(n + 8);
                pkt[4] = (byte)(spid >> 8); pkt[5] = (byte)spid; pkt[6] = id++; pkt[7] = 0;
                Buffer.BlockCopy(data, off, pkt, 8, n);
                stream.Write(pkt, 0, pkt.Length);
                off += n;
            } while (off < data.Length);
            stream.Flush();
        }

        // ---------- requests ----------

        void Handle(byte type, byte status, byte[] d)
        {
            switch (type)
            {
                case 0x12: PreLogin(d); return;
                case 0x10: Login(d); return;
                case 0x06: DoneToken(0xFD, DONE_ATTN, 0, 0); Send(0x04); return;
            }
            if (session == null) throw new IOException("request before login");
            if ((status & 0x08) != 0) Reset();
            errorSent = false;
            int pos = 0;
            if (type == 0x01 || type == 0x03 || type == 0x0E) pos = BitConverter.ToInt32(d, 0); // ALL_HEADERS
            int tranBefore = session.TranCount;
            try
            {
                if (type == 0x01)
                {
                    var sql = Encoding.Unicode.GetString(d, pos, d.Length - pos);
                    if (Verbose) Console.WriteLine("[tds " + spid + "] batch: " + sql);
                    session.ExecuteBatch(sql);
                    DoneToken(0xFD, 0, 0, 0);
                }
                else if (type == 0x03) Rpc(d, pos);
                else if (type == 0x0E) Tm(d, pos);
                else throw new TsqlError(50000, 16, "Unsupported request type " + type);
            }
            catch (TsqlError e)
            {
                if (Verbose || session.Sink == null) Console.Error.WriteLine("[tds " + spid + "] error " + e.Number + ": " + e.Message);
                if (session.TranCount > tranBefore || (session.TranCount > 0 && tranId == 0))
                { try { session.Tran("ROLLBACK"); } catch { } }
                Error(e);
                DoneToken(type == 0x03 ? (byte)0xFE : (byte)0xFD, DONE_ERROR, 0, 0);
            }
            catch (ReturnSignal) { DoneToken(0xFD, 0, 0, 0); }
            Send(0x04);
        }

        void Reset()
        {
            session.NoCount = false;
            if (session.TranCount > 0) session.Tran("ROLLBACK");
            tranId = 0;
            try { session.Use(loginDb); } catch (TsqlError) { }
            EnvChange(18, new byte[0], new byte[0]);
        }

        void PreLogin(byte[] d)
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
            byte[][] opts = {
                new byte[] { 11, 0, 0x08, 0x34, 0, 0 },
                new byte[] { 2 },
                new byte[] { 0 },
                new byte[0],
                new byte[] { 0 } };
            byte[] tokens = { 0, 1, 2, 3, 4 };
            int off = tokens.Length * 5 + 1;
            for (int i = 0; i < opts.Length; i++)
            {
                w.B(tokens[i]); w.B((byte)(off >> 8)); w.B((byte)off); w.B((byte)(opts[i].Length >> 8)); w.B((byte)opts[i].Length);
                off += opts[i].Length;
            }
            w.B(0xFF);
            foreach (var o in opts) w.Bytes(o);
            Send(0x04);
        }

        static string LoginString(byte[] d, int at)
        {
            int ib = BitConverter.ToUInt16(d, at), cch = BitConverter.ToUInt16(d, at + 2);
            return cch == 0 ? "" : Encoding.Unicode.GetString(d, ib, cch * 2);
        }

        void Login(byte[] d)
        {
            int requested = BitConverter.ToInt32(d, 8);
            if (requested >= 512 && requested <= 32767) packetSize = requested;
            string user = LoginString(d, 40), app = LoginString(d, 48), db = LoginString(d, 68);
            if (string.IsNullOrEmpty(db)) db = "master";
            if (Verbose) Console.WriteLine("[tds " + spid + "] login user=" + user + " app=" + app + " db=" + db);
            bool system = db.Equals("master", StringComparison.OrdinalIgnoreCase) || db.Equals("tempdb", StringComparison.OrdinalIgnoreCase) || db.Equals("model", StringComparison.OrdinalIgnoreCase) || db.Equals("msdb", StringComparison.OrdinalIgnoreCase);
            if (!system && !File.Exists(Session.DbPath(db)))
            {
                Error(new TsqlError(4060, 11, "Cannot open database \"" + db + "\" requested by the login. The login failed."));
                Error(new TsqlError(18456, 14, "Login failed for user '" + user + "'."));
                DoneToken(0xFD, DONE_ERROR, 0, 0);
                Send(0x04);
                return;
            }
            session = new Session(db, spid);
            session.Sink = this;
            loginDb = db;
            EnvChange(1, db, "master");
            Info(5701, "Changed database context to '" + db + "'.");
            EnvChange(7, Collation, new byte[0]);
            EnvChange(2, "us_english", "");
            EnvChange(4, packetSize.ToString(), "4096");
            // LOGINACK
            w.B(0xAD);
            long lenAt = w.Pos; w.U16(0);
            long start = w.Pos;
            w.B(1); w.B(0x74); w.B(0); w.B(0); w.B(4);
            w.BVar("TdsServer");
            w.B(11); w.B(0); w.B(0x08); w.B(0x34);
            w.PatchU16(lenAt, (int)(w.Pos - start));
            DoneToken(0xFD, 0, 0, 0);
            Send(0x04);
        }

        void Tm(byte[] d, int pos)
        {
            int req = BitConverter.ToUInt16(d, pos);
            switch (req)
            {
                case 5: // begin
                    session.Tran("BEGIN");
                    tranId = spid * 1000L + (++tranCounter);
                    EnvChange(8, BitConverter.GetBytes(tranId), new byte[0]);
                    break;
                case 7: // commit
                    while (session.TranCount > 0) session.Tran("COMMIT");
                    EnvChange(9, new byte[0], BitConverter.GetBytes(tranId)); tranId = 0;
                    break;
                case 8: // rollback
                    session.Tran("ROLLBACK");
                    EnvChange(10, new byte[0], BitConverter.GetBytes(tranId)); tranId = 0;
                    break;
                case 0: // DTC address
                    break;
                default: break; // save point
            }
            DoneToken(0xFD, 0, 0, 0);
        }
        static int tranCounter;

        // ---------- RPC ----------

        void Rpc(byte[] d, int pos)
        {
            while (pos < d.Length)
            {
                int nameLen = BitConverter.ToUInt16(d, pos); pos += 2;
                string proc;
                if (nameLen == 0xFFFF)
                {
                    int id = BitConverter.ToUInt16(d, pos); pos += 2;
                    proc = id == 10 ? "sp_executesql" : id == 15 ? "sp_unprepare" : "#proc" + id;
                    if (proc.StartsWith("#")) throw new TsqlError(50000, 16, "Unsupported system procedure id " + id);
                }
                else { proc = Encoding.Unicode.GetString(d, pos, nameLen * 2); pos += nameLen * 2; }
                pos += 2; // option flags
                var args = new List<ProcArg>();
                while (pos < d.Length && d[pos] != 0x80 && d[pos] != 0xFF)
                {
                    int nl = d[pos++];
                    string name = nl == 0 ? null : Encoding.Unicode.GetString(d, pos, nl * 2); pos += nl * 2;
                    byte flags = d[pos++];
                    var ti = ReadTypeInfo(d, ref pos);
                    var val = ReadValue(d, ref pos, ti);
                    if (name != null && !name.StartsWith("@")) name = "@" + name;
                    args.Add(new ProcArg { Name = name, Value = val, Output = (flags & 1) != 0, Type = ti.SqlType, Tag = ti });
                }
                if (Verbose) Console.WriteLine("[tds " + spid + "] rpc " + proc + " " + string.Join(", ", args.ConvertAll(a => a.Name + "=" + Values.ToText(a.Value))));
                var sent = new List<ProcArg>(args);
                int status = session.ExecuteProc(proc, args, null);
                bool isSystem = proc == "sp_executesql";
                if (!isSystem)
                {
                    w.B(0x79); w.I32(status);
                }
                for (int i = 0; i < sent.Count; i++)
                {
                    var a = sent[i];
                    if (!a.Output) continue;
                    ReturnValue(i, a);
                }
                bool last = pos >= d.Length;
                DoneToken(0xFE, last ? (ushort)0 : DONE_MORE, 0, 0);
                if (!last) pos++; // batch separator
            }
        }

        void ReturnValue(int ordinal, ProcArg a)
        {
            var ti = (TypeInfo)a.Tag;
            ColKind kind;
            byte scale = 0;
            switch (ti.Type)
            {
                case 0x26: case 0x30: case 0x34: case 0x38: case 0x7F:
                    kind = ti.Type == 0x30 || ti.MaxLen == 1 && ti.Type == 0x26 ? ColKind.TinyInt : ti.Type == 0x34 || ti.MaxLen == 2 && ti.Type == 0x26 ? ColKind.SmallInt : ti.Type == 0x7F || ti.MaxLen == 8 && ti.Type == 0x26 ? ColKind.BigInt : ColKind.Int; break;
                case 0x32: case 0x68: kind = ColKind.Bit; break;
                case 0x3B: kind = ColKind.Real; break;
                case 0x3E: kind = ColKind.Float; break;
                case 0x6D: kind = ti.MaxLen == 4 ? ColKind.Real : ColKind.Float; break;
                case 0x3C: case 0x7A: case 0x6E: kind = ColKind.Money; scale = 4; break;
                case 0x6A: case 0x6C: kind = ColKind.Decimal; scale = ti.Scale; break;
                case 0x3A: case 0x3D: case 0x6F: case 0x28: case 0x2A: case 0x2B: kind = ColKind.DateTime; break;
                case 0x24: kind = ColKind.Guid; break;
                case 0xA5: case 0xAD: case 0x22: kind = ColKind.VarBinary; break;
                default: kind = ColKind.NVarChar; break;
            }
            var col = new Column(a.Name, kind, scale);
            w.B(0xAC);
            w.U16(ordinal);
            w.BVar(a.Name);
            w.B(1);
            w.I32(0);
            w.U16(1);
            WriteTypeInfo(col);
            WriteValue(col, Values.ToKind(a.Value, kind));
        }

        static TypeInfo ReadTypeInfo(byte[] d, ref int p)
        {
            var ti = new TypeInfo { Type = d[p++] };
            switch (ti.Type)
            {
                case 0x1F: case 0x30: case 0x32: case 0x34: case 0x38: case 0x3A: case 0x3B: case 0x3C: case 0x3D: case 0x3E: case 0x7A: case 0x7F: case 0x28:
                    break;
                case 0x24: case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F:
                    ti.MaxLen = d[p++]; break;
                case 0x6A: case 0x6C:
                    ti.MaxLen = d[p++]; ti.Prec = d[p++]; ti.Scale = d[p++]; break;
                case 0x29: case 0x2A: case 0x2B:
                    ti.Scale = d[p++]; break;
                case 0xA5: case 0xAD:
                    ti.MaxLen = BitConverter.ToUInt16(d, p); p += 2; break;
                case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                    ti.MaxLen = BitConverter.ToUInt16(d, p); p += 2;
                    ti.Collation = new byte[5]; Buffer.BlockCopy(d, p, ti.Collation, 0, 5); p += 5; break;
                case 0x22:
                    ti.MaxLen = BitConverter.ToInt32(d, p); p += 4; break;
                case 0x23: case 0x63:
                    ti.MaxLen = BitConverter.ToInt32(d, p); p += 4;
                    ti.Collation = new byte[5]; Buffer.BlockCopy(d, p, ti.Collation, 0, 5); p += 5; break;
                case 0xF1:
                    if (d[p++] != 0) { p += 1 + d[p] * 2; p += 1 + d[p] * 2; p += 2 + BitConverter.ToUInt16(d, p) * 2; }
                    break;
                default:
                    throw new TsqlError(50000, 16, "Unsupported parameter type 0x" + ti.Type.ToString("X2"));
            }
            return ti;
        }

        static byte[] ReadPlp(byte[] d, ref int p)
        {
            ulong total = BitConverter.ToUInt64(d, p); p += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int n = BitConverter.ToInt32(d, p); p += 4;
                if (n == 0) break;
                ms.Write(d, p, n); p += n;
            }
            return ms.ToArray();
        }

        static Encoding Ansi()
        {
            try { return Encoding.GetEncoding(1252); } catch { return Encoding.GetEncoding(28591); }
        }

        static object ReadValue(byte[] d, ref int p, TypeInfo ti)
        {
            int len;
            switch (ti.Type)
            {
                case 0x1F: return null;
                case 0x30: return (long)d[p++];
                case 0x32: return d[p++] != 0;
                case 0x34: len = 2; break;
                case 0x38: case 0x3A: case 0x3B: case 0x7A: len = 4; break;
                case 0x3C: case 0x3D: case 0x3E: case 0x7F: len = 8; break;
                case 0x28: case 0x29: case 0x2A: case 0x2B:
                case 0x24: case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x6A: case 0x6C:
                    len = d[p++]; if (len == 0) return null; break;
                case 0xA5: case 0xAD: case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                    {
                        byte[] b;
                        if (ti.MaxLen == 0xFFFF) b = ReadPlp(d, ref p);
                        else { int n = BitConverter.ToUInt16(d, p); p += 2; if (n == 0xFFFF) return null; b = new byte[n]; Buffer.BlockCopy(d, p, b, 0, n); p += n; }
                        if (b == null) return null;
                        if (ti.Type == 0xE7 || ti.Type == 0xEF) return Encoding.Unicode.GetString(b);
                        if (ti.Type == 0xA7 || ti.Type == 0xAF) return Ansi().GetString(b);
                        return b;
                    }
                case 0xF1: { var b = ReadPlp(d, ref p); return b == null ? null : Encoding.Unicode.GetString(b).TrimStart('\uFEFF'); }
                case 0x22: case 0x23: case 0x63:
                    {
                        int n = BitConverter.ToInt32(d, p); p += 4;
                        if (n == -1) return null;
                        var b = new byte[n]; Buffer.BlockCopy(d, p, b, 0, n); p += n;
                        if (ti.Type == 0x63) return Encoding.Unicode.GetString(b);
                        if (ti.Type == 0x23) return Ansi().GetString(b);
                        return b;
                    }
                default: throw new TsqlError(50000, 16, "Unsupported parameter type 0x" + ti.Type.ToString("X2"));
            }
            int s = p; p += len;
            switch (ti.Type)
            {
                case 0x34: return (long)BitConverter.ToInt16(d, s);
                case 0x38: return (long)BitConverter.ToInt32(d, s);
                case 0x7F: return BitConverter.ToInt64(d, s);
                case 0x26:
                    return len == 1 ? d[s] : len == 2 ? BitConverter.ToInt16(d, s) : len == 4 ? BitConverter.ToInt32(d, s) : BitConverter.ToInt64(d, s);
                case 0x68: return d[s] != 0;
                case 0x3B: return (double)BitConverter.ToSingle(d, s);
                case 0x3E: return BitConverter.ToDouble(d, s);
                case 0x6D: return len == 4 ? (double)BitConverter.ToSingle(d, s) : BitConverter.ToDouble(d, s);
                case 0x7A: return BitConverter.ToInt32(d, s) / 10000m;
                case 0x3C: return Money(d, s);
                case 0x6E: return len == 4 ? BitConverter.ToInt32(d, s) / 10000m : Money(d, s);
                case 0x3A: return SmallDate(d, s);
                case 0x3D: return Date8(d, s);
                case 0x6F: return len == 4 ? SmallDate(d, s) : Date8(d, s);
                case 0x24: { var g = new byte[16]; Buffer.BlockCopy(d, s, g, 0, 16); return new Guid(g); }
                case 0x6A: case 0x6C:
                    {
                        bool pos = d[s] == 1;
                        var mag = new byte[16]; Buffer.BlockCopy(d, s + 1, mag, 0, len - 1);
                        return new decimal(BitConverter.ToInt32(mag, 0), BitConverter.ToInt32(mag, 4), BitConverter.ToInt32(mag, 8), !pos, ti.Scale);
                    }
                case 0x28: return new DateTime(1, 1, 1).AddDays(d[s] | d[s + 1] << 8 | d[s + 2] << 16);
                case 0x2A: case 0x2B:
                    {
                        int tl = ti.Scale <= 2 ? 3 : ti.Scale <= 4 ? 4 : 5;
                        long units = 0; for (int i = tl - 1; i >= 0; i--) units = units << 8 | d[s + i];
                        long ticks = units; for (int i = ti.Scale; i < 7; i++) ticks *= 10;
                        int days = d[s + tl] | d[s + tl + 1] << 8 | d[s + tl + 2] << 16;
                        var dt = new DateTime(1, 1, 1).AddDays(days).AddTicks(ticks);
                        if (ti.Type == 0x2B) dt = dt.AddMinutes(BitConverter.ToInt16(d, s + tl + 3));
                        return dt;
                    }
                case 0x29:
                    {
                        long units = 0; for (int i = len - 1; i >= 0; i--) units = units << 8 | d[s + i];
                        for (int i = ti.Scale; i < 7; i++) units *= 10;
                        return new TimeSpan(units).ToString();
                    }
            }
            return null;
        }

        static decimal Money(byte[] d, int s)
        {
            long v = ((long)BitConverter.ToInt32(d, s) << 32) | BitConverter.ToUInt32(d, s + 4);
            return v / 10000m;
        }
        static DateTime SmallDate(byte[] d, int s)
        {
            return new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, s)).AddMinutes(BitConverter.ToUInt16(d, s + 2));
        }
        static DateTime Date8(byte[] d, int s)
        {
            return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, s)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, s + 4) * 10 / 3.0));
        }

        // ---------- tokens ----------

        void DoneToken(byte token, ushort status, int curCmd, long count)
        {
            w.B(token); w.U16(status); w.U16(curCmd); w.I64(count);
        }

        void EnvChange(byte type, string nv, string ov)
        {
            w.B(0xE3); long at = w.Pos; w.U16(0); long s = w.Pos;
            w.B(type); w.BVar(nv); w.BVar(ov);
            w.PatchU16(at, (int)(w.Pos - s));
        }
        void EnvChange(byte type, byte[] nv, byte[] ov)
        {
            w.B(0xE3); long at = w.Pos; w.U16(0); long s = w.Pos;
            w.B(type); w.B((byte)nv.Length); w.Bytes(nv); w.B((byte)ov.Length); w.Bytes(ov);
            w.PatchU16(at, (int)(w.Pos - s));
        }

        void Message(byte token, int number, byte state, byte cls, string msg)
        {
            w.B(token); long at = w.Pos; w.U16(0); long s = w.Pos;
            w.I32(number); w.B(state); w.B(cls); w.UsVar(msg); w.BVar(Environment.MachineName); w.BVar(""); w.I32(1);
            w.PatchU16(at, (int)(w.Pos - s));
        }

        void Error(TsqlError e) { Message(0xAA, e.Number, e.State, e.Class, e.Message); errorSent = true; }

        public void Info(int number, string message) { Message(0xAB, number, 1, 0, message); }

        public void DatabaseChanged(string oldDb, string newDb)
        {
            EnvChange(1, newDb, oldDb);
            Info(5701, "Changed database context to '" + newDb + "'.");
        }

        public void Done(byte curCmd, long? count, bool inProc)
        {
            ushort st = DONE_MORE;
            if (count.HasValue) st |= DONE_COUNT;
            DoneToken(inProc ? (byte)0xFF : (byte)0xFD, st, curCmd, count ?? 0);
        }

        public void Result(ResultSet rs)
        {
            w.B(0x81); w.U16(rs.Cols.Count);
            foreach (var c in rs.Cols)
            {
                w.I32(0);          // user type
                w.U16(0x0009);     // nullable, updateable
                WriteTypeInfo(c);
                w.BVar(c.Name);
            }
            foreach (var row in rs.Rows)
            {
                w.B(0xD1);
                for (int i = 0; i < rs.Cols.Count; i++) WriteValue(rs.Cols[i], row[i]);
            }
        }

        void WriteTypeInfo(Column c)
        {
            switch (c.Kind)
            {
                case ColKind.TinyInt: w.B(0x26); w.B(1); break;
                case ColKind.SmallInt: w.B(0x26); w.B(2); break;
                case ColKind.Int: w.B(0x26); w.B(4); break;
                case ColKind.BigInt: w.B(0x26); w.B(8); break;
                case ColKind.Bit: w.B(0x68); w.B(1); break;
                case ColKind.Float: w.B(0x6D); w.B(8); break;
                case ColKind.Real: w.B(0x6D); w.B(4); break;
                case ColKind.Money: w.B(0x6E); w.B(8); break;
                case ColKind.Decimal: w.B(0x6A); w.B(17); w.B(38); w.B(c.Scale); break;
                case ColKind.DateTime: w.B(0x6F); w.B(8); break;
                case ColKind.Guid: w.B(0x24); w.B(16); break;
                case ColKind.VarBinary: w.B(0xA5); w.U16(0xFFFF); break;
                default: w.B(0xE7); w.U16(0xFFFF); w.Bytes(Collation); break;
            }
        }

        void WriteValue(Column c, object v)
        {
            switch (c.Kind)
            {
                case ColKind.TinyInt: if (v == null) w.B(0); else { w.B(1); w.B((byte)Values.ToLong(v)); } return;
                case ColKind.SmallInt: if (v == null) w.B(0); else { w.B(2); w.U16((int)Values.ToLong(v)); } return;
                case ColKind.Int: if (v == null) w.B(0); else { w.B(4); w.I32((int)Values.ToLong(v)); } return;
                case ColKind.BigInt: if (v == null) w.B(0); else { w.B(8); w.I64(Values.ToLong(v)); } return;
                case ColKind.Bit: if (v == null) w.B(0); else { w.B(1); w.B((byte)(v is bool ? ((bool)v ? 1 : 0) : (Values.ToLong(v) != 0 ? 1 : 0))); } return;
                case ColKind.Float: if (v == null) w.B(0); else { w.B(8); w.Bytes(BitConverter.GetBytes(Values.ToDouble(v))); } return;
                case ColKind.Real: if (v == null) w.B(0); else { w.B(4); w.Bytes(BitConverter.GetBytes((float)Values.ToDouble(v))); } return;
                case ColKind.Money:
                    if (v == null) { w.B(0); return; }
                    {
                        long m = (long)decimal.Round(Values.ToDecimal(v) * 10000m);
                        w.B(8); w.I32((int)(m >> 32)); w.I32((int)m);
                    }
                    return;
                case ColKind.Decimal:
                    if (v == null) { w.B(0); return; }
                    {
                        decimal dv = decimal.Round(Values.ToDecimal(v), c.Scale);
                        bool neg = dv < 0; if (neg) dv = -dv;
                        for (int i = 0; i < c.Scale; i++) dv *= 10;
                        dv = decimal.Truncate(dv);
                        var bits = decimal.GetBits(dv);
                        w.B(17); w.B((byte)(neg ? 0 : 1)); w.I32(bits[0]); w.I32(bits[1]); w.I32(bits[2]); w.I32(0);
                    }
                    return;
                case ColKind.DateTime:
                    if (v == null) { w.B(0); return; }
                    {
                        var dt = Values.ToDate(v);
                        var baseDate = new DateTime(1900, 1, 1);
                        int days = (int)(dt.Date - baseDate).TotalDays;
                        long ticks = (long)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3);
                        if (ticks >= 25920000) { days++; ticks = 0; }
                        w.B(8); w.I32(days); w.U32((uint)ticks);
                    }
                    return;
                case ColKind.Guid: if (v == null) w.B(0); else { w.B(16); w.Bytes(Values.ToGuid(v).ToByteArray()); } return;
                case ColKind.VarBinary: Plp(v == null ? null : Values.ToBytes(v)); return;
                default: Plp(v == null ? null : Encoding.Unicode.GetBytes(Values.ToText(v))); return;
            }
        }

        void Plp(byte[] b)
        {
            if (b == null) { w.I64(-1); return; }
            w.I64(b.Length);
            if (b.Length > 0) { w.I32(b.Length); w.Bytes(b); }
            w.I32(0);
        }
    }
}
