// Part of the SQL Server stand-in (see Program.cs): rewrites one T-SQL statement or expression
// into SQLite's dialect (names, TOP, CAST/CONVERT, functions, string +, CREATE TABLE/INDEX).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace TdsServer
{
    internal static class Translator
    {
        static readonly Dictionary<string, string> FuncRename = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase) {
            {"ISNULL","IFNULL"}, {"LEN","__len"}, {"LEFT","__left"}, {"RIGHT","__right"}, {"SUBSTRING","substr"},
            {"COUNT_BIG","count"}, {"CEILING","__ceiling"}, {"GETUTCDATE","getutcdate"}, {"SYSDATETIME","getdate"},
            {"NEWSEQUENTIALID","newid"}, {"STR","__str"}, {"REPLICATE","__replicate"}, {"SPACE","__space"}, {"ISNUMERIC","__isnumeric"},
        };
        static readonly HashSet<string> Hints = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "READUNCOMMITTED", "READCOMMITTED", "PAGLOCK", "NOWAIT", "SERIALIZABLE", "REPEATABLEREAD" };

        /// <summary>SQLite type for a T-SQL type in CAST/CONVERT.</summary>
        public static string CastType(string tsqlType)
        {
            var b = BaseType(tsqlType);
            switch (b)
            {
                case "int": case "bigint": case "smallint": case "tinyint": case "bit": return "INTEGER";
                case "float": case "real": case "money": case "smallmoney": case "decimal": case "numeric": return "REAL";
                case "binary": case "varbinary": case "image": return "BLOB";
                default: return "TEXT";
            }
        }
        public static string BaseType(string tsqlType)
        {
            var s = tsqlType.Trim().ToLowerInvariant();
            int i = s.IndexOf('('); if (i >= 0) s = s.Substring(0, i);
            return s.Trim().Trim('[', ']');
        }
        public static bool IsTextType(string tsqlType)
        {
            switch (BaseType(tsqlType ?? "")) { case "char": case "varchar": case "nchar": case "nvarchar": case "text": case "ntext": case "xml": case "sysname": return true; }
            return false;
        }

        public static string Quote(string name) { return "[" + name.Replace("]", "]]") + "]"; }
        static string Lit(string s) { return "'" + s.Replace("'", "''") + "'"; }

        sealed class Ctx { public Func<string, string> VarType; public List<string> Out = new List<string>(); }

        public static string Translate(List<Tok> toks, Func<string, string> varType)
        {
            if (toks.Count >= 2 && toks[0].Is("CREATE"))
            {
                int i = 1;
                if (toks[i].Is("TABLE") && toks.Any(x => x.K == TK.LParen) && !toks.Any(x => x.Is("AS"))) return CreateTable(toks, varType);
                if (toks[i].Is("UNIQUE")) i++;
                if (toks[i].Is("CLUSTERED") || toks[i].Is("NONCLUSTERED")) i++;
                if (toks[i].Is("INDEX")) return CreateIndex(toks, varType);
            }
            if (toks.Count > 3 && toks[0].Is("UPDATE")) toks = UpdateFrom(toks);
            if (toks.Count > 3 && toks[0].Is("DELETE")) toks = DeleteFrom(toks);
            if (toks.Count >= 1 && toks[0].Is("TRUNCATE"))
                return "DELETE FROM " + Expr(toks.Skip(2).ToList(), varType);
            return Expr(toks, varType);
        }

        public static string Expr(List<Tok> toks, Func<string, string> varType)
        {
            var c = new Ctx { VarType = varType };
            Emit(toks, 0, toks.Count, c);
            return string.Join(" ", c.Out);
        }

        static int Match(List<Tok> toks, int open, int end)
        {
            int d = 0;
            for (int i = open; i < end; i++)
            {
                if (toks[i].K == TK.LParen) d++;
                else if (toks[i].K == TK.RParen) { d--; if (d == 0) return i; }
            }
            return end;
        }

        static List<int> TopCommas(List<Tok> toks, int a, int b)
        {
            var r = new List<int>(); int d = 0;
            for (int i = a; i < b; i++)
            {
                if (toks[i].K == TK.LParen) d++; else if (toks[i].K == TK.RParen) d--;
                else if (d == 0 && toks[i].K == TK.Comma) r.Add(i);
            }
            return r;
        }

        static string Sub(List<Tok> toks, int a, int b, Func<string, string> vt)
        {
            var c = new Ctx { VarType = vt }; Emit(toks, a, b, c); return string.Join(" ", c.Out);
        }

        static bool IsTextOperand(List<Tok> toks, int i, Ctx c, bool left)
        {
            if (i < 0 || i >= toks.Count) return false;
            var k = toks[i];
            if (!left && k.IsName && i + 2 < toks.Count && toks[i + 1].K == TK.Dot && toks[i + 2].IsName) { i += 2; k = toks[i]; }
            if (k.K == TK.Str) return true;
            if (k.K == TK.Var && c.VarType != null) return IsTextType(c.VarType(k.T));
            if (k.IsName && c.VarType != null && !(i + 1 < toks.Count && (toks[i + 1].K == TK.LParen || toks[i + 1].K == TK.Dot && left)) && !(k.K == TK.Word && (k.Is("NULL") || k.Is("THEN") || k.Is("ELSE") || k.Is("SELECT"))))
                return IsTextType(c.VarType(k.T));
            if (left && k.K == TK.RParen)
            {
                // ... CAST(x AS nvarchar(..)) + or CONVERT(nvarchar, x) +
                int d = 0, j = i;
                for (; j >= 0; j--) { if (toks[j].K == TK.RParen) d++; else if (toks[j].K == TK.LParen) { d--; if (d == 0) break; } }
                if (j > 0 && (toks[j - 1].Is("CAST") || toks[j - 1].Is("CONVERT")))
                    return toks.Skip(j).Take(i - j).Any(x => x.K == TK.Word && IsTextType(x.T));
                if (j > 0 && (toks[j - 1].Is("ISNULL") || toks[j - 1].Is("COALESCE")))
                    return toks.Skip(j).Take(i - j).Any(x => x.K == TK.Str || (x.K == TK.Var || x.IsName) && c.VarType != null && IsTextType(c.VarType(x.T)));
                if (j > 0 && (toks[j - 1].Is("LTRIM") || toks[j - 1].Is("RTRIM") || toks[j - 1].Is("UPPER") || toks[j - 1].Is("LOWER") || toks[j - 1].Is("REPLACE") || toks[j - 1].Is("SUBSTRING") || toks[j - 1].Is("LEFT") || toks[j - 1].Is("RIGHT"))) return true;
            }
            if (!left && (k.Is("CAST") || k.Is("CONVERT")))
            {
                int e = Match(toks, i + 1, toks.Count);
                return toks.Skip(i).Take(e - i).Any(x => x.K == TK.Word && IsTextType(x.T));
            }
            if (!left && (k.Is("ISNULL") || k.Is("COALESCE")) && i + 1 < toks.Count && toks[i + 1].K == TK.LParen)
            {
                int e = Match(toks, i + 1, toks.Count);
                return toks.Skip(i).Take(e - i).Any(x => x.K == TK.Str || (x.K == TK.Var || x.IsName) && c.VarType != null && IsTextType(c.VarType(x.T)));
            }
            if (!left && (k.Is("LTRIM") || k.Is("RTRIM") || k.Is("UPPER") || k.Is("LOWER") || k.Is("REPLACE") || k.Is("SUBSTRING"))) return true;
            return false;
        }

        static void Emit(List<Tok> toks, int a, int b, Ctx c)
        {
            var o = c.Out;
            var limits = new Stack<KeyValuePair<int, string>>(); // depth -> LIMIT text
            int depth = 0;
            for (int i = a; i < b; i++)
            {
                var k = toks[i];
                Tok next = i + 1 < b ? toks[i + 1] : null;
                switch (k.K)
                {
                    case TK.Str: o.Add(Lit(k.T)); continue;
                    case TK.Hex: o.Add("X'" + (k.T.Length % 2 == 1 ? "0" : "") + k.T + "'"); continue;
                    case TK.Num: o.Add(k.T); continue;
                    case TK.Comma: o.Add(","); continue;
                    case TK.Semi: continue;
                    case TK.Dot:
                        if (next != null && (next.Is("value") || next.Is("exist")) && i + 2 < b && toks[i + 2].K == TK.LParen && o.Count > 0)
                        {
                            // xmlcolumn.value('xpath', 'type') / .exist('xpath')
                            var col = o[o.Count - 1]; o.RemoveAt(o.Count - 1);
                            if (o.Count >= 2 && o[o.Count - 1] == ".") { col = o[o.Count - 2] + "." + col; o.RemoveRange(o.Count - 2, 2); }
                            o.Add("__xml_" + next.T.ToLowerInvariant()); o.Add("("); o.Add(col); o.Add(",");
                            depth++; i += 2; continue;
                        }
                        o.Add("."); continue;
                    case TK.LParen: depth++; o.Add("("); continue;
                    case TK.RParen:
                        if (limits.Count > 0 && limits.Peek().Key == depth) o.Add(limits.Pop().Value);
                        depth--; o.Add(")"); continue;
                    case TK.Op:
                        if (k.T == "+" && (IsTextOperand(toks, i - 1, c, true) || IsTextOperand(toks, i + 1, c, false))) { o.Add("||"); continue; }
                        if (k.T == "!<") { o.Add(">="); continue; }
                        if (k.T == "!>") { o.Add("<="); continue; }
                        o.Add(k.T); continue;
                    case TK.Var:
                        {
                            var u = k.T.ToUpperInvariant();
                            if (u.StartsWith("@@")) { o.Add("@__" + u.Substring(2).ToLowerInvariant()); continue; }
                            var vt = c.VarType == null ? null : c.VarType(k.T);
                            if (vt != null && vt.StartsWith("TABLE:")) { o.Add(vt.Substring(6)); continue; }
                            o.Add(k.T); continue;
                        }
                    case TK.Quoted:
                        if (next != null && next.K == TK.Dot && i + 2 < b && (k.T.Equals("sys", StringComparison.OrdinalIgnoreCase) || k.T.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)))
                        { o.Add(Quote(k.T.ToLowerInvariant() + "_" + toks[i + 2].T.ToLowerInvariant())); i += 2; continue; }
                        if (next != null && next.K == TK.Dot && (k.T.Equals("dbo", StringComparison.OrdinalIgnoreCase))) { i++; continue; }
                        if (next != null && next.K == TK.Dot && i + 3 < b && toks[i + 2].T.Equals("dbo", StringComparison.OrdinalIgnoreCase) && toks[i + 3].K == TK.Dot) { i += 3; continue; }
                        if (next != null && next.K == TK.Dot && i + 2 < b && toks[i + 2].K == TK.Dot) { i += 2; continue; }
                        o.Add(Quote(k.T)); continue;
                }
                // Word
                var w = k.Up;
                if (next != null && next.K == TK.Dot)
                {
                    if (w == "DBO") { i++; continue; }
                    if (w == "SYS" || w == "INFORMATION_SCHEMA") { o.Add(Quote(k.T.ToLowerInvariant() + "_" + toks[i + 2].T.ToLowerInvariant())); i += 2; continue; }
                    if (i + 3 < b && toks[i + 2].T.Equals("dbo", StringComparison.OrdinalIgnoreCase) && toks[i + 3].K == TK.Dot) { i += 3; continue; }
                    if (i + 2 < b && toks[i + 2].K == TK.Dot) { i += 2; continue; }
                }
                if (w.StartsWith("#")) { o.Add(Quote(k.T)); continue; }
                bool call = next != null && next.K == TK.LParen;
                if (w == "TOP" && i > a)
                {
                    string n;
                    if (next != null && next.K == TK.LParen) { int e = Match(toks, i + 1, b); n = Sub(toks, i + 2, e, c.VarType); i = e; }
                    else { n = next.T; i++; }
                    if (i + 1 < b && toks[i + 1].Is("PERCENT")) i++;
                    limits.Push(new KeyValuePair<int, string>(depth, "LIMIT (" + n + ")"));
                    continue;
                }
                if (w == "WITH" && call && toks.Count > i + 2 && Hints.Contains(toks[i + 2].T)) { i = Match(toks, i + 1, b); continue; }
                if (w == "COLLATE") { o.Add("COLLATE NOCASE"); i++; continue; }
                if ((w == "DELETE") && next != null && !next.Is("FROM") && next.K != TK.LParen && !(i > a && (toks[i - 1].Is("ON") || toks[i - 1].Is("FOR")))) { o.Add("DELETE FROM"); continue; }
                if ((w == "INSERT") && next != null && !next.Is("INTO")) { o.Add("INSERT INTO"); continue; }
                if (w == "CURRENT_TIMESTAMP") { o.Add("getdate()"); continue; }
                if (call && (w == "ERROR_MESSAGE" || w == "ERROR_NUMBER")) { o.Add("@__" + w.ToLowerInvariant()); i = Match(toks, i + 1, b); continue; }
                if (w == "SCOPE_IDENTITY" && call) { o.Add("@__scope_identity"); i = Match(toks, i + 1, b); continue; }
                if (call && (w == "CAST" || w == "TRY_CAST"))
                {
                    int e = Match(toks, i + 1, b);
                    int asAt = -1, d = 0;
                    for (int j = i + 2; j < e; j++) { if (toks[j].K == TK.LParen) d++; else if (toks[j].K == TK.RParen) d--; else if (d == 0 && toks[j].Is("AS")) asAt = j; }
                    var type = string.Concat(toks.Skip(asAt + 1).Take(e - asAt - 1).Select(x => x.T));
                    o.Add(CastExpr(Sub(toks, i + 2, asAt, c.VarType), type));
                    i = e; continue;
                }
                if (call && (w == "CONVERT" || w == "TRY_CONVERT"))
                {
                    int e = Match(toks, i + 1, b);
                    var commas = TopCommas(toks, i + 2, e);
                    var type = string.Concat(toks.Skip(i + 2).Take(commas[0] - i - 2).Select(x => x.T));
                    int exEnd = commas.Count > 1 ? commas[1] : e;
                    o.Add(CastExpr(Sub(toks, commas[0] + 1, exEnd, c.VarType), type));
                    i = e; continue;
                }
                if (call && (w == "DATEADD" || w == "DATEDIFF" || w == "DATEPART" || w == "DATENAME"))
                {
                    o.Add("__" + w.ToLowerInvariant()); o.Add("("); o.Add(Lit(toks[i + 2].T.ToLowerInvariant())); i += 2; depth++; continue;
                }
                string rn;
                if (call && FuncRename.TryGetValue(w, out rn)) { o.Add(rn); continue; }
                if (k.T.Length > 0) o.Add(k.T);
            }
            while (limits.Count > 0) o.Add(limits.Pop().Value);
        }

        static readonly HashSet<string> JoinWords = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "JOIN", "OUTER", "ON", "WHERE", "ORDER", "GROUP", "OPTION", "WITH" };

        static List<int> TopWords(List<Tok> toks, string word)
        {
            var r = new List<int>(); int d = 0;
            for (int i = 0; i < toks.Count; i++)
            {
                if (toks[i].K == TK.LParen) d++; else if (toks[i].K == TK.RParen) d--;
                else if (d == 0 && toks[i].Is(word)) r.Add(i);
            }
            return r;
        }

        /// <summary>Reads "name[.name] [AS] [alias]" at i; returns table name and alias.</summary>
        static int TableRef(List<Tok> toks, int i, int end, out string table, out string alias)
        {
            table = toks[i].T; i++;
            while (i + 1 < end && toks[i].K == TK.Dot) { table = toks[i + 1].T; i += 2; }
            alias = null;
            if (i < end && toks[i].Is("AS")) i++;
            if (i < end && toks[i].IsName && !(toks[i].K == TK.Word && JoinWords.Contains(toks[i].T))) { alias = toks[i].T; i++; }
            return i;
        }

        static Tok W(string s) { return new Tok(TK.Word, s, 0, 0); }

        /// <summary>T-SQL "UPDATE t SET ... FROM t JOIN x ON c WHERE w" as SQLite's UPDATE ... FROM x WHERE c AND w.</summary>
        static List<Tok> UpdateFrom(List<Tok> toks)
        {
            var sets = TopWords(toks, "SET"); var froms = TopWords(toks, "FROM");
            if (sets.Count == 0 || froms.Count == 0 || froms[0] < sets[0]) return toks;
            int from = froms[0];
            var wheres = TopWords(toks, "WHERE").Where(x => x > from).ToList();
            int fromEnd = wheres.Count > 0 ? wheres[0] : toks.Count;
            string target = toks[1].T; int ti = 2;
            while (ti + 1 < sets[0] && toks[ti].K == TK.Dot) { target = toks[ti + 1].T; ti += 2; }
            string table, alias;
            int after = TableRef(toks, from + 1, fromEnd, out table, out alias);
            if (!target.Equals(table, StringComparison.OrdinalIgnoreCase) && !target.Equals(alias ?? "", StringComparison.OrdinalIgnoreCase)) return toks;
            var o = new List<Tok> { W("UPDATE"), new Tok(TK.Quoted, table, 0, 0) };
            if (alias != null) { o.Add(W("AS")); o.Add(new Tok(TK.Quoted, alias, 0, 0)); }
            // SET list without qualifiers on the assigned columns
            var setToks = toks.GetRange(sets[0], from - sets[0]);
            for (int i = 0; i < setToks.Count; i++)
            {
                if (i + 3 < setToks.Count && setToks[i].IsName && setToks[i + 1].K == TK.Dot && setToks[i + 3].K == TK.Op && setToks[i + 3].T == "=" && (setToks[i - 1].K == TK.Comma || setToks[i - 1].Is("SET"))) { i++; continue; }
                o.Add(setToks[i]);
            }
            var rest = toks.GetRange(after, fromEnd - after);
            var conds = new List<Tok>();
            if (rest.Count > 0)
            {
                int j = 0;
                if (rest[j].K == TK.Comma) j++;
                else
                {
                    while (j < rest.Count && (rest[j].Is("INNER") || rest[j].Is("LEFT") || rest[j].Is("OUTER") || rest[j].Is("CROSS"))) j++;
                    if (j < rest.Count && rest[j].Is("JOIN")) j++;
                }
                int on = -1, d = 0, k = j;
                for (; k < rest.Count; k++)
                {
                    if (rest[k].K == TK.LParen) d++; else if (rest[k].K == TK.RParen) d--;
                    else if (d == 0 && on < 0 && rest[k].Is("ON")) on = k;
                    else if (d == 0 && on >= 0 && (rest[k].Is("INNER") || rest[k].Is("LEFT") || rest[k].Is("JOIN") || rest[k].Is("CROSS") || rest[k].Is("RIGHT") || rest[k].Is("FULL"))) break;
                }
                o.Add(W("FROM"));
                if (on < 0) o.AddRange(rest.Skip(j));
                else
                {
                    o.AddRange(rest.GetRange(j, on - j));
                    conds = rest.GetRange(on + 1, k - on - 1);
                    o.AddRange(rest.Skip(k));
                }
            }
            if (conds.Count > 0 || wheres.Count > 0)
            {
                o.Add(W("WHERE"));
                if (conds.Count > 0) { o.Add(new Tok(TK.LParen, "(", 0, 0)); o.AddRange(conds); o.Add(new Tok(TK.RParen, ")", 0, 0)); }
                if (conds.Count > 0 && wheres.Count > 0) o.Add(W("AND"));
                if (wheres.Count > 0) { o.Add(new Tok(TK.LParen, "(", 0, 0)); o.AddRange(toks.Skip(wheres[0] + 1)); o.Add(new Tok(TK.RParen, ")", 0, 0)); }
            }
            return o;
        }

        /// <summary>T-SQL "DELETE [FROM] t FROM t JOIN ..." as DELETE ... WHERE rowid IN (SELECT t.rowid FROM ...).</summary>
        static List<Tok> DeleteFrom(List<Tok> toks)
        {
            var froms = TopWords(toks, "FROM");
            int i = 1;
            if (froms.Count > 0 && froms[0] == 1) { froms.RemoveAt(0); i = 2; }
            if (froms.Count == 0) return toks;
            int from = froms[0];
            string target = toks[i].T; i++;
            while (i + 1 < from && toks[i].K == TK.Dot) { target = toks[i + 1].T; i += 2; }
            // find the real table behind an alias
            string table = target;
            for (int j = from + 1; j < toks.Count; j++)
            {
                if (toks[j].IsName && (j == from + 1 || toks[j - 1].Is("JOIN") || toks[j - 1].K == TK.Comma))
                {
                    string t, a; TableRef(toks, j, toks.Count, out t, out a);
                    if (a != null && a.Equals(target, StringComparison.OrdinalIgnoreCase)) { table = t; break; }
                }
            }
            var o = new List<Tok> { W("DELETE"), W("FROM"), new Tok(TK.Quoted, table, 0, 0), W("WHERE"), W("rowid"), W("IN"), new Tok(TK.LParen, "(", 0, 0),
                W("SELECT"), new Tok(TK.Quoted, target, 0, 0), new Tok(TK.Dot, ".", 0, 0), W("rowid") };
            o.AddRange(toks.Skip(from));
            o.Add(new Tok(TK.RParen, ")", 0, 0));
            return o;
        }

        static string CastExpr(string expr, string type)
        {
            var bt = BaseType(type);
            if (bt == "date") return "__todateonly(" + expr + ")";
            if (bt == "datetime" || bt == "smalldatetime" || bt == "datetime2") return "__todate(" + expr + ")";
            if (bt == "bit") return "(CASE WHEN (" + expr + ") IS NULL THEN NULL WHEN CAST((" + expr + ") AS REAL) <> 0 OR upper(" + expr + ")='TRUE' THEN 1 ELSE 0 END)";
            if (bt == "uniqueidentifier") return "upper(CAST(" + expr + " AS TEXT))";
            return "CAST(" + expr + " AS " + CastType(type) + ")";
        }

        static string CreateIndex(List<Tok> toks, Func<string, string> vt)
        {
            var sb = new StringBuilder("CREATE ");
            int i = 1;
            if (toks[i].Is("UNIQUE")) { sb.Append("UNIQUE "); i++; }
            if (toks[i].Is("CLUSTERED") || toks[i].Is("NONCLUSTERED")) i++;
            i++; // INDEX
            string idx = toks[i].T; i++;
            i++; // ON
            string table = toks[i].T; i++;
            while (i < toks.Count && toks[i].K == TK.Dot) { table = toks[i + 1].T; i += 2; }
            int open = i, close = Match(toks, open, toks.Count);
            sb.Append("INDEX IF NOT EXISTS ").Append(Quote(table + "_" + idx)).Append(" ON ").Append(Quote(table)).Append(" ").Append(Sub(toks, open, close + 1, vt));
            return sb.ToString();
        }

        /// <summary>CREATE TABLE: keeps the T-SQL type names (read back as column types),
        /// IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, text columns compare case-insensitively.</summary>
        static string CreateTable(List<Tok> toks, Func<string, string> vt)
        {
            int i = 2;
            string table = toks[i].T; i++;
            while (i < toks.Count && toks[i].K == TK.Dot) { table = toks[i + 1].T; i += 2; }
            bool temp = table.StartsWith("#");
            int open = i, close = Match(toks, open, toks.Count);
            var defs = new List<List<Tok>>();
            int s = open + 1;
            foreach (var cm in TopCommas(toks, open + 1, close).Concat(new[] { close }))
            { defs.Add(toks.GetRange(s, cm - s)); s = cm + 1; }
            string identity = null;
            var outDefs = new List<string>();
            foreach (var d in defs)
            {
                if (d.Count == 0) continue;
                int j = 0;
                bool isConstraint = d[0].Is("CONSTRAINT") || d[0].Is("PRIMARY") || d[0].Is("UNIQUE") || d[0].Is("FOREIGN") || d[0].Is("CHECK") || d[0].Is("INDEX");
                if (isConstraint)
                {
                    if (d[0].Is("INDEX")) continue;
                    if (d[0].Is("CONSTRAINT")) j = 2;
                    if (d[j].Is("PRIMARY") && identity != null)
                    {
                        var cols = d.Skip(j).Where(x => x.IsName && !x.Is("PRIMARY") && !x.Is("KEY") && !x.Is("CLUSTERED") && !x.Is("NONCLUSTERED") && !x.Is("ASC") && !x.Is("DESC") && !x.Is("WITH") && !x.Is("ON")).ToList();
                        if (cols.Count > 0 && cols[0].T.Equals(identity, StringComparison.OrdinalIgnoreCase)) continue;
                    }
                    outDefs.Add(ConstraintText(d, vt));
                    continue;
                }
                // column
                string col = d[0].T; j = 1;
                int ts = j; j++;
                if (j < d.Count && d[j].K == TK.LParen) { j = Match(d, j, d.Count) + 1; }
                var typeToks = d.GetRange(ts, j - ts);
                string type = string.Concat(typeToks.Select(x => x.K == TK.Comma ? "," : x.T)).ToLowerInvariant().Replace("(max)", "");
                if (type == "timestamp" || type == "rowversion") type = "rowversion";
                bool ident = false;
                var rest = new List<Tok>();
                for (; j < d.Count; j++)
                {
                    var k = d[j];
                    if (k.Is("IDENTITY")) { ident = true; if (j + 1 < d.Count && d[j + 1].K == TK.LParen) j = Match(d, j + 1, d.Count); continue; }
                    if (k.Is("NOT") && j + 2 < d.Count && d[j + 1].Is("FOR") && d[j + 2].Is("REPLICATION")) { j += 2; continue; }
                    if (k.Is("ROWGUIDCOL") || k.Is("CLUSTERED") || k.Is("NONCLUSTERED") || k.Is("SPARSE") || k.Is("FILESTREAM")) continue;
                    if (k.Is("COLLATE")) { j++; continue; }
                    if (k.Is("PRIMARY") && ident) { j++; continue; }
                    if (k.Is("DEFAULT") && j + 1 < d.Count && d[j + 1].K == TK.Word)
                    {
                        // DEFAULT getdate() -> DEFAULT (getdate())
                        int e = j + 2 < d.Count && d[j + 2].K == TK.LParen ? Match(d, j + 2, d.Count) : j + 1;
                        rest.Add(k); rest.Add(new Tok(TK.LParen, "(", 0, 0)); rest.AddRange(d.GetRange(j + 1, e - j)); rest.Add(new Tok(TK.RParen, ")", 0, 0));
                        j = e; continue;
                    }
                    rest.Add(k);
                }
                if (ident)
                {
                    identity = col;
                    outDefs.Add(Quote(col) + " INTEGER PRIMARY KEY AUTOINCREMENT " + Sub(rest, 0, rest.Count, vt));
                }
                else
                    outDefs.Add(Quote(col) + " " + type + (IsTextType(type) ? " COLLATE NOCASE " : " ") + Sub(rest, 0, rest.Count, vt));
            }
            return "CREATE " + (temp ? "TEMP " : "") + "TABLE " + Quote(table) + " (" + string.Join(", ", outDefs) + ")";
        }

        static string ConstraintText(List<Tok> d, Func<string, string> vt)
        {
            var keep = new List<Tok>();
            for (int j = 0; j < d.Count; j++)
            {
                var k = d[j];
                if (k.Is("CLUSTERED") || k.Is("NONCLUSTERED")) continue;
                if (k.Is("WITH") && j + 1 < d.Count && d[j + 1].K == TK.LParen) { j = Match(d, j + 1, d.Count); continue; }
                if (k.Is("ON") && j + 1 < d.Count && (d[j + 1].K == TK.Quoted || d[j + 1].Is("PRIMARY"))) { j++; continue; }
                if (k.Is("NOT") && j + 2 < d.Count && d[j + 1].Is("FOR") && d[j + 2].Is("REPLICATION")) { j += 2; continue; }
                keep.Add(k);
            }
            return Sub(keep, 0, keep.Count, vt);
        }
    }
}
