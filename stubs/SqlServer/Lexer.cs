// Part of the SQL Server stand-in (see Program.cs): tokens of T-SQL text.
using System;
using System.Collections.Generic;
using System.Text;

namespace TdsServer
{
    internal enum TK { Word, Quoted, Str, Num, Var, Op, LParen, RParen, Comma, Semi, Dot, Hex }

    internal sealed class Tok
    {
        public TK K;
        public string T;      // text: identifier, unescaped string, number, operator
        public int Pos, End;  // span in the source text
        public Tok(TK k, string t, int pos, int end) { K = k; T = t; Pos = pos; End = end; }
        public string Up { get { return K == TK.Word ? T.ToUpperInvariant() : null; } }
        public bool Is(string word) { return K == TK.Word && string.Equals(T, word, StringComparison.OrdinalIgnoreCase); }
        public bool IsName { get { return K == TK.Word || K == TK.Quoted; } }
        public override string ToString() { return K + ":" + T; }
    }

    internal static class Lexer
    {
        public static List<Tok> Lex(string s)
        {
            var list = new List<Tok>();
            int i = 0, n = s.Length;
            while (i < n)
            {
                char c = s[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < n && s[i + 1] == '*')
                {
                    int depth = 0;
                    while (i < n)
                    {
                        if (s[i] == '/' && i + 1 < n && s[i + 1] == '*') { depth++; i += 2; }
                        else if (s[i] == '*' && i + 1 < n && s[i + 1] == '/') { depth--; i += 2; if (depth == 0) break; }
                        else i++;
                    }
                    continue;
                }
                int start = i;
                if ((c == 'N' || c == 'n') && i + 1 < n && s[i + 1] == '\'') { i++; c = '\''; }
                if (c == '\'')
                {
                    var sb = new StringBuilder(); i++;
                    while (i < n)
                    {
                        if (s[i] == '\'') { if (i + 1 < n && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    list.Add(new Tok(TK.Str, sb.ToString(), start, i)); continue;
                }
                if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"';
                    var sb = new StringBuilder(); i++;
                    while (i < n)
                    {
                        if (s[i] == close) { if (i + 1 < n && s[i + 1] == close) { sb.Append(close); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    list.Add(new Tok(TK.Quoted, sb.ToString(), start, i)); continue;
                }
                if (c == '0' && i + 1 < n && (s[i + 1] == 'x' || s[i + 1] == 'X'))
                {
                    i += 2; while (i < n && Uri.IsHexDigit(s[i])) i++;
                    list.Add(new Tok(TK.Hex, s.Substring(start + 2, i - start - 2), start, i)); continue;
                }
                if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
                {
                    while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || ((s[i + 1] == '-' || s[i + 1] == '+') && i + 2 < n && char.IsDigit(s[i + 2]))))
                    { i += 2; while (i < n && char.IsDigit(s[i])) i++; }
                    list.Add(new Tok(TK.Num, s.Substring(start, i - start), start, i)); continue;
                }
                if (c == '@')
                {
                    i++; while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$')) i++;
                    list.Add(new Tok(TK.Var, s.Substring(start, i - start), start, i)); continue;
                }
                if (char.IsLetter(c) || c == '_' || c == '#')
                {
                    while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '#' || s[i] == '$' || s[i] == '@')) i++;
                    list.Add(new Tok(TK.Word, s.Substring(start, i - start), start, i)); continue;
                }
                switch (c)
                {
                    case '(': list.Add(new Tok(TK.LParen, "(", i, i + 1)); i++; continue;
                    case ')': list.Add(new Tok(TK.RParen, ")", i, i + 1)); i++; continue;
                    case ',': list.Add(new Tok(TK.Comma, ",", i, i + 1)); i++; continue;
                    case ';': list.Add(new Tok(TK.Semi, ";", i, i + 1)); i++; continue;
                    case '.': list.Add(new Tok(TK.Dot, ".", i, i + 1)); i++; continue;
                }
                string two = i + 1 < n ? s.Substring(i, 2) : null;
                if (two != null && Array.IndexOf(new[] { "<=", ">=", "<>", "!=", "!<", "!>", "+=", "-=", "*=", "/=", "||", "%=", "&=", "|=" }, two) >= 0)
                { list.Add(new Tok(TK.Op, two, i, i + 2)); i += 2; continue; }
                list.Add(new Tok(TK.Op, c.ToString(), i, i + 1)); i++;
            }
            return list;
        }

        /// <summary>Splits a script at lines holding only GO.</summary>
        public static List<string> SplitGo(string script)
        {
            var batches = new List<string>();
            var sb = new StringBuilder();
            foreach (var raw in script.Replace("\r\n", "\n").Split('\n'))
            {
                var t = raw.Trim();
                if (t.Equals("GO", StringComparison.OrdinalIgnoreCase) || t.StartsWith("GO ", StringComparison.OrdinalIgnoreCase) && t.Substring(3).Trim().Length > 0 && char.IsDigit(t.Substring(3).Trim()[0]))
                { if (sb.ToString().Trim().Length > 0) batches.Add(sb.ToString()); sb.Clear(); }
                else sb.Append(raw).Append('\n');
            }
            if (sb.ToString().Trim().Length > 0) batches.Add(sb.ToString());
            return batches;
        }
    }
}
