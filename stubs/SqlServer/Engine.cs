// Part of the SQL Server stand-in (see Program.cs): runs T-SQL batches, stored procedures and
// sp_executesql calls on one connection's SQLite database, statement by statement.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace TdsServer
{
    internal sealed class TsqlError : Exception
    {
        public readonly int Number; public readonly byte Class; public byte State = 1;
        public TsqlError(int number, byte cls, string message) : base(message) { Number = number; Class = cls; }
    }
    internal sealed class ReturnSignal : Exception { public object Value; }
    internal sealed class LoopSignal : Exception { public bool Continue; }

    /// <summary>Where a request's output goes (the TDS writer, or the console for scripts).</summary>
    internal interface ISink
    {
        void Result(ResultSet rs);
        void Done(byte curCmd, long? count, bool inProc);
        void Info(int number, string message);
        void DatabaseChanged(string oldDb, string newDb);
    }

    internal sealed class Var { public string Type; public object Value; }

    internal sealed class Cursor { public List<Tok> Query; public List<object[]> Rows; public int Pos; }

    internal sealed class Frame
    {
        public readonly Dictionary<string, Var> Vars = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
        public readonly Dictionary<string, Cursor> Cursors = new Dictionary<string, Cursor>(StringComparer.OrdinalIgnoreCase);
        public readonly List<string> TempTables = new List<string>();
        public object ScopeIdentity;
        public int Depth;
        public bool InProc;
    }

    /// <summary>A parameter handed in by an RPC request or an EXEC statement.</summary>
    internal sealed class ProcArg
    {
        public string Name; public object Value; public bool Output; public string Type;
        public object Tag; // TDS type information for echoing output values
    }

    internal sealed class Session : IDisposable
    {
        public static string DataDir = ".";
        static readonly Dictionary<string, ProcDef> procCache = new Dictionary<string, ProcDef>(StringComparer.OrdinalIgnoreCase);
        static int tempCounter;

        public string Database;
        public SqliteDb Db;
        public ISink Sink;
        public bool NoCount;
        public object LastIdentity;
        public long RowCount;
        public int TranCount;
        public long FetchStatus = -1;
        public int Spid;

        public Session(string database, int spid) { Spid = spid; Use(string.IsNullOrEmpty(database) ? "master" : database); }

        // Catalog views that scripts use to ask whether an object exists.
        static readonly string[] CatalogViews = {
            "sys_objects AS SELECT name, rowid AS object_id, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type, CASE type WHEN 'view' THEN 'VIEW' ELSE 'USER_TABLE' END AS type_desc, 1 AS schema_id FROM main.sqlite_master WHERE type IN ('table','view') UNION ALL SELECT name, -rowid, 'P', 'SQL_STORED_PROCEDURE', 1 FROM main.__procedures",
            "sysobjects AS SELECT name, object_id AS id, type AS xtype, type FROM sys_objects",
            "sys_tables AS SELECT name, object_id, 1 AS schema_id FROM sys_objects WHERE type = 'U'",
            "sys_views AS SELECT name, object_id, 1 AS schema_id FROM sys_objects WHERE type = 'V'",
            "sys_procedures AS SELECT name, object_id, 1 AS schema_id FROM sys_objects WHERE type = 'P'",
            "sys_indexes AS SELECT i.name AS name, t.rowid AS object_id FROM main.sqlite_master i JOIN main.sqlite_master t ON t.name = i.tbl_name AND t.type = 'table' WHERE i.type = 'index'",
            "sys_columns AS SELECT m.rowid AS object_id, p.name AS name, p.cid + 1 AS column_id FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table'",
            "information_schema_tables AS SELECT 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE FROM main.sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite%' AND name <> '__procedures'",
            "information_schema_columns AS SELECT 'dbo' AS TABLE_SCHEMA, m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, lower(p.type) AS DATA_TYPE, CASE p.[notnull] WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE FROM main.sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table'",
            "information_schema_routines AS SELECT 'dbo' AS ROUTINE_SCHEMA, name AS ROUTINE_NAME, 'PROCEDURE' AS ROUTINE_TYPE FROM main.__procedures",
        };

        public static string DbPath(string name)
        {
            var p = Path.Combine(DataDir, name + ".db");
            if (!File.Exists(p) && Directory.Exists(DataDir))
                foreach (var f in Directory.GetFiles(DataDir, "*.db"))
                    if (string.Equals(Path.GetFileName(f), name + ".db", StringComparison.OrdinalIgnoreCase)) return f;
            return p;
        }

        public void Use(string name)
        {
            if (Db != null && string.Equals(name, Database, StringComparison.OrdinalIgnoreCase)) return;
            if (TranCount > 0) throw new TsqlError(226, 16, "USE statement not allowed within multi-statement transaction.");
            var db = new SqliteDb(DbPath(name));
            db.Exec("PRAGMA journal_mode=WAL");
            db.Exec("PRAGMA foreign_keys=ON");
            db.Exec("CREATE TABLE IF NOT EXISTS __procedures (name TEXT PRIMARY KEY COLLATE NOCASE, source TEXT)");
            db.CreateFunction("db_name", 0, a => name);
            foreach (var v in CatalogViews) db.Exec("CREATE TEMP VIEW IF NOT EXISTS " + v);
            var old = Database;
            if (Db != null) Db.Dispose();
            Db = db; Database = name;
            if (Sink != null && old != null) Sink.DatabaseChanged(old, name);
        }

        public void Dispose() { if (Db != null) Db.Dispose(); Db = null; }

        // ---------- requests ----------

        /// <summary>Runs a SQL batch (may hold GO separators when it comes from a script).</summary>
        public void ExecuteBatch(string text)
        {
            foreach (var batch in Lexer.SplitGo(text))
            {
                var f = new Frame();
                try { Run(Parser.ParseBatch(batch), f); }
                catch (ReturnSignal) { }
                catch (ParseError e) { throw new TsqlError(102, 15, e.Message); }
                finally { DropTemps(f); }
            }
        }

        /// <summary>sp_executesql: statement text, parameter declarations, values by name.</summary>
        public void ExecuteSql(string stmt, string decl, List<ProcArg> args, Frame caller)
        {
            var f = new Frame { Depth = caller == null ? 1 : caller.Depth + 1, InProc = true };
            var types = ParseDecl(decl);
            foreach (var a in args)
            {
                string type; types.TryGetValue(a.Name, out type);
                f.Vars[a.Name] = new Var { Type = type ?? a.Type, Value = Values.ToVarType(a.Value, type ?? a.Type) };
            }
            try { Run(Parser.ParseBatch(stmt), f); }
            catch (ReturnSignal) { }
            catch (ParseError e) { throw new TsqlError(102, 15, e.Message); }
            finally { DropTemps(f); }
            foreach (var a in args) if (a.Output) a.Value = f.Vars[a.Name].Value;
        }

        static Dictionary<string, string> ParseDecl(string decl)
        {
            var r = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            if (string.IsNullOrWhiteSpace(decl)) return r;
            var toks = Lexer.Lex(decl);
            int i = 0;
            while (i < toks.Count)
            {
                if (toks[i].K != TK.Var) { i++; continue; }
                string name = toks[i].T; int s = ++i;
                while (i < toks.Count && toks[i].K != TK.Comma && !toks[i].Is("OUTPUT") && !toks[i].Is("OUT") && !(toks[i].K == TK.Op && toks[i].T == "="))
                { if (toks[i].K == TK.LParen) { while (toks[i].K != TK.RParen) i++; } i++; }
                r[name] = string.Concat(toks.Skip(s).Take(i - s).Select(x => x.K == TK.Comma ? "," : x.T)).ToLowerInvariant();
                while (i < toks.Count && toks[i].K != TK.Comma) i++;
            }
            return r;
        }

        /// <summary>Runs a stored procedure; returns its return status and fills output arguments.</summary>
        public int ExecuteProc(string name, List<ProcArg> args, Frame caller)
        {
            if (name.Contains(".")) name = name.Substring(name.LastIndexOf('.') + 1);
            name = name.Trim('[', ']');
            var lname = name.ToLowerInvariant();
            if (lname == "sp_executesql")
            {
                var stmt = args.Count > 0 ? Values.ToText(args[0].Value) : null;
                var decl = args.Count > 1 && (args[1].Name == null || args[1].Name.Equals("@params", StringComparison.OrdinalIgnoreCase)) ? Values.ToText(args[1].Value) : null;
                ExecuteSql(stmt ?? "", decl, args.Skip(decl == null ? 1 : 2).ToList(), caller);
                return 0;
            }
            if (lname == "sp_reset_connection" || lname == "sp_addextendedproperty" || lname == "sp_rename" || lname == "sp_setapprole" || lname == "sp_unprepare")
                return 0;
            var def = GetProc(name);
            if (def == null) throw new TsqlError(2812, 16, "Could not find stored procedure '" + name + "'.");
            int depth = caller == null ? 1 : caller.Depth + 1;
            if (depth > 32) throw new TsqlError(217, 16, "Maximum stored procedure, function, trigger, or view nesting level exceeded (limit 32).");
            var f = new Frame { Depth = depth, InProc = true };
            var given = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < args.Count; i++)
            {
                var a = args[i];
                ProcParam pp = a.Name == null ? (i < def.Params.Count ? def.Params[i] : null)
                    : def.Params.FirstOrDefault(x => x.Name.Equals(a.Name, StringComparison.OrdinalIgnoreCase));
                if (pp == null)
                {
                    if (a.Name == null) throw new TsqlError(8144, 16, "Procedure or function " + def.Name + " has too many arguments specified.");
                    throw new TsqlError(8145, 16, a.Name + " is not a parameter for procedure " + def.Name + ".");
                }
                if (a.Name == null) a.Name = pp.Name;
                given.Add(pp.Name);
                f.Vars[pp.Name] = new Var { Type = pp.Type, Value = Values.ToVarType(a.Value, pp.Type) };
            }
            foreach (var pp in def.Params)
            {
                if (given.Contains(pp.Name)) continue;
                if (pp.Default == null) throw new TsqlError(201, 16, "Procedure or function '" + def.Name + "' expects parameter '" + pp.Name + "', which was not supplied.");
                f.Vars[pp.Name] = new Var { Type = pp.Type, Value = Values.ToVarType(Eval(pp.Default, f), pp.Type) };
            }
            bool nocount = NoCount;
            object status = 0L;
            try { Run(def.Body, f); }
            catch (ReturnSignal r) { status = r.Value ?? 0L; }
            finally { NoCount = nocount; DropTemps(f); }
            foreach (var a in args)
                if (a.Output) a.Value = f.Vars[a.Name].Value;
            return (int)Values.ToLong(status);
        }

        ProcDef GetProc(string name)
        {
            string key = Database + "." + name;
            lock (procCache)
            {
                ProcDef d;
                if (procCache.TryGetValue(key, out d)) return d;
            }
            int ch;
            var r = Db.Execute("SELECT source FROM __procedures WHERE name = @n", n => name, out ch);
            if (r == null || r.Rows.Count == 0) return null;
            ProcDef def;
            try { def = Parser.ParseProc((string)r.Rows[0][0]); }
            catch (ParseError e) { throw new TsqlError(102, 15, "In procedure " + name + ": " + e.Message); }
            lock (procCache) procCache[key] = def;
            return def;
        }

        void DropTemps(Frame f)
        {
            foreach (var t in f.TempTables) { try { Db.Exec("DROP TABLE IF EXISTS temp." + t); } catch (SqliteException) { } }
        }

        // ---------- statements ----------

        void Run(List<Stmt> list, Frame f) { foreach (var s in list) Run(s, f); }

        void Run(Stmt s, Frame f)
        {
            if (s is SqlStmt) { RunSql(((SqlStmt)s).Toks, f); return; }
            if (s is BlockStmt) { Run(((BlockStmt)s).Body, f); return; }
            var ifs = s as IfStmt;
            if (ifs != null)
            {
                if (Cond(ifs.Cond, f)) Run(ifs.Then, f);
                else if (ifs.Else != null) Run(ifs.Else, f);
                return;
            }
            var ws = s as WhileStmt;
            if (ws != null)
            {
                int guard = 0;
                while (Cond(ws.Cond, f))
                {
                    if (++guard > 10000000) throw new TsqlError(50000, 16, "WHILE loop did not end.");
                    try { Run(ws.Body, f); }
                    catch (LoopSignal l) { if (!l.Continue) break; }
                }
                return;
            }
            var ds = s as DeclareStmt;
            if (ds != null)
            {
                foreach (var it in ds.Items)
                {
                    if (it.Type == "CURSOR") { f.Cursors[it.Name] = new Cursor { Query = it.CursorQuery }; continue; }
                    if (it.Type == "TABLE")
                    {
                        var tn = "__tv" + System.Threading.Interlocked.Increment(ref tempCounter) + "_" + it.Name.TrimStart('@');
                        var toks = new List<Tok> { new Tok(TK.Word, "CREATE", 0, 0), new Tok(TK.Word, "TABLE", 0, 0), new Tok(TK.Word, "#" + tn, 0, 0) };
                        toks.AddRange(it.Init);
                        Db.Exec(Translator.Translate(toks, null));
                        f.TempTables.Add(Translator.Quote("#" + tn));
                        f.Vars[it.Name] = new Var { Type = "TABLE:" + Translator.Quote("#" + tn) };
                        continue;
                    }
                    f.Vars[it.Name] = new Var { Type = it.Type, Value = it.Init == null ? null : Values.ToVarType(Eval(it.Init, f), it.Type) };
                }
                return;
            }
            var sv = s as SetVarStmt;
            if (sv != null)
            {
                var v = GetVar(f, sv.Name);
                var val = Eval(sv.Expr, f);
                if (sv.Op != "=")
                {
                    var op = sv.Op.Substring(0, 1);
                    if (op == "+" && (Translator.IsTextType(v.Type))) val = (Values.ToText(v.Value) ?? "") + Values.ToText(val);
                    else
                    {
                        var r = Db.Execute("SELECT @a " + op + " @b", n => n == "@a" ? v.Value : val, out _);
                        val = r.Rows[0][0];
                    }
                }
                v.Value = Values.ToVarType(val, v.Type);
                return;
            }
            var so = s as SetOptionStmt;
            if (so != null) { if (so.Option == "NOCOUNT") NoCount = so.On; return; }
            var sa = s as SelectAssignStmt;
            if (sa != null)
            {
                var raw = Query(sa.Query, f);
                if (raw != null && raw.Rows.Count > 0)
                {
                    var row = raw.Rows[raw.Rows.Count - 1];
                    for (int i = 0; i < sa.Vars.Count; i++) { var v = GetVar(f, sa.Vars[i]); v.Value = Values.ToVarType(row[i], v.Type); }
                }
                RowCount = raw == null ? 0 : raw.Rows.Count;
                return;
            }
            var rs = s as ReturnStmt;
            if (rs != null) throw new ReturnSignal { Value = rs.Expr == null ? null : Eval(rs.Expr, f) };
            var es = s as ExecStmt;
            if (es != null) { RunExec(es, f); return; }
            var cp = s as CreateProcStmt;
            if (cp != null)
            {
                Parser.ParseProc(cp.Source); // syntax check
                Db.Execute("INSERT OR REPLACE INTO __procedures (name, source) VALUES (@n, @s)", n => n == "@n" ? cp.Name : cp.Source, out _);
                lock (procCache) procCache.Remove(Database + "." + cp.Name);
                Sink.Done(0, null, f.InProc);
                return;
            }
            var dp = s as DropProcStmt;
            if (dp != null)
            {
                int ch;
                Db.Execute("DELETE FROM __procedures WHERE name = @n", n => dp.Name, out ch);
                lock (procCache) procCache.Remove(Database + "." + dp.Name);
                if (ch == 0 && !dp.IfExists) throw new TsqlError(3701, 11, "Cannot drop the procedure '" + dp.Name + "', because it does not exist or you do not have permission.");
                return;
            }
            var ts = s as TryStmt;
            if (ts != null)
            {
                try { Run(ts.Try, f); }
                catch (TsqlError e)
                {
                    if (ts.Catch == null) return;
                    f.Vars["@__error_message"] = new Var { Value = e.Message };
                    f.Vars["@__error_number"] = new Var { Value = (long)e.Number };
                    Run(ts.Catch, f);
                }
                return;
            }
            var tr = s as TranStmt;
            if (tr != null) { Tran(tr.Op); return; }
            var ps = s as PrintStmt;
            if (ps != null) { Sink.Info(0, Values.ToText(Eval(ps.Expr, f)) ?? ""); return; }
            var re = s as RaiseStmt;
            if (re != null)
            {
                var vals = re.Args.Select(a => Eval(a, f)).ToList();
                if (re.Throw)
                    throw new TsqlError((int)Values.ToLong(vals[0]), 16, Values.ToText(vals[1]));
                string msg = Values.ToText(vals[0]) ?? "";
                int ai = 3;
                msg = System.Text.RegularExpressions.Regex.Replace(msg, "%[-+ 0#]*[0-9]*(\\.[0-9]+)?[hl]?[sdiuxXoc]", m => ai < vals.Count ? (Values.ToText(vals[ai++]) ?? "(null)") : m.Value);
                int sev = vals.Count > 1 ? (int)Values.ToLong(vals[1]) : 16;
                if (sev <= 10) { Sink.Info(50000, msg); return; }
                throw new TsqlError(50000, (byte)sev, msg);
            }
            var us = s as UseStmt;
            if (us != null) { Use(us.Db); return; }
            var bs = s as BreakStmt;
            if (bs != null) throw new LoopSignal { Continue = bs.Continue };
            var cs = s as CursorStmt;
            if (cs != null) { RunCursor(cs, f); return; }
            // NoopStmt
        }

        public void Tran(string op)
        {
            if (op == "BEGIN") { if (TranCount++ == 0) Db.Exec("BEGIN"); }
            else if (op == "COMMIT") { if (TranCount > 0 && --TranCount == 0) Db.Exec("COMMIT"); }
            else if (op == "ROLLBACK") { if (TranCount > 0) { TranCount = 0; if (Db.InTransaction) Db.Exec("ROLLBACK"); } }
        }

        void RunCursor(CursorStmt cs, Frame f)
        {
            Cursor c;
            if (!f.Cursors.TryGetValue(cs.Cursor, out c)) throw new TsqlError(16916, 16, "A cursor with the name '" + cs.Cursor + "' does not exist.");
            switch (cs.Op)
            {
                case "OPEN": { var raw = Query(c.Query, f); c.Rows = raw == null ? new List<object[]>() : raw.Rows; c.Pos = 0; break; }
                case "CLOSE": c.Rows = null; break;
                case "DEALLOCATE": f.Cursors.Remove(cs.Cursor); break;
                case "FETCH":
                    if (c.Rows == null) throw new TsqlError(16917, 16, "Cursor is not open.");
                    if (c.Pos >= c.Rows.Count) { FetchStatus = -1; break; }
                    var row = c.Rows[c.Pos++];
                    for (int i = 0; i < cs.Into.Count && i < row.Length; i++) { var v = GetVar(f, cs.Into[i]); v.Value = Values.ToVarType(row[i], v.Type); }
                    FetchStatus = 0;
                    break;
            }
        }

        void RunExec(ExecStmt es, Frame f)
        {
            if (es.Dynamic != null)
            {
                var sql = Values.ToText(Eval(es.Dynamic, f));
                var inner = new Frame { Depth = f.Depth + 1, InProc = true };
                try { Run(Parser.ParseBatch(sql ?? ""), inner); }
                catch (ReturnSignal) { }
                catch (ParseError e) { throw new TsqlError(102, 15, e.Message); }
                finally { DropTemps(inner); }
                return;
            }
            var args = new List<ProcArg>();
            foreach (var a in es.Args)
            {
                var pa = new ProcArg { Name = a.Name, Output = a.Output };
                if (a.Expr.Count == 1 && a.Expr[0].Is("DEFAULT")) continue;
                pa.Value = Eval(a.Expr, f);
                args.Add(pa);
            }
            int status = ExecuteProc(es.Proc, args, f);
            for (int i = 0, j = 0; i < es.Args.Count; i++)
            {
                var a = es.Args[i];
                if (a.Expr.Count == 1 && a.Expr[0].Is("DEFAULT")) continue;
                var pa = args[j++];
                if (a.Output && a.Expr.Count == 1 && a.Expr[0].K == TK.Var) { var v = GetVar(f, a.Expr[0].T); v.Value = Values.ToVarType(pa.Value, v.Type); }
            }
            if (es.RetVar != null) GetVar(f, es.RetVar).Value = (long)status;
        }

        Var GetVar(Frame f, string name)
        {
            Var v;
            if (f.Vars.TryGetValue(name, out v)) return v;
            throw new TsqlError(137, 15, "Must declare the scalar variable \"" + name + "\".");
        }

        // ---------- evaluation ----------

        Func<string, object> Binder(Frame f)
        {
            return name =>
            {
                Var v;
                if (name.StartsWith("@__"))
                {
                    switch (name.Substring(3))
                    {
                        case "scope_identity": return f.ScopeIdentity;
                        case "identity": return LastIdentity;
                        case "rowcount": return RowCount;
                        case "error": return 0L;
                        case "trancount": return (long)TranCount;
                        case "fetch_status": return FetchStatus;
                        case "version": return Program.VersionText;
                        case "servername": return Environment.MachineName;
                        case "servicename": return "MSSQLSERVER";
                        case "spid": return (long)Spid;
                        case "language": return "us_english";
                        case "procid": return 0L;
                        case "datefirst": return 7L;
                        case "max_precision": return 38L;
                        case "nestlevel": return (long)f.Depth;
                    }
                    if (f.Vars.TryGetValue(name, out v)) return v.Value;
                    return null;
                }
                if (f.Vars.TryGetValue(name, out v)) return v.Value;
                if (name.StartsWith("@")) throw new TsqlError(137, 15, "Must declare the scalar variable \"" + name + "\".");
                return null;
            };
        }

        /// <summary>Types of variables (@name) and, for plain names, "text" when every table column of
        /// that name holds text (so that + between them concatenates).</summary>
        Func<string, string> VarTypes(Frame f)
        {
            return name =>
            {
                Var v;
                if (name.StartsWith("@")) return f.Vars.TryGetValue(name, out v) ? v.Type : null;
                if (textColumns == null)
                {
                    textColumns = new Dictionary<string, bool>(StringComparer.OrdinalIgnoreCase);
                    int c;
                    var r = Db.Execute("SELECT p.name, p.type FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%' AND p.type <> ''", null, out c);
                    foreach (var row in r.Rows)
                    {
                        var col = (string)row[0]; bool text = Translator.IsTextType((string)row[1] ?? "");
                        bool prev;
                        textColumns[col] = textColumns.TryGetValue(col, out prev) ? prev && text : text;
                    }
                }
                bool t;
                return textColumns.TryGetValue(name, out t) && t ? "nvarchar" : null;
            };
        }
        Dictionary<string, bool> textColumns;

        RawResult Query(List<Tok> toks, Frame f)
        {
            var sql = Translator.Translate(toks, VarTypes(f));
            return Exec(sql, f, out _);
        }

        RawResult Exec(string sql, Frame f, out int changes)
        {
            try { return Db.Execute(sql, Binder(f), out changes); }
            catch (SqliteException e) { throw MapError(e, sql); }
        }

        public object Eval(List<Tok> expr, Frame f)
        {
            if (expr.Count == 1)
            {
                var k = expr[0];
                if (k.K == TK.Str) return k.T;
                if (k.K == TK.Num) { long l; if (long.TryParse(k.T, out l)) return l; }
                if (k.K == TK.Var && !k.T.StartsWith("@@")) return GetVar(f, k.T).Value;
                if (k.Is("NULL")) return null;
            }
            if (expr.Count == 0) return null;
            var raw = Exec("SELECT " + Translator.Expr(expr, VarTypes(f)), f, out _);
            return raw != null && raw.Rows.Count > 0 ? raw.Rows[0][0] : null;
        }

        bool Cond(List<Tok> cond, Frame f)
        {
            var raw = Exec("SELECT CASE WHEN " + Translator.Expr(cond, VarTypes(f)) + " THEN 1 ELSE 0 END", f, out _);
            return raw != null && raw.Rows.Count > 0 && Values.ToLong(raw.Rows[0][0]) == 1;
        }

        void RunSql(List<Tok> toks, Frame f)
        {
            var first = toks[0].K == TK.LParen ? "SELECT" : (toks[0].Up ?? "");
            if (first == "ALTER" && toks.Count > 2 && toks[1].Is("TABLE")) { AlterTable(toks, f); return; }
            if (first == "CREATE" && toks.Count > 1 && (toks[1].Is("TRIGGER") || toks[1].Is("FUNCTION") || toks[1].Is("STATISTICS") || toks[1].Is("SCHEMA") || toks[1].Is("LOGIN") || toks[1].Is("USER") || toks[1].Is("ROLE") || toks[1].Is("TYPE")))
            {
                Console.Error.WriteLine("[tds] ignored: CREATE " + toks[1].T + " " + (toks.Count > 2 ? toks[2].T : ""));
                return;
            }
            if (first == "ALTER" || first == "DBCC" || first == "CHECKPOINT" || first == "EXECUTE" || first == "SP_CONFIGURE")
            {
                Console.Error.WriteLine("[tds] ignored: " + string.Join(" ", toks.Take(4).Select(x => x.T)));
                return;
            }
            if (first == "CREATE" || first == "ALTER" || first == "DROP") textColumns = null;
            if (first == "CREATE" && toks.Count > 2 && toks[1].Is("TABLE") && toks[2].T.StartsWith("#")) f.TempTables.Add(Translator.Quote(toks[2].T));
            int changes;
            List<Tok> outputInto = null;
            bool returning = false;
            if (first == "INSERT" || first == "UPDATE" || first == "DELETE") toks = OutputClause(toks, out returning, out outputInto);
            if (first == "SELECT")
            {
                // SELECT ... INTO t FROM ... creates t
                int d = 0;
                for (int i = 1; i < toks.Count; i++)
                {
                    if (toks[i].K == TK.LParen) d++; else if (toks[i].K == TK.RParen) d--;
                    else if (d == 0 && toks[i].Is("FROM")) break;
                    else if (d == 0 && toks[i].Is("INTO") && i + 1 < toks.Count)
                    {
                        var create = new List<Tok> { new Tok(TK.Word, "CREATE", 0, 0), new Tok(TK.Word, "TABLE", 0, 0), toks[i + 1], new Tok(TK.Word, "AS", 0, 0) };
                        if (toks[i + 1].T.StartsWith("#")) { create.Insert(1, new Tok(TK.Word, "TEMP", 0, 0)); f.TempTables.Add(Translator.Quote(toks[i + 1].T)); }
                        toks = create.Concat(toks.Take(i)).Concat(toks.Skip(i + 2)).ToList();
                        first = "CREATE";
                        break;
                    }
                }
            }
            var sql = Translator.Translate(toks, VarTypes(f));
            var raw = Exec(sql, f, out changes);
            if (returning)
            {
                changes = raw == null ? 0 : raw.Rows.Count;
                if (outputInto != null && raw != null)
                {
                    var ins = new List<Tok> { new Tok(TK.Word, "INSERT", 0, 0), new Tok(TK.Word, "INTO", 0, 0) };
                    ins.AddRange(outputInto);
                    var head = Translator.Translate(ins, VarTypes(f));
                    var vals = string.Join(", ", Enumerable.Range(0, raw.Names.Length).Select(x => "@__o" + x));
                    foreach (var row in raw.Rows)
                    {
                        var binder = Binder(f);
                        Db.Execute(head + " VALUES (" + vals + ")", nm => nm.StartsWith("@__o") ? row[int.Parse(nm.Substring(4))] : binder(nm), out _);
                    }
                }
                else if (raw != null)
                {
                    Sink.Result(Values.Build(raw));
                }
                raw = null;
            }
            if (raw != null && raw.Names.Length > 0 && (first == "SELECT" || first == "WITH" || first == "VALUES" || first == "PRAGMA"))
            {
                var rs = Values.Build(raw);
                Sink.Result(rs);
                RowCount = rs.Rows.Count;
                Sink.Done(0xC1, NoCount ? (long?)null : rs.Rows.Count, f.InProc);
                return;
            }
            if (first == "INSERT" || first == "UPDATE" || first == "DELETE" || first == "MERGE" || first == "TRUNCATE")
            {
                RowCount = first == "TRUNCATE" ? 0 : changes;
                if (first == "INSERT" && changes > 0) { f.ScopeIdentity = Db.LastInsertRowId; LastIdentity = f.ScopeIdentity; }
                byte cmd = first == "INSERT" ? (byte)0xC3 : first == "DELETE" ? (byte)0xC4 : (byte)0xC5;
                Sink.Done(cmd, NoCount || first == "TRUNCATE" ? (long?)null : changes, f.InProc);
                return;
            }
            Sink.Done(0, null, f.InProc);
        }

        /// <summary>Moves "OUTPUT inserted.x, ... [INTO target (cols)]" to SQLite's RETURNING.</summary>
        static List<Tok> OutputClause(List<Tok> toks, out bool returning, out List<Tok> into)
        {
            returning = false; into = null;
            int d = 0, at = -1;
            for (int i = 0; i < toks.Count; i++)
            {
                if (toks[i].K == TK.LParen) d++; else if (toks[i].K == TK.RParen) d--;
                else if (d == 0 && toks[i].Is("OUTPUT")) { at = i; break; }
            }
            if (at < 0) return toks;
            int end = at + 1; d = 0;
            for (; end < toks.Count; end++)
            {
                var k = toks[end];
                if (k.K == TK.LParen) d++; else if (k.K == TK.RParen) d--;
                else if (d == 0 && (k.Is("INTO") || k.Is("VALUES") || k.Is("SELECT") || k.Is("FROM") || k.Is("WHERE") || k.Is("DEFAULT"))) break;
            }
            var items = new List<Tok>();
            for (int i = at + 1; i < end; i++)
            {
                if ((toks[i].Is("INSERTED") || toks[i].Is("DELETED")) && i + 1 < end && toks[i + 1].K == TK.Dot) { i++; continue; }
                items.Add(toks[i]);
            }
            int resume = end;
            if (end < toks.Count && toks[end].Is("INTO"))
            {
                int s = end + 1, e = s + 1;
                while (e < toks.Count && toks[e].K == TK.Dot) e += 2;
                if (e < toks.Count && toks[e].K == TK.LParen) { while (toks[e].K != TK.RParen) e++; e++; }
                into = toks.GetRange(s, e - s);
                resume = e;
            }
            var o = toks.Take(at).Concat(toks.Skip(resume)).ToList();
            o.Add(new Tok(TK.Word, "RETURNING", 0, 0));
            o.AddRange(items);
            returning = true;
            return o;
        }

        void AlterTable(List<Tok> toks, Frame f)
        {
            int i = 2;
            string table = toks[i].T; i++;
            while (i < toks.Count && toks[i].K == TK.Dot) { table = toks[i + 1].T; i += 2; }
            if (i < toks.Count && toks[i].Is("WITH")) i += 2; // WITH CHECK / NOCHECK
            if (i < toks.Count && toks[i].Is("ADD"))
            {
                var rest = toks.Skip(i + 1).ToList();
                bool constraint = rest.Count > 0 && (rest[0].Is("CONSTRAINT") || rest[0].Is("PRIMARY") || rest[0].Is("FOREIGN") || rest[0].Is("UNIQUE") || rest[0].Is("CHECK") || rest[0].Is("DEFAULT"));
                if (!constraint)
                {
                    // ADD col type ..., col type ...
                    var create = new List<Tok> { new Tok(TK.Word, "CREATE", 0, 0), new Tok(TK.Word, "TABLE", 0, 0), new Tok(TK.Word, "x", 0, 0), new Tok(TK.LParen, "(", 0, 0) };
                    create.AddRange(rest); create.Add(new Tok(TK.RParen, ")", 0, 0));
                    var sql = Translator.Translate(create, null);
                    var inner = sql.Substring(sql.IndexOf('(') + 1); inner = inner.Substring(0, inner.Length - 1);
                    foreach (var col in SplitDefs(inner))
                        Exec("ALTER TABLE " + Translator.Quote(table) + " ADD COLUMN " + col, f, out _);
                    Sink.Done(0, null, f.InProc);
                    return;
                }
                if (rest.Count > 3 && rest[0].Is("CONSTRAINT") && rest[2].Is("DEFAULT") || rest.Count > 1 && rest[0].Is("DEFAULT"))
                    Console.Error.WriteLine("[tds] ignored ALTER TABLE " + table + " ADD DEFAULT (put DEFAULT in CREATE TABLE)");
                else if (rest.Count > 3 && rest[0].Is("CONSTRAINT") && rest[2].Is("UNIQUE") || rest[0].Is("UNIQUE"))
                {
                    int open = rest.FindIndex(x => x.K == TK.LParen);
                    var cols = rest.Skip(open).TakeWhile(x => x.K != TK.RParen).Where(x => x.IsName && !x.Is("ASC") && !x.Is("DESC")).Select(x => Translator.Quote(x.T));
                    string name = rest[0].Is("CONSTRAINT") ? rest[1].T : "UQ_" + table;
                    Exec("CREATE UNIQUE INDEX IF NOT EXISTS " + Translator.Quote(table + "_" + name) + " ON " + Translator.Quote(table) + " (" + string.Join(", ", cols) + ")", f, out _);
                }
                else Console.Error.WriteLine("[tds] ignored ALTER TABLE " + table + " ADD " + string.Join(" ", rest.Take(3).Select(x => x.T)));
                Sink.Done(0, null, f.InProc);
                return;
            }
            if (i < toks.Count && toks[i].Is("DROP") && i + 1 < toks.Count && toks[i + 1].Is("COLUMN"))
            {
                Exec("ALTER TABLE " + Translator.Quote(table) + " DROP COLUMN " + Translator.Quote(toks[i + 2].T), f, out _);
                Sink.Done(0, null, f.InProc);
                return;
            }
            Console.Error.WriteLine("[tds] ignored ALTER TABLE " + table + " " + string.Join(" ", toks.Skip(i).Take(3).Select(x => x.T)));
            Sink.Done(0, null, f.InProc);
        }

        static List<string> SplitDefs(string s)
        {
            var r = new List<string>(); int d = 0, st = 0; bool q = false;
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\'') q = !q;
                if (q) continue;
                if (c == '(') d++; else if (c == ')') d--;
                else if (c == ',' && d == 0) { r.Add(s.Substring(st, i - st)); st = i + 1; }
            }
            r.Add(s.Substring(st));
            return r;
        }

        static TsqlError MapError(SqliteException e, string sql)
        {
            var m = e.Message ?? "";
            Console.Error.WriteLine("[tds] sqlite error: " + m + "\n      in: " + sql);
            if (m.StartsWith("UNIQUE constraint failed:"))
            {
                var what = m.Substring(25).Trim();
                var table = what.Split('.')[0];
                if (e.Code == 1555)
                    return new TsqlError(2627, 14, "Violation of PRIMARY KEY constraint 'PK_" + table + "'. Cannot insert duplicate key in object 'dbo." + table + "'.");
                return new TsqlError(2627, 14, "Violation of UNIQUE KEY constraint 'UQ_" + what.Replace(".", "_").Replace(", ", "_") + "'. Cannot insert duplicate key in object 'dbo." + table + "'.");
            }
            if (m.StartsWith("NOT NULL constraint failed:"))
            {
                var what = m.Substring(27).Trim().Split('.');
                return new TsqlError(515, 16, "Cannot insert the value NULL into column '" + what.Last() + "', table 'dbo." + what[0] + "'; column does not allow nulls. INSERT fails.");
            }
            if (m.StartsWith("FOREIGN KEY constraint failed")) return new TsqlError(547, 16, "The statement conflicted with the FOREIGN KEY constraint.");
            if (m.StartsWith("CHECK constraint failed")) return new TsqlError(547, 16, "The statement conflicted with the CHECK constraint.");
            if (m.StartsWith("no such table:")) return new TsqlError(208, 16, "Invalid object name '" + m.Substring(14).Trim() + "'.");
            if (m.StartsWith("no such column:")) return new TsqlError(207, 16, "Invalid column name '" + m.Substring(15).Trim() + "'.");
            if (m.StartsWith("no such function:")) return new TsqlError(195, 15, "'" + m.Substring(17).Trim() + "' is not a recognized built-in function name.");
            if (m.Contains("already exists")) return new TsqlError(2714, 16, "There is already an object named " + m + " in the database.");
            if (m.Contains("syntax error")) return new TsqlError(102, 15, "Incorrect syntax: " + m);
            if (m.Contains("database is locked")) return new TsqlError(1222, 16, "Lock request time out period exceeded.");
            return new TsqlError(50000, 16, m);
        }
    }
}
