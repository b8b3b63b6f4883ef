// Stand-in for DAO (Access/Jet data access), backed by SQLite: Jet SQL translation, Jet text rules and Jet value types.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace DAO
{
    static class JetSql
    {
        static readonly Regex Tok = new Regex(@"\s+|'(?:[^']|'')*'|""(?:[^""]|"""")*""|(?:\[[^\]]*\]|\w+)(?:\.(?:\[[^\]]*\]|\w+|\*))*|<>|<=|>=|.", RegexOptions.Singleline);

        static List<string> Split(string s) => Tok.Matches(s).Cast<Match>().Select(m => m.Value).ToList();
        static bool Ws(string t) => char.IsWhiteSpace(t[0]);
        static bool Is(string t, string w) => string.Equals(t, w, StringComparison.OrdinalIgnoreCase);
        static int Next(List<string> t, int i) { do i++; while (i < t.Count && Ws(t[i])); return i; }
        static int Prev(List<string> t, int i) { do i--; while (i >= 0 && Ws(t[i])); return i; }
        // The parenthesis matching t[i], searching forward (d = 1) or back (d = -1).
        static int Match(List<string> t, int i, int d) { for (int n = 0; ; i += d) { if (t[i] == "(") n += d; else if (t[i] == ")") n -= d; if (n == 0) return i; } }
        // The first token from i on, outside parentheses, that is one of the words w; -1 if none.
        static int Find(List<string> t, int i, params string[] w)
        {
            for (int n = 0; i < t.Count; i++)
                if (t[i] == "(") n++; else if (t[i] == ")") n--; else if (n == 0 && w.Any(x => Is(t[i], x))) return i;
            return -1;
        }

        // Jet SQL to SQLite: DELETE * FROM, UPDATE a JOIN b ... SET, True/False, &, ALTER TABLE ... ADD COLUMN text/Yes-No.
        // Like (with * ? # [..]) and case-insensitive text comparison are the connection's own like() and NOCASE.
        public static string Translate(string sql)
        {
            var t = Split(sql);
            for (int i = 0; i < t.Count; i++)
                if (Is(t[i], "TRUE")) t[i] = "-1";
                else if (Is(t[i], "FALSE")) t[i] = "0";
                else if (Is(t[i], "DELETE") && Next(t, i) < t.Count && t[Next(t, i)] == "*") t.RemoveRange(i + 1, Next(t, i) - i);
            t = Amp(t);
            int u = Next(t, -1);
            if (u >= t.Count) return sql;
            if (Is(t[u], "UPDATE"))
            {
                int set = Find(t, u, "SET");
                if (set > 0 && Find(t.GetRange(0, set), u, "JOIN") > 0)
                {
                    int w = Find(t, set, "WHERE");
                    string tab = t[Next(t, u)];
                    var sets = t.GetRange(set + 1, (w < 0 ? t.Count : w) - set - 1);
                    for (int k = 0; k < sets.Count; k++)
                    {
                        int p = Prev(sets, k), q = Next(sets, k);
                        if (!Ws(sets[k]) && q < sets.Count && sets[q] == "=" && (p < 0 || sets[p] == ","))
                            sets[k] = Regex.Replace(sets[k], @"^(?:(?:\[[^\]]*\]|\w+)\.)+", "");
                    }
                    return "UPDATE " + tab + " SET" + string.Concat(sets) + " WHERE rowid IN (SELECT " + tab + ".rowid FROM" +
                        string.Concat(t.GetRange(u + 1, set - u - 1)) + (w < 0 ? "" : " WHERE" + string.Concat(t.GetRange(w + 1, t.Count - w - 1))) + ")";
                }
            }
            var s = string.Concat(t);
            if (Is(t[u], "ALTER"))
            {
                var w = t.Where(x => !Ws(x)).ToList();
                int k = w.Count > 4 && Is(w[4], "COLUMN") ? 6 : 5;
                if (k < w.Count)
                {
                    if (Regex.IsMatch(w[k], "^(TEXT|CHAR|VARCHAR|MEMO|LONGTEXT)$", RegexOptions.IgnoreCase)) s += " COLLATE NOCASE";
                    else if (Regex.IsMatch(w[k], "^(YESNO|BIT)$", RegexOptions.IgnoreCase)) s += " NOT NULL DEFAULT 0";
                }
            }
            return s;
        }

        // a & b becomes jetcat(a, b): operands are names, literals, function calls or parenthesised expressions.
        static List<string> Amp(List<string> t)
        {
            for (int i; (i = t.IndexOf("&")) >= 0;)
            {
                int l = Prev(t, i), r = Next(t, i), a = l, b = r;
                if (t[a] == ")") { a = Match(t, a, -1); if (a > 0 && char.IsLetter(t[a - 1][0])) a--; }
                if (t[r] == "(") b = Match(t, r, 1);
                else if (r + 1 < t.Count && t[r + 1] == "(" && char.IsLetter(t[r][0])) b = Match(t, r + 1, 1);
                var s = "jetcat(" + string.Concat(Amp(t.GetRange(a, l - a + 1))) + "," + string.Concat(Amp(t.GetRange(r, b - r + 1))) + ")";
                t.RemoveRange(a, b - a + 1);
                t.Insert(a, s);
            }
            return t;
        }

        // A recordset's SELECT: a table name becomes SELECT * FROM it; a query on one table gets its rowid as column 0
        // (__rid) and gives that table as the one the dynaset updates.
        public static string Select(string src, out string table)
        {
            table = null;
            if (!Regex.IsMatch(src, @"^\s*SELECT\b", RegexOptions.IgnoreCase)) src = "SELECT * FROM [" + src.Trim().Trim('[', ']') + "]";
            var t = Split(Translate(src));
            int i = Next(t, -1), f = Find(t, i + 1, "FROM");
            if (f < 0 || Is(t[Next(t, i)], "DISTINCT")) return string.Concat(t);
            int n = Next(t, f), e = Next(t, n);
            if (n < t.Count && t[n] != "(" && (e >= t.Count || Is(t[e], "WHERE") || Is(t[e], "ORDER") || t[e] == ";"))
            {
                table = t[n].Trim('[', ']');
                t.Insert(i + 1, " rowid AS __rid,");
            }
            return string.Concat(t);
        }
    }

    static class Jet
    {
        public static short TypeOf(string decl)
        {
            var d = Regex.Replace(decl ?? "", @"\(.*", "").Trim().ToUpperInvariant();
            switch (d)
            {
                case "": return 0;
                case "YESNO": case "BIT": case "BOOLEAN": case "LOGICAL": return (short)DataTypeEnum.dbBoolean;
                case "BYTE": return (short)DataTypeEnum.dbByte;
                case "SHORT": case "SMALLINT": return (short)DataTypeEnum.dbInteger;
                case "INTEGER": case "INT": case "LONG": case "COUNTER": case "AUTOINCREMENT": return (short)DataTypeEnum.dbLong;
                case "CURRENCY": case "MONEY": return (short)DataTypeEnum.dbCurrency;
                case "SINGLE": return (short)DataTypeEnum.dbSingle;
                // REAL gives Double here, while Jet SQL takes REAL as a synonym of SINGLE, a
                // 4-byte Single.
                case "DOUBLE": case "FLOAT": case "REAL": case "NUMBER": return (short)DataTypeEnum.dbDouble;
                case "DATETIME": case "DATE": case "TIME": return (short)DataTypeEnum.dbDate;
                case "BLOB": case "LONGBINARY": case "IMAGE": return (short)DataTypeEnum.dbLongBinary;
                case "MEMO": case "LONGTEXT": return (short)DataTypeEnum.dbMemo;
                default: return (short)DataTypeEnum.dbText;
            }
        }

        // The Jet type of an expression column, from a value of it.
        public static short TypeOfValue(object v) =>
            (short)(v is long l ? (l >= int.MinValue && l <= int.MaxValue ? DataTypeEnum.dbLong : DataTypeEnum.dbDouble)
            : v is double ? DataTypeEnum.dbDouble : v is byte[] ? DataTypeEnum.dbLongBinary : v is bool ? DataTypeEnum.dbBoolean
            : v is DateTime ? DataTypeEnum.dbDate : DataTypeEnum.dbText);

        // A value as Jet gives it for a field of type t (Yes/No is never Null).
        public static object ToJet(object v, short t)
        {
            if (v == null || v is DBNull) return t == (short)DataTypeEnum.dbBoolean ? (object)false : DBNull.Value;
            switch ((DataTypeEnum)t)
            {
                case DataTypeEnum.dbBoolean: return v is string s && double.TryParse(s, out var d) ? d != 0 : Convert.ToBoolean(v);
                case DataTypeEnum.dbByte: return Convert.ToByte(v);
                case DataTypeEnum.dbInteger: return Convert.ToInt16(v);
                case DataTypeEnum.dbLong: return Convert.ToInt32(v);
                case DataTypeEnum.dbCurrency: return Convert.ToDecimal(v);
                case DataTypeEnum.dbSingle: return Convert.ToSingle(v);
                case DataTypeEnum.dbDouble: return Convert.ToDouble(v);
                case DataTypeEnum.dbDate: return Convert.ToDateTime(v);
                case DataTypeEnum.dbText: case DataTypeEnum.dbMemo: return v is byte[] ? v : Convert.ToString(v);
                default: return v;
            }
        }

        // A value as stored in SQLite: Yes/No as -1/0, dates as ISO text.
        public static object ToDb(object v) =>
            v is bool b ? (b ? -1L : 0L) : v is DateTime dt ? dt.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            : v is Enum ? Convert.ToInt64(v) : v is decimal || v is float ? Convert.ToDouble(v) : v ?? DBNull.Value;
    }

    // Jet compares text case-insensitively (Vietnamese included); text columns are declared COLLATE NOCASE.
    [SqliteFunction(Name = "NOCASE", FuncType = FunctionType.Collation)]
    class JetNoCase : SqliteFunction
    {
        public override int Compare(string a, string b) => string.Compare(a, b, CultureInfo.InvariantCulture, CompareOptions.IgnoreCase);
    }

    // Jet Like: * any text, ? one character, # one digit, [..] / [!..] a character list; case-insensitive.
    [SqliteFunction(Name = "like", Arguments = 2, FuncType = FunctionType.Scalar)]
    class JetLike : SqliteFunction
    {
        static readonly Dictionary<string, Regex> Cache = new Dictionary<string, Regex>();

        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull || a[1] is DBNull) return DBNull.Value;
            var p = Convert.ToString(a[0], CultureInfo.InvariantCulture);
            if (!Cache.TryGetValue(p, out var re))
            {
                var sb = new StringBuilder("^");
                for (int i = 0; i < p.Length; i++)
                {
                    char c = p[i];
                    int j = c == '[' ? p.IndexOf(']', i + 1) : -1;
                    if (c == '*') sb.Append(".*");
                    else if (c == '?') sb.Append('.');
                    else if (c == '#') sb.Append("[0-9]");
                    else if (j > i) { var set = p.Substring(i + 1, j - i - 1); sb.Append('[').Append(set.StartsWith("!") ? "^" + set.Substring(1) : set).Append(']'); i = j; }
                    else sb.Append(Regex.Escape(c.ToString()));
                }
                Cache[p] = re = new Regex(sb.Append('$').ToString(), RegexOptions.IgnoreCase | RegexOptions.CultureInvariant | RegexOptions.Singleline);
            }
            return re.IsMatch(Convert.ToString(a[1])) ? 1L : 0L;
        }
    }

    // Jet's & : Null counts as "", and the result is Null only when both sides are.
    [SqliteFunction(Name = "jetcat", Arguments = 2, FuncType = FunctionType.Scalar)]
    class JetCat : SqliteFunction
    {
        public override object Invoke(object[] a) => a[0] is DBNull && a[1] is DBNull ? (object)DBNull.Value : Convert.ToString(a[0]) + Convert.ToString(a[1]);
    }
}
