// Part of the SQL Server stand-in (see Program.cs): T-SQL built-in functions that SQLite lacks,
// registered on each SQLite connection.
using System;
using System.Globalization;
using System.Linq;

namespace TdsServer
{
    internal static class Functions
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;

        static string Date(DateTime d) { return Values.ToText(d); }

        public static void Register(SqliteDb db)
        {
            db.CreateFunction("getdate", 0, a => Date(DateTime.Now));
            db.CreateFunction("getutcdate", 0, a => Date(DateTime.UtcNow));
            db.CreateFunction("newid", 0, a => Guid.NewGuid().ToString("D").ToUpperInvariant());
            db.CreateFunction("__todate", 1, a => a[0] == null ? null : (object)Date(Values.ToDate(a[0])));
            // CAST(x AS date): the day, without its time.
            db.CreateFunction("__todateonly", 1, a => a[0] == null ? null : (object)Date(Values.ToDate(a[0]).Date));
            db.CreateFunction("__len", 1, a => a[0] == null ? null : (object)(long)Values.ToText(a[0]).TrimEnd(' ').Length);
            db.CreateFunction("__left", 2, a => a[0] == null || a[1] == null ? null : Left(Values.ToText(a[0]), (int)Values.ToLong(a[1])));
            db.CreateFunction("__right", 2, a =>
            {
                if (a[0] == null || a[1] == null) return null;
                var s = Values.ToText(a[0]); int n = (int)Math.Max(0, Values.ToLong(a[1]));
                return n >= s.Length ? s : s.Substring(s.Length - n);
            });
            Func<object[], object> charindex = a =>
            {
                if (a[0] == null || a[1] == null) return null;
                int start = a.Length > 2 && a[2] != null ? Math.Max(1, (int)Values.ToLong(a[2])) : 1;
                var s = Values.ToText(a[1]);
                if (start > s.Length) return 0L;
                return (long)(s.IndexOf(Values.ToText(a[0]), start - 1, StringComparison.OrdinalIgnoreCase) + 1);
            };
            db.CreateFunction("charindex", 2, charindex);
            db.CreateFunction("charindex", 3, charindex);
            db.CreateFunction("__ceiling", 1, a => a[0] == null ? null : (object)Math.Ceiling(Values.ToDouble(a[0])));
            db.CreateFunction("__replicate", 2, a => a[0] == null ? null : string.Concat(Enumerable.Repeat(Values.ToText(a[0]), (int)Math.Max(0, Values.ToLong(a[1])))));
            db.CreateFunction("__space", 1, a => new string(' ', (int)Math.Max(0, Values.ToLong(a[0]))));
            db.CreateFunction("__isnumeric", 1, a => { double d; return a[0] != null && double.TryParse(Values.ToText(a[0]), NumberStyles.Any, Inv, out d) ? 1L : 0L; });
            Func<object[], object> str = a =>
            {
                if (a[0] == null) return null;
                int len = a.Length > 1 ? (int)Values.ToLong(a[1]) : 10, dec = a.Length > 2 ? (int)Values.ToLong(a[2]) : 0;
                var s = Math.Round(Values.ToDouble(a[0]), dec).ToString("F" + dec, Inv);
                return s.Length > len ? new string('*', len) : s.PadLeft(len);
            };
            db.CreateFunction("__str", 1, str); db.CreateFunction("__str", 2, str); db.CreateFunction("__str", 3, str);
            db.CreateFunction("year", 1, a => a[0] == null ? null : (object)(long)Values.ToDate(a[0]).Year);
            db.CreateFunction("month", 1, a => a[0] == null ? null : (object)(long)Values.ToDate(a[0]).Month);
            db.CreateFunction("day", 1, a => a[0] == null ? null : (object)(long)Values.ToDate(a[0]).Day);
            db.CreateFunction("__dateadd", 3, a =>
            {
                if (a[1] == null || a[2] == null) return null;
                var d = Values.ToDate(a[2]); var n = Values.ToDouble(a[1]);
                switch (Part((string)a[0]))
                {
                    case "year": return Date(d.AddYears((int)n));
                    case "quarter": return Date(d.AddMonths(3 * (int)n));
                    case "month": return Date(d.AddMonths((int)n));
                    case "week": return Date(d.AddDays(7 * (int)n));
                    case "hour": return Date(d.AddHours((int)n));
                    case "minute": return Date(d.AddMinutes((int)n));
                    case "second": return Date(d.AddSeconds((int)n));
                    case "millisecond": return Date(d.AddMilliseconds((int)n));
                    default: return Date(d.AddDays((int)n));
                }
            });
            db.CreateFunction("__datediff", 3, a =>
            {
                if (a[1] == null || a[2] == null) return null;
                var x = Values.ToDate(a[1]); var y = Values.ToDate(a[2]);
                switch (Part((string)a[0]))
                {
                    case "year": return (long)(y.Year - x.Year);
                    case "quarter": return (long)((y.Year - x.Year) * 4 + (y.Month - 1) / 3 - (x.Month - 1) / 3);
                    case "month": return (long)((y.Year - x.Year) * 12 + y.Month - x.Month);
                    case "week": return (long)Math.Floor((y.Date - x.Date).TotalDays / 7);
                    case "hour": return (long)Math.Floor((y - x).TotalHours);
                    case "minute": return (long)Math.Floor((y - x).TotalMinutes);
                    case "second": return (long)Math.Floor((y - x).TotalSeconds);
                    case "millisecond": return (long)(y - x).TotalMilliseconds;
                    default: return (long)(y.Date - x.Date).TotalDays;
                }
            });
            Func<object[], object> datepart = a =>
            {
                if (a[1] == null) return null;
                var d = Values.ToDate(a[1]);
                switch (Part((string)a[0]))
                {
                    case "year": return (long)d.Year;
                    case "quarter": return (long)((d.Month - 1) / 3 + 1);
                    case "month": return (long)d.Month;
                    case "dayofyear": return (long)d.DayOfYear;
                    case "week": return (long)Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday);
                    case "weekday": return (long)d.DayOfWeek + 1;
                    case "hour": return (long)d.Hour;
                    case "minute": return (long)d.Minute;
                    case "second": return (long)d.Second;
                    case "millisecond": return (long)d.Millisecond;
                    default: return (long)d.Day;
                }
            };
            db.CreateFunction("__datepart", 2, datepart);
            db.CreateFunction("__datename", 2, a =>
            {
                if (a[1] == null) return null;
                var d = Values.ToDate(a[1]);
                var p = Part((string)a[0]);
                if (p == "month") return d.ToString("MMMM", Inv);
                if (p == "weekday") return d.ToString("dddd", Inv);
                return Values.ToText(datepart(a));
            });
            db.CreateFunction("serverproperty", 1, a =>
            {
                switch ((Values.ToText(a[0]) ?? "").ToLowerInvariant())
                {
                    case "productversion": return Program.ProductVersion;
                    case "productlevel": return "RTM";
                    case "edition": return "Express Edition";
                    case "engineedition": return 4L;
                    case "machinename": case "servername": return Environment.MachineName;
                    case "instancename": return null;
                    case "collation": return "SQL_Latin1_General_CP1_CI_AS";
                    case "isintegratedsecurityonly": return 0L;
                    default: return null;
                }
            });
            db.CreateFunction("__xml_value", 3, a =>
            {
                var n = XmlSelect(a[0], a[1]);
                if (n == null) return null;
                var v = Values.ToVarType(n.InnerText, Values.ToText(a[2]));
                return v is DateTime || v is Guid || v is decimal ? Values.ToText(v) : v;
            });
            db.CreateFunction("__xml_exist", 2, a => XmlSelect(a[0], a[1]) == null ? 0L : 1L);
            db.CreateFunction("stuff", 4, a =>
            {
                if (a[0] == null || a[1] == null || a[2] == null) return null;
                var str = Values.ToText(a[0]); int st = (int)Values.ToLong(a[1]) - 1, n = (int)Values.ToLong(a[2]);
                if (st < 0 || st > str.Length) return null;
                return str.Substring(0, st) + (Values.ToText(a[3]) ?? "") + str.Substring(Math.Min(str.Length, st + n));
            });
            // T-SQL LIKE: case-insensitive beyond ASCII, with [abc] / [^abc] character sets.
            db.CreateFunction("like", 2, a => a[0] == null || a[1] == null ? null : (object)(LikeRegex(Values.ToText(a[0]), null).IsMatch(Values.ToText(a[1])) ? 1L : 0L));
            db.CreateFunction("like", 3, a => a[0] == null || a[1] == null ? null : (object)(LikeRegex(Values.ToText(a[0]), Values.ToText(a[2])).IsMatch(Values.ToText(a[1])) ? 1L : 0L));
            db.CreateFunction("upper", 1, a => a[0] == null ? null : Values.ToText(a[0]).ToUpperInvariant());
            db.CreateFunction("lower", 1, a => a[0] == null ? null : Values.ToText(a[0]).ToLowerInvariant());
            db.CreateFunction("user_name", 0, a => "dbo");
            db.CreateFunction("suser_sname", 0, a => "sa");
            db.CreateFunction("system_user", 0, a => "sa");
            db.CreateFunction("host_name", 0, a => Environment.MachineName);
            db.CreateFunction("app_name", 0, a => "");
            db.CreateFunction("ident_current", 1, a =>
            {
                int c;
                var r = db.Execute("SELECT seq FROM sqlite_sequence WHERE name = @n COLLATE NOCASE", n => Values.ToText(a[0]), out c);
                if (r != null && r.Rows.Count > 0) return r.Rows[0][0];
                r = db.Execute("SELECT 1 FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", n => Values.ToText(a[0]), out c);
                return r != null && r.Rows.Count > 0 ? (object)1L : null;
            });
            Func<object[], object> objectId = a =>
            {
                int c;
                var name = Values.ToText(a[0]) ?? "";
                name = name.Split('.').Last().Trim('[', ']');
                var r = db.Execute("SELECT rowid FROM sqlite_master WHERE name = @n COLLATE NOCASE UNION ALL SELECT -rowid FROM __procedures WHERE name = @n UNION ALL SELECT 1000000 + rowid FROM sqlite_temp_master WHERE name = @n", n => name, out c);
                if (r == null || r.Rows.Count == 0) return null;
                return r.Rows[0][0];
            };
            db.CreateFunction("object_id", 1, objectId);
            db.CreateFunction("object_id", 2, objectId);
        }

        static System.Xml.XmlNode XmlSelect(object xml, object xpath)
        {
            if (xml == null || xpath == null) return null;
            var doc = new System.Xml.XmlDocument();
            try { doc.LoadXml(Values.ToText(xml)); } catch (System.Xml.XmlException) { return null; }
            return doc.SelectSingleNode(Values.ToText(xpath));
        }

        static readonly System.Collections.Concurrent.ConcurrentDictionary<string, System.Text.RegularExpressions.Regex> likeCache =
            new System.Collections.Concurrent.ConcurrentDictionary<string, System.Text.RegularExpressions.Regex>();

        static System.Text.RegularExpressions.Regex LikeRegex(string pattern, string escape)
        {
            return likeCache.GetOrAdd(pattern + "\0" + escape, k =>
            {
                var sb = new System.Text.StringBuilder("^");
                for (int i = 0; i < pattern.Length; i++)
                {
                    char ch = pattern[i];
                    if (escape != null && escape.Length > 0 && ch == escape[0] && i + 1 < pattern.Length) { sb.Append(System.Text.RegularExpressions.Regex.Escape(pattern[++i].ToString())); continue; }
                    if (ch == '%') sb.Append(".*");
                    else if (ch == '_') sb.Append('.');
                    else if (ch == '[' && pattern.IndexOf(']', i + 1) > i + 1)
                    {
                        int e = pattern.IndexOf(']', i + 1);
                        var set = pattern.Substring(i + 1, e - i - 1);
                        bool neg = set.StartsWith("^");
                        if (neg) set = set.Substring(1);
                        sb.Append(neg ? "[^" : "[").Append(set.Replace("\\", "\\\\")).Append(']');
                        i = e;
                    }
                    else sb.Append(System.Text.RegularExpressions.Regex.Escape(ch.ToString()));
                }
                sb.Append('$');
                return new System.Text.RegularExpressions.Regex(sb.ToString(), System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.CultureInvariant);
            });
        }

        static string Left(string s, int n) { return n >= s.Length ? s : s.Substring(0, Math.Max(0, n)); }

        static string Part(string p)
        {
            switch (p.ToLowerInvariant())
            {
                case "yy": case "yyyy": case "year": return "year";
                case "qq": case "q": case "quarter": return "quarter";
                case "mm": case "m": case "month": return "month";
                case "dy": case "y": case "dayofyear": return "dayofyear";
                case "wk": case "ww": case "week": return "week";
                case "dw": case "weekday": return "weekday";
                case "hh": case "hour": return "hour";
                case "mi": case "n": case "minute": return "minute";
                case "ss": case "s": case "second": return "second";
                case "ms": case "millisecond": return "millisecond";
                default: return "day";
            }
        }
    }
}
