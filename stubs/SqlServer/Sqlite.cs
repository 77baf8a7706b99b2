// Part of the SQL Server stand-in (see Program.cs): a thin binding to the system's libsqlite3
// (Debian package libsqlite3-0), which stores each database in one file.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Text;

namespace TdsServer
{
    internal sealed class SqliteException : Exception
    {
        public readonly int Code;
        public SqliteException(int code, string message) : base(message) { Code = code; }
    }

    internal static class Native
    {
        const string Lib = "libsqlite3.so.0";
        [DllImport(Lib)] public static extern int sqlite3_open_v2(byte[] filename, out IntPtr db, int flags, IntPtr vfs);
        [DllImport(Lib)] public static extern int sqlite3_close_v2(IntPtr db);
        [DllImport(Lib)] public static extern int sqlite3_busy_timeout(IntPtr db, int ms);
        [DllImport(Lib)] public static extern IntPtr sqlite3_errmsg(IntPtr db);
        [DllImport(Lib)] public static extern int sqlite3_extended_errcode(IntPtr db);
        [DllImport(Lib)] public static extern int sqlite3_prepare_v2(IntPtr db, byte[] sql, int nByte, out IntPtr stmt, out IntPtr tail);
        [DllImport(Lib)] public static extern int sqlite3_step(IntPtr stmt);
        [DllImport(Lib)] public static extern int sqlite3_finalize(IntPtr stmt);
        [DllImport(Lib)] public static extern int sqlite3_column_count(IntPtr stmt);
        [DllImport(Lib)] public static extern IntPtr sqlite3_column_name(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern IntPtr sqlite3_column_decltype(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern int sqlite3_column_type(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern long sqlite3_column_int64(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern double sqlite3_column_double(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern IntPtr sqlite3_column_text(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern IntPtr sqlite3_column_blob(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern int sqlite3_column_bytes(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern int sqlite3_bind_parameter_count(IntPtr stmt);
        [DllImport(Lib)] public static extern IntPtr sqlite3_bind_parameter_name(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern int sqlite3_bind_null(IntPtr stmt, int i);
        [DllImport(Lib)] public static extern int sqlite3_bind_int64(IntPtr stmt, int i, long v);
        [DllImport(Lib)] public static extern int sqlite3_bind_double(IntPtr stmt, int i, double v);
        [DllImport(Lib)] public static extern int sqlite3_bind_text(IntPtr stmt, int i, byte[] v, int n, IntPtr destructor);
        [DllImport(Lib)] public static extern int sqlite3_bind_blob(IntPtr stmt, int i, byte[] v, int n, IntPtr destructor);
        [DllImport(Lib)] public static extern int sqlite3_changes(IntPtr db);
        [DllImport(Lib)] public static extern long sqlite3_last_insert_rowid(IntPtr db);
        [DllImport(Lib)] public static extern int sqlite3_get_autocommit(IntPtr db);

        public delegate void FuncCallback(IntPtr ctx, int argc, IntPtr argv);
        [DllImport(Lib)] public static extern int sqlite3_create_function_v2(IntPtr db, byte[] name, int nArg, int eTextRep, IntPtr app, FuncCallback xFunc, IntPtr xStep, IntPtr xFinal, IntPtr xDestroy);
        public delegate int CollateCallback(IntPtr arg, int len1, IntPtr s1, int len2, IntPtr s2);
        [DllImport(Lib)] public static extern int sqlite3_create_collation(IntPtr db, byte[] name, int eTextRep, IntPtr arg, CollateCallback cmp);
        [DllImport(Lib)] public static extern int sqlite3_value_type(IntPtr v);
        [DllImport(Lib)] public static extern long sqlite3_value_int64(IntPtr v);
        [DllImport(Lib)] public static extern double sqlite3_value_double(IntPtr v);
        [DllImport(Lib)] public static extern IntPtr sqlite3_value_text(IntPtr v);
        [DllImport(Lib)] public static extern int sqlite3_value_bytes(IntPtr v);
        [DllImport(Lib)] public static extern IntPtr sqlite3_value_blob(IntPtr v);
        [DllImport(Lib)] public static extern void sqlite3_result_null(IntPtr ctx);
        [DllImport(Lib)] public static extern void sqlite3_result_int64(IntPtr ctx, long v);
        [DllImport(Lib)] public static extern void sqlite3_result_double(IntPtr ctx, double v);
        [DllImport(Lib)] public static extern void sqlite3_result_text(IntPtr ctx, byte[] v, int n, IntPtr destructor);
        [DllImport(Lib)] public static extern void sqlite3_result_error(IntPtr ctx, byte[] msg, int n);

        public static readonly IntPtr Transient = new IntPtr(-1);

        public static string Utf8(IntPtr p)
        {
            if (p == IntPtr.Zero) return null;
            int n = 0;
            while (Marshal.ReadByte(p, n) != 0) n++;
            var b = new byte[n];
            Marshal.Copy(p, b, 0, n);
            return Encoding.UTF8.GetString(b);
        }
        public static byte[] Z(string s) { return Encoding.UTF8.GetBytes(s + "\0"); }
    }

    /// <summary>One result of a statement: column names, declared types and rows of raw values
    /// (null, long, double, string, byte[]).</summary>
    internal sealed class RawResult
    {
        public string[] Names;
        public string[] DeclTypes;
        public List<object[]> Rows = new List<object[]>();
    }

    internal sealed class SqliteDb : IDisposable
    {
        public IntPtr Handle;
        public readonly string Path;
        readonly List<Native.FuncCallback> keep = new List<Native.FuncCallback>(); // alive as long as the connection

        public SqliteDb(string path)
        {
            Path = path;
            int rc = Native.sqlite3_open_v2(Native.Z(path), out Handle, 0x2 | 0x4 | 0x10000 /*RW|CREATE|FULLMUTEX*/, IntPtr.Zero);
            if (rc != 0) throw new SqliteException(rc, "cannot open " + path);
            Native.sqlite3_busy_timeout(Handle, 30000);
            Functions.Register(this);
            // Text compares case-insensitively beyond ASCII, as SQL Server's default collation does.
            Native.sqlite3_create_collation(Handle, Native.Z("NOCASE"), 1, IntPtr.Zero, nocase);
        }

        static readonly Native.CollateCallback nocase = (arg, l1, p1, l2, p2) =>
        {
            var a = new byte[l1]; var b = new byte[l2];
            if (l1 > 0) Marshal.Copy(p1, a, 0, l1);
            if (l2 > 0) Marshal.Copy(p2, b, 0, l2);
            return Math.Sign(string.Compare(Encoding.UTF8.GetString(a), Encoding.UTF8.GetString(b), StringComparison.OrdinalIgnoreCase));
        };

        public void CreateFunction(string name, int nArg, Func<object[], object> f)
        {
            Native.FuncCallback cb = (ctx, argc, argv) =>
            {
                try
                {
                    var args = new object[argc];
                    for (int i = 0; i < argc; i++) args[i] = ReadValue(Marshal.ReadIntPtr(argv, i * IntPtr.Size));
                    SetResult(ctx, f(args));
                }
                catch (Exception e)
                {
                    var m = Encoding.UTF8.GetBytes(e.Message);
                    Native.sqlite3_result_error(ctx, m, m.Length);
                }
            };
            lock (keep) keep.Add(cb);
            Native.sqlite3_create_function_v2(Handle, Native.Z(name), nArg, 1 /*UTF8*/, IntPtr.Zero, cb, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero);
        }

        static object ReadValue(IntPtr v)
        {
            switch (Native.sqlite3_value_type(v))
            {
                case 1: return Native.sqlite3_value_int64(v);
                case 2: return Native.sqlite3_value_double(v);
                case 3:
                    {
                        var p = Native.sqlite3_value_text(v); int n = Native.sqlite3_value_bytes(v);
                        var b = new byte[n]; if (n > 0) Marshal.Copy(p, b, 0, n);
                        return Encoding.UTF8.GetString(b);
                    }
                case 4:
                    {
                        var p = Native.sqlite3_value_blob(v); int n = Native.sqlite3_value_bytes(v);
                        var b = new byte[n]; if (n > 0) Marshal.Copy(p, b, 0, n);
                        return b;
                    }
                default: return null;
            }
        }

        static void SetResult(IntPtr ctx, object r)
        {
            if (r == null) Native.sqlite3_result_null(ctx);
            else if (r is long || r is int || r is bool) Native.sqlite3_result_int64(ctx, Convert.ToInt64(r));
            else if (r is double) Native.sqlite3_result_double(ctx, (double)r);
            else { var b = Encoding.UTF8.GetBytes(Convert.ToString(r, System.Globalization.CultureInfo.InvariantCulture)); Native.sqlite3_result_text(ctx, b, b.Length, Native.Transient); }
        }

        SqliteException Error()
        {
            return new SqliteException(Native.sqlite3_extended_errcode(Handle), Native.Utf8(Native.sqlite3_errmsg(Handle)));
        }

        /// <summary>Runs one SQLite statement; binds @names through <paramref name="lookup"/>.
        /// Returns the rows when the statement has columns, else null.</summary>
        public RawResult Execute(string sql, Func<string, object> lookup, out int changes)
        {
            IntPtr stmt, tail;
            var bytes = Encoding.UTF8.GetBytes(sql);
            if (Native.sqlite3_prepare_v2(Handle, bytes, bytes.Length, out stmt, out tail) != 0) throw Error();
            changes = 0;
            if (stmt == IntPtr.Zero) return null;
            try
            {
                int np = Native.sqlite3_bind_parameter_count(stmt);
                for (int i = 1; i <= np; i++)
                {
                    var name = Native.Utf8(Native.sqlite3_bind_parameter_name(stmt, i));
                    Bind(stmt, i, lookup == null ? null : lookup(name));
                }
                int nc = Native.sqlite3_column_count(stmt);
                RawResult res = null;
                if (nc > 0)
                {
                    res = new RawResult { Names = new string[nc], DeclTypes = new string[nc] };
                    for (int i = 0; i < nc; i++)
                    {
                        res.Names[i] = Native.Utf8(Native.sqlite3_column_name(stmt, i));
                        res.DeclTypes[i] = Native.Utf8(Native.sqlite3_column_decltype(stmt, i));
                    }
                }
                while (true)
                {
                    int rc = Native.sqlite3_step(stmt);
                    if (rc == 101) break; // DONE
                    if (rc != 100) throw Error();
                    if (res == null) continue;
                    var row = new object[nc];
                    for (int i = 0; i < nc; i++) row[i] = Column(stmt, i);
                    res.Rows.Add(row);
                }
                changes = Native.sqlite3_changes(Handle);
                return res;
            }
            finally { Native.sqlite3_finalize(stmt); }
        }

        public void Exec(string sql) { int c; Execute(sql, null, out c); }

        public long LastInsertRowId { get { return Native.sqlite3_last_insert_rowid(Handle); } }
        public bool InTransaction { get { return Native.sqlite3_get_autocommit(Handle) == 0; } }

        static object Column(IntPtr stmt, int i)
        {
            switch (Native.sqlite3_column_type(stmt, i))
            {
                case 1: return Native.sqlite3_column_int64(stmt, i);
                case 2: return Native.sqlite3_column_double(stmt, i);
                case 3:
                    {
                        var p = Native.sqlite3_column_text(stmt, i); int n = Native.sqlite3_column_bytes(stmt, i);
                        var b = new byte[n]; if (n > 0) Marshal.Copy(p, b, 0, n);
                        return Encoding.UTF8.GetString(b);
                    }
                case 4:
                    {
                        var p = Native.sqlite3_column_blob(stmt, i); int n = Native.sqlite3_column_bytes(stmt, i);
                        var b = new byte[n]; if (n > 0) Marshal.Copy(p, b, 0, n);
                        return b;
                    }
                default: return null;
            }
        }

        static void Bind(IntPtr stmt, int i, object v)
        {
            if (v == null || v is DBNull) { Native.sqlite3_bind_null(stmt, i); return; }
            if (v is bool) { Native.sqlite3_bind_int64(stmt, i, (bool)v ? 1 : 0); return; }
            if (v is long || v is int || v is short || v is byte) { Native.sqlite3_bind_int64(stmt, i, Convert.ToInt64(v)); return; }
            if (v is double || v is float) { Native.sqlite3_bind_double(stmt, i, Convert.ToDouble(v)); return; }
            if (v is decimal) { Native.sqlite3_bind_double(stmt, i, (double)(decimal)v); return; }
            if (v is byte[]) { var b = (byte[])v; Native.sqlite3_bind_blob(stmt, i, b, b.Length, Native.Transient); return; }
            var s = Values.ToText(v);
            var t = Encoding.UTF8.GetBytes(s);
            Native.sqlite3_bind_text(stmt, i, t, t.Length, Native.Transient);
        }

        public void Dispose()
        {
            if (Handle != IntPtr.Zero) { Native.sqlite3_close_v2(Handle); Handle = IntPtr.Zero; }
        }
    }
}
