// Part of the SQL Server stand-in (see Program.cs): splits T-SQL token lists into statements
// (control flow, variables, procedure calls) whose plain SQL parts are translated to SQLite.
using System;
using System.Collections.Generic;
using System.Linq;

namespace TdsServer
{
    internal abstract class Stmt { }
    internal sealed class SqlStmt : Stmt { public List<Tok> Toks; }
    internal sealed class BlockStmt : Stmt { public List<Stmt> Body = new List<Stmt>(); }
    internal sealed class IfStmt : Stmt { public List<Tok> Cond; public Stmt Then, Else; }
    internal sealed class WhileStmt : Stmt { public List<Tok> Cond; public Stmt Body; }
    internal sealed class DeclareItem { public string Name, Type; public List<Tok> Init; public List<Tok> CursorQuery; }
    internal sealed class DeclareStmt : Stmt { public List<DeclareItem> Items = new List<DeclareItem>(); }
    internal sealed class SetVarStmt : Stmt { public string Name, Op; public List<Tok> Expr; }
    internal sealed class SetOptionStmt : Stmt { public string Option; public bool On; }
    internal sealed class SelectAssignStmt : Stmt { public List<string> Vars = new List<string>(); public List<Tok> Query; }
    internal sealed class ReturnStmt : Stmt { public List<Tok> Expr; }
    internal sealed class ExecArg { public string Name; public List<Tok> Expr; public bool Output; }
    internal sealed class ExecStmt : Stmt { public string RetVar, Proc; public List<ExecArg> Args = new List<ExecArg>(); public List<Tok> Dynamic; }
    internal sealed class CreateProcStmt : Stmt { public string Name, Source; }
    internal sealed class DropProcStmt : Stmt { public string Name; public bool IfExists; }
    internal sealed class TryStmt : Stmt { public BlockStmt Try, Catch; }
    internal sealed class TranStmt : Stmt { public string Op; }
    internal sealed class PrintStmt : Stmt { public List<Tok> Expr; }
    internal sealed class RaiseStmt : Stmt { public List<List<Tok>> Args; public bool Throw; }
    internal sealed class UseStmt : Stmt { public string Db; }
    internal sealed class NoopStmt : Stmt { }
    internal sealed class BreakStmt : Stmt { public bool Continue; }
    internal sealed class CursorStmt : Stmt { public string Op, Cursor; public List<string> Into = new List<string>(); }

    internal sealed class ProcParam { public string Name, Type; public List<Tok> Default; public bool Output; }
    internal sealed class ProcDef { public string Name; public List<ProcParam> Params = new List<ProcParam>(); public List<Stmt> Body; }

    internal sealed class ParseError : Exception { public ParseError(string m) : base(m) { } }

    internal sealed class Parser
    {
        static readonly HashSet<string> StmtWords = new HashSet<string>(StringComparer.OrdinalIgnoreCase) {
            "SELECT","INSERT","UPDATE","DELETE","DECLARE","SET","IF","ELSE","BEGIN","END","RETURN","EXEC","EXECUTE",
            "CREATE","DROP","ALTER","WHILE","PRINT","RAISERROR","THROW","TRUNCATE","USE","COMMIT","ROLLBACK","BREAK",
            "CONTINUE","GO","GRANT","DENY","REVOKE","OPEN","FETCH","CLOSE","DEALLOCATE","SAVE","WAITFOR" };

        readonly List<Tok> t;
        readonly string src;
        int p;

        public Parser(string source) { src = source; t = Lexer.Lex(source); }

        public static List<Stmt> ParseBatch(string source)
        {
            var ps = new Parser(source);
            var list = new List<Stmt>();
            while (ps.p < ps.t.Count) { var s = ps.Statement(); if (s != null) list.Add(s); }
            return list;
        }

        Tok Cur { get { return p < t.Count ? t[p] : null; } }
        Tok At(int i) { return i < t.Count && i >= 0 ? t[i] : null; }
        bool CurIs(string w) { return Cur != null && Cur.Is(w); }
        void Expect(string w) { if (!CurIs(w)) throw new ParseError("Incorrect syntax near '" + (Cur == null ? "end of batch" : Cur.T) + "', expected " + w + "."); p++; }

        /// <summary>End (exclusive) of a statement or expression that starts at <paramref name="from"/>.</summary>
        int FindEnd(int from, string kind)
        {
            int depth = 0, caseDepth = 0; bool sawValues = false, sawSelect = false, sawSet = false;
            for (int i = from; i < t.Count; i++)
            {
                var k = t[i];
                if (k.K == TK.LParen) { depth++; continue; }
                if (k.K == TK.RParen) { if (depth == 0) return i; depth--; continue; }
                if (depth > 0) continue;
                if (k.K == TK.Semi) return i;
                if (k.K != TK.Word) continue;
                var u = k.Up;
                if (kind == "INSERT" && u == "VALUES") { sawValues = true; continue; }
                // SET NOCOUNT ON WITH cte AS (...) SELECT ... (or SET @v = 1 WITH ...): an option or an
                // expression ends before a following WITH.
                if ((kind == "SET" || kind == "EXPR") && u == "WITH" && i > from) return i;
                if (u == "CASE") { caseDepth++; continue; }
                if (caseDepth > 0 && u == "END") { caseDepth--; continue; }
                if (caseDepth > 0 && (u == "ELSE")) continue;
                if (!StmtWords.Contains(u)) continue;
                if (i == from) continue;
                var prev = t[i - 1];
                var pu = prev.Up;
                if (u == "SELECT" && (pu == "UNION" || pu == "ALL" || pu == "EXCEPT" || pu == "INTERSECT")) continue;
                if (kind == "INSERT")
                {
                    if (u == "SELECT" && !sawValues && !sawSelect) { sawSelect = true; continue; }
                    if ((u == "EXEC" || u == "EXECUTE") && !sawValues && !sawSelect) { sawSelect = true; continue; }
                }
                if (kind == "UPDATE" && u == "SET" && !sawSet) { sawSet = true; continue; }
                if (kind == "WITH" && prev.K == TK.RParen && !sawSelect && (u == "SELECT" || u == "INSERT" || u == "UPDATE" || u == "DELETE")) { sawSelect = true; kind = u; continue; }
                if ((kind == "CREATE" || kind == "ALTER") && (u == "DELETE" || u == "UPDATE" || u == "SET") && (pu == "ON" || pu == "DELETE" || pu == "UPDATE")) continue;
                if (kind == "CURSOR" && u == "SELECT" && pu == "FOR") continue;
                if (kind == "CURSOR" && u == "UPDATE" && pu == "FOR") continue;
                return i;
            }
            return t.Count;
        }

        List<Tok> Slice(int a, int b) { return t.GetRange(a, b - a); }

        List<Tok> TakeStatement(string kind)
        {
            int start = p;
            int end = FindEnd(p, kind);
            if (end == p) end = p + 1;
            p = end;
            if (CurIs(";") || (Cur != null && Cur.K == TK.Semi)) p++;
            return Slice(start, end);
        }

        public Stmt Statement()
        {
            var c = Cur;
            if (c == null) return null;
            if (c.K == TK.Semi) { p++; return null; }
            if (c.K != TK.Word)
            {
                if (c.K == TK.LParen) return new SqlStmt { Toks = TakeStatement("SELECT") };
                throw new ParseError("Incorrect syntax near '" + c.T + "'.");
            }
            switch (c.Up)
            {
                case "BEGIN":
                    {
                        var n = At(p + 1);
                        if (n != null && (n.Is("TRAN") || n.Is("TRANSACTION") || n.Is("DISTRIBUTED")))
                        { TakeStatement("TRAN"); return new TranStmt { Op = "BEGIN" }; }
                        if (n != null && n.Is("TRY"))
                        {
                            p += 2; var tr = new TryStmt { Try = Block("TRY") };
                            if (CurIs("BEGIN") && At(p + 1) != null && At(p + 1).Is("CATCH")) { p += 2; tr.Catch = Block("CATCH"); }
                            return tr;
                        }
                        p++;
                        return Block(null);
                    }
                case "IF":
                    {
                        p++;
                        int end = FindEnd(p, "COND");
                        var st = new IfStmt { Cond = Slice(p, end) };
                        p = end;
                        st.Then = NextStatement();
                        while (Cur != null && Cur.K == TK.Semi) p++;
                        if (CurIs("ELSE")) { p++; st.Else = NextStatement(); }
                        return st;
                    }
                case "WHILE":
                    {
                        p++;
                        int end = FindEnd(p, "COND");
                        var st = new WhileStmt { Cond = Slice(p, end) };
                        p = end;
                        st.Body = NextStatement();
                        return st;
                    }
                case "DECLARE": return Declare();
                case "SET": return SetStmt();
                case "SELECT":
                    {
                        int q = p + 1;
                        if (At(q) != null && At(q).Is("DISTINCT")) q++;
                        if (At(q) != null && At(q).Is("TOP"))
                        {
                            q++;
                            if (At(q) != null && At(q).K == TK.LParen) { int d = 0; do { if (t[q].K == TK.LParen) d++; if (t[q].K == TK.RParen) d--; q++; } while (d > 0 && q < t.Count); }
                            else q++;
                        }
                        if (At(q) != null && At(q).K == TK.Var && At(q + 1) != null && At(q + 1).K == TK.Op && At(q + 1).T == "=")
                            return SelectAssign(q);
                        return new SqlStmt { Toks = TakeStatement("SELECT") };
                    }
                case "RETURN":
                    {
                        p++;
                        var st = new ReturnStmt();
                        if (Cur != null && Cur.K != TK.Semi && !(Cur.K == TK.Word && StmtWords.Contains(Cur.T)))
                        { int end = FindEnd(p, "EXPR"); st.Expr = Slice(p, end); p = end; }
                        if (Cur != null && Cur.K == TK.Semi) p++;
                        return st;
                    }
                case "EXEC":
                case "EXECUTE": return Exec();
                case "CREATE":
                case "ALTER":
                    {
                        int q = p + 1;
                        if (At(q) != null && At(q).Is("OR") && At(q + 2) != null) q += 2;
                        var w = At(q);
                        if (w != null && (w.Is("PROCEDURE") || w.Is("PROC")))
                        {
                            int nameAt = q + 1;
                            var st = new CreateProcStmt { Name = ObjectName(ref nameAt), Source = "CREATE PROCEDURE " + src.Substring(At(q + 1).Pos) };
                            p = t.Count;
                            return st;
                        }
                        if (w != null && (w.Is("VIEW") || w.Is("TRIGGER") || w.Is("FUNCTION")))
                        {
                            var st = new SqlStmt { Toks = Slice(p, t.Count) };
                            p = t.Count; return st;
                        }
                        if (w != null && w.Is("DATABASE")) { TakeStatement("CREATE"); return new NoopStmt(); }
                        return new SqlStmt { Toks = TakeStatement(c.Up) };
                    }
                case "DROP":
                    {
                        var w = At(p + 1);
                        if (w != null && (w.Is("PROCEDURE") || w.Is("PROC")))
                        {
                            int q = p + 2; bool ie = false;
                            if (At(q) != null && At(q).Is("IF")) { q += 2; ie = true; }
                            var st = new DropProcStmt { Name = ObjectName(ref q), IfExists = ie };
                            p = q; if (Cur != null && Cur.K == TK.Semi) p++;
                            return st;
                        }
                        if (w != null && w.Is("DATABASE")) { TakeStatement("DROP"); return new NoopStmt(); }
                        return new SqlStmt { Toks = TakeStatement("DROP") };
                    }
                case "PRINT":
                    { p++; int end = FindEnd(p, "EXPR"); var st = new PrintStmt { Expr = Slice(p, end) }; p = end; return st; }
                case "RAISERROR":
                case "THROW":
                    {
                        bool th = c.Up == "THROW";
                        var toks = TakeStatement("RAISE");
                        var inner = toks.Skip(1).ToList();
                        if (inner.Count > 0 && inner[0].K == TK.LParen) inner = inner.Skip(1).Take(inner.Count - 2).ToList();
                        // RAISERROR(...) WITH NOWAIT: drop the WITH part
                        return new RaiseStmt { Args = SplitTop(inner), Throw = th };
                    }
                case "USE":
                    { p++; var st = new UseStmt { Db = Cur.T }; p++; if (Cur != null && Cur.K == TK.Semi) p++; return st; }
                case "COMMIT":
                    TakeStatement("TRAN"); return new TranStmt { Op = "COMMIT" };
                case "ROLLBACK":
                    TakeStatement("TRAN"); return new TranStmt { Op = "ROLLBACK" };
                case "SAVE":
                    TakeStatement("TRAN"); return new NoopStmt();
                case "BREAK": p++; return new BreakStmt();
                case "CONTINUE": p++; return new BreakStmt { Continue = true };
                case "GO": p++; return null;
                case "GRANT": case "DENY": case "REVOKE": case "WAITFOR":
                    TakeStatement(c.Up); return new NoopStmt();
                case "OPEN": case "CLOSE": case "DEALLOCATE":
                    {
                        p++; if (CurIs("GLOBAL")) p++;
                        var st = new CursorStmt { Op = c.Up, Cursor = Cur.T }; p++;
                        if (Cur != null && Cur.K == TK.Semi) p++;
                        return st;
                    }
                case "FETCH":
                    {
                        var toks = TakeStatement("FETCH");
                        int i = 1;
                        while (i < toks.Count && (toks[i].Is("NEXT") || toks[i].Is("FROM") || toks[i].Is("GLOBAL"))) i++;
                        var st = new CursorStmt { Op = "FETCH", Cursor = toks[i].T };
                        for (i++; i < toks.Count; i++) if (toks[i].K == TK.Var) st.Into.Add(toks[i].T);
                        return st;
                    }
                case "END":
                    throw new ParseError("Incorrect syntax near the keyword 'END'.");
                case "ELSE":
                    throw new ParseError("Incorrect syntax near the keyword 'ELSE'.");
                case "WITH":
                    return new SqlStmt { Toks = TakeStatement("WITH") };
                default:
                    return new SqlStmt { Toks = TakeStatement(c.Up) };
            }
        }

        Stmt NextStatement()
        {
            while (Cur != null && Cur.K == TK.Semi) p++;
            var s = Statement();
            return s ?? new NoopStmt();
        }

        BlockStmt Block(string tag)
        {
            var b = new BlockStmt();
            while (true)
            {
                while (Cur != null && Cur.K == TK.Semi) p++;
                if (Cur == null) throw new ParseError("Incorrect syntax: missing END.");
                if (CurIs("END"))
                {
                    p++;
                    if (tag != null && CurIs(tag)) p++;
                    if (Cur != null && Cur.K == TK.Semi) p++;
                    return b;
                }
                var s = Statement();
                if (s != null) b.Body.Add(s);
            }
        }

        string ObjectName(ref int i)
        {
            string name = t[i].T; i++;
            while (At(i) != null && At(i).K == TK.Dot && At(i + 1) != null && At(i + 1).IsName) { name = t[i + 1].T; i += 2; }
            return name;
        }

        static List<List<Tok>> SplitTop(List<Tok> toks)
        {
            var res = new List<List<Tok>>(); var cur = new List<Tok>(); int d = 0;
            foreach (var k in toks)
            {
                if (k.K == TK.LParen) d++; else if (k.K == TK.RParen) d--;
                if (k.K == TK.Comma && d == 0) { res.Add(cur); cur = new List<Tok>(); continue; }
                if (d == 0 && k.Is("WITH")) break;
                cur.Add(k);
            }
            if (cur.Count > 0) res.Add(cur);
            return res;
        }

        Stmt Declare()
        {
            p++;
            var st = new DeclareStmt();
            while (true)
            {
                var it = new DeclareItem { Name = Cur.T };
                p++;
                if (it.Name[0] != '@')
                {
                    // DECLARE name CURSOR [options] FOR select
                    while (Cur != null && !CurIs("FOR")) p++;
                    p++;
                    int e = FindEnd(p, "CURSOR");
                    it.CursorQuery = Slice(p, e); p = e;
                    if (Cur != null && Cur.K == TK.Semi) p++;
                    it.Type = "CURSOR";
                    st.Items.Add(it);
                    return st;
                }
                if (CurIs("AS")) p++;
                int ts = p;
                if (CurIs("TABLE"))
                {
                    p++; int d = 0;
                    do { if (Cur.K == TK.LParen) d++; if (Cur.K == TK.RParen) d--; p++; } while (d > 0);
                    it.Type = "TABLE"; it.Init = Slice(ts + 1, p);
                }
                else
                {
                    p++;
                    if (Cur != null && Cur.K == TK.LParen) { while (Cur.K != TK.RParen) p++; p++; }
                    it.Type = string.Concat(Slice(ts, p).Select(x => x.T)).ToLowerInvariant();
                    if (Cur != null && Cur.K == TK.Op && Cur.T == "=")
                    {
                        p++;
                        int e = FindEnd(p, "EXPR");
                        int e2 = CommaEnd(p, e);
                        it.Init = Slice(p, e2); p = e2;
                    }
                }
                st.Items.Add(it);
                if (Cur != null && Cur.K == TK.Comma) { p++; continue; }
                if (Cur != null && Cur.K == TK.Semi) p++;
                return st;
            }
        }

        int CommaEnd(int from, int to)
        {
            int d = 0;
            for (int i = from; i < to; i++)
            {
                if (t[i].K == TK.LParen) d++; else if (t[i].K == TK.RParen) d--;
                else if (t[i].K == TK.Comma && d == 0) return i;
            }
            return to;
        }

        Stmt SetStmt()
        {
            p++;
            if (Cur != null && Cur.K == TK.Var)
            {
                var st = new SetVarStmt { Name = Cur.T };
                p++;
                st.Op = Cur.T; p++;
                int e = FindEnd(p, "EXPR");
                st.Expr = Slice(p, e); p = e;
                if (Cur != null && Cur.K == TK.Semi) p++;
                return st;
            }
            var toks = TakeStatement("SET");
            var opt = new SetOptionStmt { Option = toks.Count > 0 ? toks[0].T.ToUpperInvariant() : "" };
            opt.On = toks.Count > 0 && toks[toks.Count - 1].Is("ON");
            return opt;
        }

        Stmt SelectAssign(int firstItem)
        {
            var st = new SelectAssignStmt();
            int start = p;
            int end = FindEnd(p, "SELECT");
            var q = Slice(start, firstItem);
            int i = firstItem;
            // items: @v = expr, ... up to FROM/WHERE/... at depth 0
            while (i < end)
            {
                st.Vars.Add(t[i].T);
                i += 2;
                int d = 0, s = i;
                for (; i < end; i++)
                {
                    var k = t[i];
                    if (k.K == TK.LParen) d++; else if (k.K == TK.RParen) d--;
                    else if (d == 0 && (k.K == TK.Comma || k.Is("FROM") || k.Is("WHERE") || k.Is("ORDER") || k.Is("GROUP") || k.Is("HAVING") || k.Is("UNION"))) break;
                }
                if (st.Vars.Count > 1) q.Add(new Tok(TK.Comma, ",", 0, 0));
                q.AddRange(Slice(s, i));
                if (i < end && t[i].K == TK.Comma) { i++; continue; }
                break;
            }
            q.AddRange(Slice(i, end));
            st.Query = q;
            p = end;
            if (Cur != null && Cur.K == TK.Semi) p++;
            return st;
        }

        Stmt Exec()
        {
            p++;
            var st = new ExecStmt();
            if (Cur != null && Cur.K == TK.LParen)
            {
                int e = FindEnd(p + 1, "EXPR");
                st.Dynamic = Slice(p + 1, e); p = e + 1;
                if (Cur != null && Cur.K == TK.Semi) p++;
                return st;
            }
            if (Cur != null && Cur.K == TK.Var && At(p + 1) != null && At(p + 1).T == "=") { st.RetVar = Cur.T; p += 2; }
            if (Cur != null && Cur.K == TK.Var) { st.Dynamic = new List<Tok> { Cur }; p++; if (Cur != null && Cur.K == TK.Semi) p++; return st; }
            st.Proc = ObjectName(ref p);
            int end = FindEnd(p, "EXEC");
            int i = p;
            while (i < end)
            {
                var a = new ExecArg();
                if (t[i].K == TK.Var && i + 1 < end && t[i + 1].K == TK.Op && t[i + 1].T == "=") { a.Name = t[i].T; i += 2; }
                int e = CommaEnd(i, end);
                var ex = Slice(i, e);
                if (ex.Count > 0 && (ex[ex.Count - 1].Is("OUTPUT") || ex[ex.Count - 1].Is("OUT"))) { a.Output = true; ex.RemoveAt(ex.Count - 1); }
                a.Expr = ex;
                st.Args.Add(a);
                i = e < end ? e + 1 : e;
            }
            p = end;
            if (Cur != null && Cur.K == TK.Semi) p++;
            return st;
        }

        /// <summary>Parses "CREATE PROCEDURE name params AS body".</summary>
        public static ProcDef ParseProc(string source)
        {
            var ps = new Parser(source);
            ps.p = 2;
            var def = new ProcDef { Name = ps.ObjectName(ref ps.p) };
            if (ps.Cur != null && ps.Cur.K == TK.Semi) ps.p++;
            bool paren = ps.Cur != null && ps.Cur.K == TK.LParen;
            if (paren) ps.p++;
            while (ps.Cur != null && ps.Cur.K == TK.Var)
            {
                var pp = new ProcParam { Name = ps.Cur.T }; ps.p++;
                if (ps.CurIs("AS")) ps.p++;
                int ts = ps.p; ps.p++;
                if (ps.Cur != null && ps.Cur.K == TK.LParen) { while (ps.Cur.K != TK.RParen) ps.p++; ps.p++; }
                pp.Type = string.Concat(ps.Slice(ts, ps.p).Select(x => x.T)).ToLowerInvariant();
                while (ps.Cur != null && ps.Cur.K != TK.Comma && ps.Cur.K != TK.RParen && !ps.CurIs("AS") && !ps.CurIs("WITH"))
                {
                    if (ps.Cur.K == TK.Op && ps.Cur.T == "=")
                    {
                        ps.p++; int s = ps.p;
                        if (ps.Cur.K == TK.Op && ps.Cur.T == "-") ps.p++;
                        ps.p++;
                        pp.Default = ps.Slice(s, ps.p);
                        continue;
                    }
                    if (ps.CurIs("OUTPUT") || ps.CurIs("OUT")) pp.Output = true;
                    ps.p++;
                }
                def.Params.Add(pp);
                if (ps.Cur != null && ps.Cur.K == TK.Comma) ps.p++;
            }
            if (paren && ps.Cur != null && ps.Cur.K == TK.RParen) ps.p++;
            if (ps.CurIs("WITH")) { ps.p++; while (!ps.CurIs("AS")) ps.p++; }
            ps.Expect("AS");
            def.Body = new List<Stmt>();
            while (ps.p < ps.t.Count) { var s = ps.Statement(); if (s != null) def.Body.Add(s); }
            return def;
        }
    }
}
