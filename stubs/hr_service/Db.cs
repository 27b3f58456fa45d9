// Stand-in for the maker's hr_service SOAP server, which can't be had: the data layer the services share.
// SQLite file App_Data/hr.db, made at first start from schema.sql and seed.sql; the client's SQL Server
// fragments are translated by T() before they run.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Web;
using Mono.Data.Sqlite;

public static class Db
{
    const StringComparison IC = StringComparison.OrdinalIgnoreCase;
    static readonly object Gate = new object();
    static SqliteConnection cn;
    static readonly Dictionary<string, Dictionary<string, string>> colCache = new Dictionary<string, Dictionary<string, string>>(StringComparer.OrdinalIgnoreCase);

    public static string Root { get { return HttpRuntime.AppDomainAppPath; } }

    static SqliteConnection Conn()
    {
        if (cn != null) return cn;
        string file = Path.Combine(Root, "App_Data", "hr.db");
        if (!File.Exists(file))
        {
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            string tmp = file + ".new";
            File.Delete(tmp);
            using (var c = new SqliteConnection("Data Source=" + tmp))
            {
                c.Open();
                foreach (var f in new[] { "schema.sql", "seed.sql" })
                    using (var cmd = new SqliteCommand(File.ReadAllText(Path.Combine(Root, f)), c)) cmd.ExecuteNonQuery();
            }
            File.Move(tmp, file);
        }
        cn = new SqliteConnection("Data Source=" + file);
        cn.Open();
        return cn;
    }

    // One call = one transaction, after the user's name and password are checked (login=false skips that).
    public static T Run<T>(string user, string pw, Func<SqliteConnection, T> f, bool login = true)
    {
        lock (Gate)
        {
            var c = Conn();
            using (var tr = c.BeginTransaction())
            {
                if (login && Num(Value(c, "select count(*) from pw where username=@p0 collate nocase and password=@p1 and canuse=1", user, pw)) == 0)
                    throw new Exception("账号或密码错！");
                T r = f(c);
                tr.Commit();
                return r;
            }
        }
    }

    // For the methods that answer a string: a failure is the text "err:" and the reason.
    public static string Do(string user, string pw, Func<SqliteConnection, string> f, bool login = true)
    {
        try { return Run(user, pw, f, login); }
        catch (Exception e) { return "err:" + e.Message; }
    }

    public static SqliteCommand Cmd(SqliteConnection c, string sql, params object[] a)
    {
        var cmd = new SqliteCommand(sql, c);
        for (int i = 0; i < a.Length; i++) cmd.Parameters.AddWithValue("@p" + i, a[i] ?? DBNull.Value);
        return cmd;
    }

    public static int Exec(SqliteConnection c, string sql, params object[] a)
    {
        using (var cmd = Cmd(c, sql, a)) return cmd.ExecuteNonQuery();
    }

    public static object Value(SqliteConnection c, string sql, params object[] a)
    {
        using (var cmd = Cmd(c, sql, a)) { var v = cmd.ExecuteScalar(); return v is DBNull ? null : v; }
    }

    public static DataTable Table(SqliteConnection c, string name, string sql, params object[] a)
    {
        var t = new DataTable(name);
        using (var cmd = Cmd(c, sql, a)) using (var da = new SqliteDataAdapter(cmd)) da.Fill(t);
        return t;
    }

    public static DataSet Set(DataTable t)
    {
        var ds = new DataSet();
        ds.Tables.Add(t);
        return ds;
    }

    public static bool Blank(object s) { return s == null || s is DBNull || s.ToString().Trim() == ""; }

    public static double Num(object v)
    {
        double d;
        if (Blank(v)) return 0;
        if (v is IConvertible && !(v is string)) return Convert.ToDouble(v);
        if (!double.TryParse(v.ToString().Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out d)) throw new Exception("不是数值: " + v);
        return d;
    }

    // SELECT over the client's fragments; lead goes before the fields, size > 0 reads page `page` (from 1).
    public static DataTable Select(SqliteConnection c, string tables, string fields, string where, string group, string order,
        DataSet custWhere = null, string subWhere = null, string lead = null, int page = 0, int size = 0)
    {
        var a = new List<object>();
        string top = null;
        var m = Regex.Match(fields ?? "", @"^\s*top\s+(\d+)\s+", RegexOptions.IgnoreCase);
        if (m.Success) { top = m.Groups[1].Value; fields = fields.Substring(m.Length); }
        if (Blank(fields)) fields = "*";
        // T-SQL `alias=(subquery)` becomes `(subquery) as alias`
        fields = string.Join(",", Split(fields).Select(x =>
        {
            var s = Regex.Match(x, @"^\s*(\w+)\s*=\s*(\(.*\))\s*$", RegexOptions.Singleline);
            return s.Success ? s.Groups[2].Value + " as " + s.Groups[1].Value : x;
        }));
        var w = new List<string>();
        foreach (var x in new[] { where, subWhere }) if (!Blank(x)) w.Add("(" + x + ")");
        string cw = CustWhere(custWhere, a);
        if (cw != "") w.Add(cw);
        var sql = new StringBuilder("select " + (lead == null ? "" : lead + ",") + fields + " from " + tables);
        if (w.Count > 0) sql.Append(" where " + string.Join(" and ", w));
        if (!Blank(group)) sql.Append(" group by " + group);
        if (!Blank(order)) sql.Append(" order by " + order);
        if (size > 0) { sql.Append(" limit @p" + a.Count + " offset @p" + (a.Count + 1)); a.Add(size); a.Add((page - 1) * size); }
        else if (top != null) sql.Append(" limit " + top);
        return Table(c, Name(tables), T(sql.ToString()), a.ToArray());
    }

    static readonly string[] Ops = { "=", "<>", ">", ">=", "<", "<=", "like" };

    // Advanced-search conditions: rows of table 0 with fieldname, operator (= <> > >= < <= like) and fieldvalue. A list
    // of fields ("a,b") holds when one of them does; like looks for the value anywhere unless it has a % or _ of its own.
    static string CustWhere(DataSet ds, List<object> a)
    {
        if (ds == null || ds.Tables.Count == 0) return "";
        var w = new List<string>();
        foreach (DataRow r in ds.Tables[0].Rows)
        {
            string f = r["fieldname"] + "", op = (r["operator"] + "").Trim().ToLowerInvariant(), v = r["fieldvalue"] + "";
            if (!Regex.IsMatch(f, @"^\w+(\.\w+)?(,\w+(\.\w+)?)*$") || !Ops.Contains(op)) throw new Exception("查询条件无效: " + f + " " + op);
            w.Add("(" + string.Join(" or ", f.Split(',').Select(x => x + " " + op + " @p" + a.Count)) + ")");
            a.Add(op != "like" ? NormDate(v) ?? v : Regex.IsMatch(v, "[%_]") ? v : "%" + v + "%");
        }
        return w.Count == 0 ? "" : "(" + string.Join(" and ", w) + ")";
    }

    // First table of "x as A,y as B": Name gives x, Alias gives A.
    static Match First(string tables) { return Regex.Match(Split(tables ?? "")[0], @"^\s*\[?(\w+)\]?(?:\s+(?:as\s+)?(\w+))?", RegexOptions.IgnoreCase); }
    public static string Name(string tables) { var m = First(tables); return m.Success ? m.Groups[1].Value : "Table"; }
    public static string Alias(string tables) { var m = First(tables); return m.Groups[2].Success ? m.Groups[2].Value : m.Groups[1].Value; }

    // Splits at the commas outside brackets and quotes.
    public static List<string> Split(string s)
    {
        var r = new List<string>();
        int depth = 0, start = 0;
        for (int i = 0; i < s.Length; i++)
        {
            char ch = s[i];
            if (ch == '\'') { i = s.IndexOf('\'', i + 1); if (i < 0) break; }
            else if (ch == '(') depth++;
            else if (ch == ')') depth--;
            else if (ch == ',' && depth == 0) { r.Add(s.Substring(start, i - start)); start = i + 1; }
        }
        r.Add(s.Substring(start));
        return r;
    }

    static bool Word(char ch) { return char.IsLetterOrDigit(ch) || ch == '_'; }

    static readonly string[] Funcs = { "isnull", "getdate", "len", "left", "right", "substring", "charindex", "year", "month", "day", "convert", "datediff", "dateadd", "datename" };

    // SQL Server text to SQLite: the functions above, N'..', `+` joined to a quoted text, and dates in quotes.
    public static string T(string s)
    {
        if (string.IsNullOrEmpty(s)) return s;
        var o = new StringBuilder();
        int i = 0;
        while (i < s.Length)
        {
            char ch = s[i];
            if (ch == '\'')
            {
                int j = i + 1;
                while (true)
                {
                    j = s.IndexOf('\'', j);
                    if (j < 0) { j = s.Length; break; }
                    if (j + 1 < s.Length && s[j + 1] == '\'') { j += 2; continue; }
                    j++;
                    break;
                }
                string lit = s.Substring(i, j - i);
                if (o.Length > 0 && char.ToUpperInvariant(o[o.Length - 1]) == 'N' && (o.Length == 1 || !Word(o[o.Length - 2]))) o.Length--;
                string before = o.ToString().TrimEnd();
                if (before.EndsWith("+")) { o.Length = before.Length - 1; o.Append(" || "); }
                string d = lit.Length > 1 ? NormDate(lit.Substring(1, lit.Length - 2)) : null;
                o.Append(d == null ? lit : "'" + d + "'");
                i = j;
                int k = i;
                while (k < s.Length && s[k] == ' ') k++;
                if (k < s.Length && s[k] == '+') { o.Append(" || "); i = k + 1; }
                continue;
            }
            if (Word(ch) && !char.IsDigit(ch))
            {
                int j = i;
                while (j < s.Length && Word(s[j])) j++;
                string name = s.Substring(i, j - i).ToLowerInvariant();
                int k = j;
                while (k < s.Length && s[k] == ' ') k++;
                if (k < s.Length && s[k] == '(' && Funcs.Contains(name) && (i == 0 || s[i - 1] != '.'))
                {
                    int e = Close(s, k);
                    o.Append(Func(name, Split(s.Substring(k + 1, e - k - 1))));
                    i = e + 1;
                    continue;
                }
                o.Append(s, i, j - i);
                i = j;
                continue;
            }
            o.Append(ch);
            i++;
            if (char.IsDigit(ch)) while (i < s.Length && Word(s[i])) o.Append(s[i++]);
        }
        return o.ToString();
    }

    static int Close(string s, int open)
    {
        int depth = 0;
        for (int i = open; i < s.Length; i++)
        {
            if (s[i] == '\'') { i = s.IndexOf('\'', i + 1); if (i < 0) break; }
            else if (s[i] == '(') depth++;
            else if (s[i] == ')' && --depth == 0) return i;
        }
        throw new Exception("括号不匹配: " + s);
    }

    static readonly string[] Week = { "星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六" };

    static string Unit(string u)
    {
        switch (u.Trim().ToLowerInvariant())
        {
            case "yy": case "yyyy": case "year": return "years";
            case "m": case "mm": case "month": return "months";
            case "hh": case "hour": return "hours";
            case "mi": case "n": case "minute": return "minutes";
            case "dw": case "weekday": return "weekday";
            // Units not listed fall to days, so wk, qq or ss add or count days here, whereas SQL
            // Server takes them as weeks, quarters and seconds: dateadd(wk,1,d) moves one day here
            // instead of seven.
            default: return "days";
        }
    }

    static string Func(string n, List<string> raw)
    {
        var x = raw.Select(T).ToList();
        string Yr(string v) { return "cast(strftime('%Y'," + v + ") as integer)"; }
        string Mo(string v) { return "cast(strftime('%m'," + v + ") as integer)"; }
        switch (n)
        {
            case "isnull": return "ifnull(" + string.Join(",", x) + ")";
            case "getdate": return "datetime('now','localtime')";
            // SQLite's length counts trailing spaces, which SQL Server's LEN leaves out, so
            // len('ab  ') is 4 here and 2 there.
            case "len": return "length(" + x[0] + ")";
            case "left": return "substr(" + x[0] + ",1," + x[1] + ")";
            case "right": return "substr(" + x[0] + ",-(" + x[1] + "))";
            case "substring": return "substr(" + string.Join(",", x) + ")";
            // A third argument, the start position, is dropped because instr takes none, so the
            // search always begins at the first character, unlike SQL Server's CHARINDEX.
            case "charindex": return "instr(" + x[1] + "," + x[0] + ")";
            case "year": return Yr(x[0]);
            case "month": return Mo(x[0]);
            case "day": return "cast(strftime('%d'," + x[0] + ") as integer)";
            case "convert":
                // Any style argument is ignored. A char(n) target takes the first n characters of
                // the stored text, so convert(varchar(10),d,120) gives 2024-03-05 from 2024-03-05
                // 00:00:00, but other styles don't format as SQL Server would.
                var m = Regex.Match(raw[0], @"^\s*n?(?:var)?char\s*\(\s*(\d+)\s*\)", RegexOptions.IgnoreCase);
                if (m.Success) return "substr(" + x[1] + ",1," + m.Groups[1].Value + ")";
                return "cast(" + x[1] + " as " + (Regex.IsMatch(raw[0], "int|bit", RegexOptions.IgnoreCase) ? "integer"
                    : Regex.IsMatch(raw[0], "dec|num|float|real|money", RegexOptions.IgnoreCase) ? "real" : "text") + ")";
            case "datediff":
                string f = x[1], t = x[2];
                switch (Unit(raw[0]))
                {
                    case "years": return "(" + Yr(t) + "-" + Yr(f) + ")";
                    case "months": return "((" + Yr(t) + "-" + Yr(f) + ")*12+" + Mo(t) + "-" + Mo(f) + ")";
                    // Hours and minutes are whole elapsed periods here, truncated toward zero,
                    // whereas SQL Server's DATEDIFF counts the boundaries crossed: 10:59 to 11:01
                    // is 0 hours here and 1 there.
                    case "hours": return "cast((julianday(" + t + ")-julianday(" + f + "))*24 as integer)";
                    case "minutes": return "cast((julianday(" + t + ")-julianday(" + f + "))*1440 as integer)";
                    default: return "cast(julianday(date(" + t + "))-julianday(date(" + f + ")) as integer)";
                }
            case "dateadd": return "datetime(" + x[2] + ",(" + x[1] + ")||' " + Unit(raw[0]) + "')";
            default: // datename
                if (Unit(raw[0]) == "weekday")
                    return "case strftime('%w'," + x[1] + ")" + string.Concat(Week.Select((w, i) => " when '" + i + "' then '" + w + "'")) + " end";
                // For month this gives the number as text ('3'), and for day strftime keeps a
                // leading zero ('05'), whereas SQL Server's DATENAME answers 'March' and '5' under
                // an English language setting.
                return "cast(" + (Unit(raw[0]) == "years" ? Yr(x[1]) : Unit(raw[0]) == "months" ? Mo(x[1]) : "strftime('%d'," + x[1] + ")") + " as text)";
        }
    }

    // A date written as 2024/3/5, 2024-3-5, 2024年3月5日 or 3/5/2024 (invariant culture), and a time or not,
    // as "2024-03-05 00:00:00"; else null.
    public static string NormDate(string v)
    {
        var m = Regex.Match(v ?? "", @"^\s*(?:(?<y>\d{4})[-/.年](?<m>\d{1,2})[-/.月](?<d>\d{1,2})日?|(?<m>\d{1,2})/(?<d>\d{1,2})/(?<y>\d{4}))(?:\s+(?<H>\d{1,2}):(?<M>\d{1,2})(?::(?<S>\d{1,2}))?)?\s*$");
        if (!m.Success) return null;
        Func<string, string> g = i => m.Groups[i].Success ? m.Groups[i].Value.PadLeft(2, '0') : "00";
        return m.Groups["y"].Value + "-" + g("m") + "-" + g("d") + " " + g("H") + ":" + g("M") + ":" + g("S");
    }

    // Columns of a table and their declared types; fails for a table that isn't there.
    public static Dictionary<string, string> Cols(SqliteConnection c, string table)
    {
        Dictionary<string, string> d;
        if (colCache.TryGetValue(table ?? "", out d)) return d;
        if (!Regex.IsMatch(table ?? "", @"^\w+$")) throw new Exception("表名无效: " + table);
        d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        using (var cmd = Cmd(c, "pragma table_info(" + table + ")"))
        using (var r = cmd.ExecuteReader())
            while (r.Read()) d[r.GetString(1)] = r.GetString(2).ToLowerInvariant();
        if (d.Count == 0) throw new Exception("找不到表: " + table);
        return colCache[table] = d;
    }

    public static string Col(SqliteConnection c, string table, string col)
    {
        col = (col ?? "").Trim();
        if (!Cols(c, table).ContainsKey(col)) throw new Exception("找不到字段: " + table + "." + col);
        return col;
    }

    // A value from the client for a column of the given declared type.
    public static object V(object v, string type)
    {
        if (v == null || v is DBNull) return DBNull.Value;
        if (v is bool) return (bool)v ? 1 : 0;
        if (v is DateTime) return ((DateTime)v).ToString("yyyy-MM-dd HH:mm:ss");
        var s = v as string;
        if (s == null || type == "text") return v;
        if (type == "bit" && Regex.IsMatch(s, "^(true|false)$", RegexOptions.IgnoreCase)) return s.Equals("true", IC) ? 1 : 0;
        if (s.Trim() == "") return DBNull.Value;
        if (type == "datetime")
        {
            DateTime t;
            var d = NormDate(s);
            if (d != null) return d;
            if (DateTime.TryParse(s, out t)) return t.ToString("yyyy-MM-dd HH:mm:ss");
            throw new Exception("不是日期: " + s);
        }
        return Num(s);
    }

    public static Dictionary<string, object> Row(DataRow r)
    {
        var d = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        foreach (DataColumn dc in r.Table.Columns) d[dc.ColumnName] = r[dc];
        return d;
    }

    // Insert (key null) or update by key of the values whose names are columns of the table; seqid is never written.
    public static int Write(SqliteConnection c, string table, IDictionary<string, object> v, string key = null, object id = null)
    {
        var cols = Cols(c, table);
        var n = v.Keys.Where(k => cols.ContainsKey(k) && !k.Equals("seqid", IC) && !k.Equals(key ?? "", IC)).ToList();
        var a = n.Select(k => V(v[k], cols[k])).ToList();
        if (key == null)
            return Exec(c, "insert into " + table + " (" + string.Join(",", n) + ") values (" + string.Join(",", n.Select((x, i) => "@p" + i)) + ")", a.ToArray());
        if (n.Count == 0) return 0;
        a.Add(id);
        return Exec(c, "update " + table + " set " + string.Join(",", n.Select((x, i) => x + "=@p" + i)) + " where " + Col(c, table, key) + "=@p" + n.Count, a.ToArray());
    }

    // Next free child code of a tree: the parent's code and two digits.
    public static string NextCode(SqliteConnection c, string table, string key, string parent)
    {
        var last = Value(c, "select max(" + key + ") from " + table + " where " + key + " like @p0 and length(" + key + ")=@p1", parent + "__", parent.Length + 2) as string;
        int n = last == null ? 1 : int.Parse(last.Substring(parent.Length)) + 1;
        if (n > 99) throw new Exception("下级编号已满");
        return parent + n.ToString("00");
    }

    // "12:15:20:" as the SQL list "(@p0,@p1,@p2)" with its values in a.
    public static string In(string idList, List<object> a)
    {
        var ids = (idList ?? "").Split(new[] { ':' }, StringSplitOptions.RemoveEmptyEntries).Select(x => (object)long.Parse(x.Trim())).ToList();
        if (ids.Count == 0) throw new Exception("没有选择记录");
        var r = "(" + string.Join(",", ids.Select((x, i) => "@p" + (a.Count + i))) + ")";
        a.AddRange(ids);
        return r;
    }

    // The table that a form's id list (FormId) is about.
    public static string FormTable(string formId)
    {
        switch ((formId ?? "").ToLowerInvariant())
        {
            case "emp_train": return "emp_train";
            case "summary": return "summary";
            case "bank": return "bank";
            case "clientpayment": return "accclienthis";
            case "ship": return "ship";
            default: throw new Exception("未知单据: " + formId);
        }
    }

    // Stores an uploaded file under App_Data/images (served as images/) and records it in UploadImageInfo.
    public static string SaveImage(SqliteConnection c, byte[] bytes, params string[] parts)
    {
        string rel = Path.Combine(new[] { "images" }.Concat(parts.Where(p => !Blank(p)).SelectMany(p => p.Split('\\', '/')).Where(p => !Blank(p) && p != "..")).ToArray());
        string file = Path.Combine(Root, "App_Data", rel);
        Directory.CreateDirectory(Path.GetDirectoryName(file));
        File.WriteAllBytes(file, bytes ?? new byte[0]);
        Exec(c, "insert into UploadImageInfo (filepath,isupload) values (@p0,0)", rel);
        return "OK";
    }
}
