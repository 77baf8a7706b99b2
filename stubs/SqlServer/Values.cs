// Part of the SQL Server stand-in (see Program.cs): value conversions between SQLite storage,
// T-SQL types and the column types sent to the client.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace TdsServer
{
    internal enum ColKind { TinyInt, SmallInt, Int, BigInt, Bit, Real, Float, Money, Decimal, DateTime, Guid, NVarChar, VarBinary }

    internal sealed class Column
    {
        public string Name; public ColKind Kind; public byte Scale;
        public Column(string name, ColKind kind, byte scale = 0) { Name = name; Kind = kind; Scale = scale; }
    }

    internal sealed class ResultSet
    {
        public List<Column> Cols = new List<Column>();
        public List<object[]> Rows = new List<object[]>();
    }

    internal static class Values
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly string[] DateFormats = {
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.FFF", "MM/dd/yyyy", "M/d/yyyy", "M/d/yyyy h:mm:ss tt", "M/d/yyyy H:mm:ss" };

        public static string ToText(object v)
        {
            if (v == null || v is DBNull) return null;
            if (v is DateTime) return ((DateTime)v).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
            if (v is Guid) return ((Guid)v).ToString("D").ToUpperInvariant();
            if (v is bool) return (bool)v ? "1" : "0";
            if (v is double) return ((double)v).ToString("R", Inv);
            if (v is byte[]) return Encoding.UTF8.GetString((byte[])v);
            return Convert.ToString(v, Inv);
        }

        public static bool TryDate(object v, out DateTime d)
        {
            d = default(DateTime);
            if (v == null) return false;
            if (v is DateTime) { d = (DateTime)v; return true; }
            if (v is long || v is double) { d = new DateTime(1900, 1, 1).AddDays(Convert.ToDouble(v)); return true; }
            var s = ToText(v).Trim();
            return DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, out d) || DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, out d);
        }

        public static DateTime ToDate(object v)
        {
            DateTime d;
            if (TryDate(v, out d)) return d;
            throw new TsqlError(241, 16, "Conversion failed when converting date and/or time from character string.");
        }

        public static long ToLong(object v)
        {
            if (v is long) return (long)v;
            if (v is bool) return (bool)v ? 1 : 0;
            if (v is double) return (long)(double)v;
            if (v is decimal) return (long)(decimal)v;
            if (v is string)
            {
                long l; double d; var s = ((string)v).Trim();
                if (long.TryParse(s, NumberStyles.Integer, Inv, out l)) return l;
                if (double.TryParse(s, NumberStyles.Float, Inv, out d)) return (long)d;
                if (s.Equals("true", StringComparison.OrdinalIgnoreCase)) return 1;
                if (s.Equals("false", StringComparison.OrdinalIgnoreCase)) return 0;
                throw new TsqlError(245, 16, "Conversion failed when converting the nvarchar value '" + s + "' to data type int.");
            }
            return Convert.ToInt64(v, Inv);
        }

        public static double ToDouble(object v)
        {
            if (v is string) { double d; if (double.TryParse(((string)v).Trim(), NumberStyles.Float, Inv, out d)) return d; throw new TsqlError(8114, 16, "Error converting data type nvarchar to float."); }
            if (v is bool) return (bool)v ? 1 : 0;
            return Convert.ToDouble(v, Inv);
        }

        public static decimal ToDecimal(object v)
        {
            if (v is double) return (decimal)(double)v;
            if (v is string) { decimal d; if (decimal.TryParse(((string)v).Trim(), NumberStyles.Float, Inv, out d)) return d; throw new TsqlError(8114, 16, "Error converting data type nvarchar to numeric."); }
            if (v is bool) return (bool)v ? 1 : 0;
            return Convert.ToDecimal(v, Inv);
        }

        public static Guid ToGuid(object v)
        {
            if (v is Guid) return (Guid)v;
            if (v is byte[] && ((byte[])v).Length == 16) return new Guid((byte[])v);
            Guid g;
            if (Guid.TryParse(ToText(v), out g)) return g;
            throw new TsqlError(8169, 16, "Conversion failed when converting from a character string to uniqueidentifier.");
        }

        public static byte[] ToBytes(object v)
        {
            if (v is byte[]) return (byte[])v;
            if (v is Guid) return ((Guid)v).ToByteArray();
            return Encoding.UTF8.GetBytes(ToText(v));
        }

        /// <summary>Column kind for a declared T-SQL/SQLite type name, or null.</summary>
        public static ColKind? KindOf(string decl, out byte scale)
        {
            scale = 0;
            if (string.IsNullOrEmpty(decl)) return null;
            var s = decl.ToLowerInvariant();
            var b = Translator.BaseType(s);
            switch (b)
            {
                case "int": case "integer": return ColKind.Int;
                case "bigint": return ColKind.BigInt;
                case "smallint": return ColKind.SmallInt;
                case "tinyint": return ColKind.TinyInt;
                case "bit": case "boolean": return ColKind.Bit;
                case "real": return ColKind.Real;
                case "float": case "double": return ColKind.Float;
                case "money": case "smallmoney": scale = 4; return ColKind.Money;
                case "decimal": case "numeric":
                    {
                        int i = s.IndexOf(',');
                        if (i > 0) { byte.TryParse(s.Substring(i + 1).TrimEnd(')', ' '), out scale); }
                        return ColKind.Decimal;
                    }
                case "datetime": case "smalldatetime": case "date": case "datetime2": case "datetimeoffset": return ColKind.DateTime;
                case "uniqueidentifier": return ColKind.Guid;
                case "char": case "varchar": case "nchar": case "nvarchar": case "text": case "ntext": case "xml": case "sysname": case "sql_variant": return ColKind.NVarChar;
                case "binary": case "varbinary": case "image": case "blob": case "rowversion": case "timestamp": return ColKind.VarBinary;
            }
            return null;
        }

        public static bool LooksLikeDate(string s)
        {
            return s.Length >= 19 && s.Length <= 27 && s[4] == '-' && s[7] == '-' && s[10] == ' ' && s[13] == ':' && char.IsDigit(s[0]) && char.IsDigit(s[18]);
        }

        /// <summary>Converts a stored value to the .NET value sent for a column kind.</summary>
        public static object ToKind(object v, ColKind k)
        {
            if (v == null || v is DBNull) return null;
            switch (k)
            {
                case ColKind.TinyInt: case ColKind.SmallInt: case ColKind.Int: case ColKind.BigInt: return ToLong(v);
                case ColKind.Bit: return ToLong(v) != 0;
                case ColKind.Float: case ColKind.Real: return ToDouble(v);
                case ColKind.Money: case ColKind.Decimal: return ToDecimal(v);
                case ColKind.DateTime: return ToDate(v);
                case ColKind.Guid: return ToGuid(v);
                case ColKind.VarBinary: return ToBytes(v);
                default: return ToText(v);
            }
        }

        /// <summary>Coerces a value to a T-SQL variable type.</summary>
        public static object ToVarType(object v, string type)
        {
            if (v == null || v is DBNull) return null;
            if (type == null) return v;
            byte sc;
            var k = KindOf(type, out sc);
            if (k == null) return v;
            var r = ToKind(v, k.Value);
            if (k == ColKind.Bit) return (bool)r ? 1L : 0L;
            if (k == ColKind.NVarChar)
            {
                var s = (string)r;
                int open = type.IndexOf('('); int len;
                if (open > 0 && int.TryParse(type.Substring(open + 1).TrimEnd(')'), out len) && s.Length > len) s = s.Substring(0, len);
                return s;
            }
            return r;
        }

        public static ResultSet Build(RawResult raw)
        {
            var rs = new ResultSet();
            int n = raw.Names.Length;
            var kinds = new ColKind[n];
            for (int c = 0; c < n; c++)
            {
                byte scale;
                var k = KindOf(raw.DeclTypes[c], out scale);
                if (k == null)
                {
                    bool anyLong = false, anyDouble = false, anyText = false, anyBlob = false, allDates = true, any = false;
                    foreach (var row in raw.Rows)
                    {
                        var v = row[c]; if (v == null) continue; any = true;
                        if (v is long) anyLong = true; else if (v is double) anyDouble = true;
                        else if (v is string) { anyText = true; if (!LooksLikeDate((string)v)) allDates = false; }
                        else anyBlob = true;
                        if (!(v is string)) allDates = false;
                    }
                    if (!any) k = ColKind.Int;
                    else if (anyText) k = allDates ? ColKind.DateTime : ColKind.NVarChar;
                    else if (anyBlob) k = ColKind.VarBinary;
                    else if (anyDouble) k = ColKind.Float;
                    else k = ColKind.Int;
                }
                if (k == ColKind.Int || k == ColKind.SmallInt || k == ColKind.TinyInt)
                    foreach (var row in raw.Rows)
                    {
                        if (row[c] is long && ((long)row[c] > int.MaxValue || (long)row[c] < int.MinValue)) { k = ColKind.BigInt; break; }
                        if (row[c] is double) { k = ColKind.Float; break; }
                    }
                kinds[c] = k.Value;
                var name = raw.Names[c] ?? "";
                if (name.Length > 0 && !(char.IsLetter(name[0]) || name[0] == '_') || name.IndexOfAny(new[] { '(', ' ', '\'', '@' }) >= 0) name = "";
                rs.Cols.Add(new Column(name, k.Value, k == ColKind.Money ? (byte)4 : scale));
            }
            foreach (var row in raw.Rows)
            {
                var o = new object[n];
                for (int c = 0; c < n; c++) o[c] = ToKind(row[c], kinds[c]);
                rs.Rows.Add(o);
            }
            return rs;
        }
    }
}
