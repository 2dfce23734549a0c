// Stand-in for SQL Server over MariaDB: rewrites the T-SQL forms that the project's statements use
// into MariaDB statements. Rule-based, token by token; forms the code does not use are left as they are.
// Conventions that db/ follows (see db/load.sh):
//  - #name temp tables keep their name, quoted: `#name`. SELECT .. INTO #t becomes CREATE TEMPORARY TABLE .. AS SELECT;
//    CREATE TABLE #t (..) becomes CREATE TEMPORARY TABLE `#t` (..).
//  - DECLARE @v <type> [= e] becomes SET @v = e (a session variable); EXEC p a, @v OUTPUT becomes CALL p(a, @v).
//  - DECLARE @v <user table type RDT_X> becomes the temporary table `#RDT_X` made LIKE the plain table RDT_X;
//    an EXEC argument @v is passed as the string '#RDT_X', and the procedure reads `#RDT_X`.
//  - A table-valued function f(args) after FROM/JOIN is a procedure f(args) that leaves its rows in the
//    temporary table f; the statement then reads a copy of it, `#tvfN`.
//  - IF (OBJECT_ID('tempdb..#t') IS NULL) .. ELSE .. becomes a compound statement probing `#t`.
//  - EXEC p with fewer arguments than p has parameters passes NULL for the rest (SQL Server takes their defaults).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    public static class TSqlRewriter
    {
        // Token kinds: w word, q [quoted] word, s string, n number, v @variable, t #temp, p punctuation, r raw output.
        sealed class T
        {
            public char K; public string S;
            public T(char k, string s) { K = k; S = s; }
            public bool Is(string w) => (K == 'w' || K == 'q') && string.Equals(S, w, StringComparison.OrdinalIgnoreCase);
            public bool P(string p) => K == 'p' && S == p;
            public bool Word => K == 'w' || K == 'q';
        }

        static readonly HashSet<string> Starters = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "DECLARE", "IF", "ELSE", "BEGIN", "END", "CREATE", "DROP", "TRUNCATE", "PRINT", "RETURN", "USE", "ALTER", "BACKUP", "RESTORE" };
        static readonly HashSet<string> SqlTypes = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "INT", "INTEGER", "BIGINT", "SMALLINT", "TINYINT", "BIT", "DECIMAL", "NUMERIC", "MONEY", "FLOAT", "REAL", "DATE", "DATETIME", "DATETIME2",
          "SMALLDATETIME", "TIME", "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT", "BINARY", "VARBINARY", "IMAGE", "UNIQUEIDENTIFIER", "XML" };
        static readonly HashSet<string> StrFuncs = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "CONCAT", "RTRIM", "LTRIM", "UPPER", "LOWER", "LEFT", "RIGHT", "SUBSTRING", "REPLACE" };
        static readonly HashSet<string> Kw = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "SELECT", "SET", "ON", "AND", "OR", "NOT", "IN", "AS", "BY", "WHEN", "THEN", "ELSE", "VALUES", "EXISTS" };
        static readonly HashSet<string> ListEnd = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "FROM", "INTO", "WHERE", "GROUP", "ORDER", "HAVING", "UNION" };

        // paramCount gives the number of parameters of a procedure, or 0 when it is not known.
        public static string Rewrite(string tsql, Func<string, int> paramCount = null) => string.Join(";\n", new Batch(Tokenize(tsql), paramCount).Block(false));

        static List<T> Tokenize(string s)
        {
            var r = new List<T>();
            int i = 0, n = s.Length;
            while (i < n)
            {
                char c = s[i];
                int j = i + 1;
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && j < n && s[j] == '-') { while (i < n && s[i] != '\n') i++; continue; }
                if (c == '/' && j < n && s[j] == '*') { int e = s.IndexOf("*/", j + 1, StringComparison.Ordinal); i = e < 0 ? n : e + 2; continue; }
                if ((c == 'N' || c == 'n') && j < n && s[j] == '\'') { i++; continue; }   // N'..' is a plain literal here
                if (c == '\'')
                {
                    var b = new StringBuilder();
                    for (; j < n; j++)
                    {
                        if (s[j] == '\'') { if (j + 1 < n && s[j + 1] == '\'') { b.Append('\''); j++; } else break; }
                        else b.Append(s[j]);
                    }
                    string v = b.ToString();   // 'True'/'False' (a Boolean's ToString) is 1/0 for TINYINT(1) flags; 'true'/'false' stay text
                    r.Add(v == "True" || v == "False"
                        ? new T('n', v.Length == 4 ? "1" : "0") : new T('s', v)); i = j + 1; continue;
                }
                if (c == '[' || c == '"')
                {
                    int e = s.IndexOf(c == '[' ? ']' : '"', j);
                    if (e < 0) e = n;
                    r.Add(new T('q', s.Substring(j, e - j))); i = e + 1; continue;
                }
                if (char.IsLetterOrDigit(c) || c == '_' || c == '@' || c == '#' || c == '$')
                {
                    while (j < n && (char.IsLetterOrDigit(s[j]) || s[j] == '_' || s[j] == '@' || s[j] == '#' || s[j] == '$' || (char.IsDigit(c) && s[j] == '.'))) j++;
                    string w = s.Substring(i, j - i);
                    r.Add(new T(c == '@' ? 'v' : c == '#' ? 't' : char.IsDigit(c) ? 'n' : 'w', w)); i = j; continue;
                }
                if (j < n && "<>=!".IndexOf(c) >= 0 && "<>=".IndexOf(s[j]) >= 0) { r.Add(new T('p', s.Substring(i, 2))); i += 2; continue; }
                r.Add(new T('p', c.ToString())); i++;
            }
            return r;
        }

        static string Emit(IList<T> ts)
        {
            var b = new StringBuilder();
            for (int i = 0; i < ts.Count; i++)
            {
                var t = ts[i];
                if (i > 0)
                {
                    var a = ts[i - 1];
                    bool tight = t.P(",") || t.P(")") || t.P(".") || t.P(";") || a.P("(") || a.P(".") || (a.K == 'w' && t.P("(") && !Kw.Contains(a.S));
                    if (!tight) b.Append(' ');
                }
                switch (t.K)
                {
                    case 's': b.Append('\'').Append(t.S.Replace("'", "''").Replace("\\", "\\\\")).Append('\''); break;
                    case 'q': case 't': b.Append('`').Append(t.S.Replace("`", "``")).Append('`'); break;
                    default: b.Append(t.S); break;
                }
            }
            return b.ToString();
        }

        // Index of the token that closes the parenthesis opened at i.
        static int Close(List<T> s, int i)
        {
            for (int d = 0; i < s.Count; i++)
            {
                if (s[i].P("(")) d++;
                else if (s[i].P(")") && --d == 0) return i;
            }
            return s.Count - 1;
        }

        // Splits s[a..e) at commas outside parentheses.
        static List<List<T>> Args(List<T> s, int a, int e)
        {
            var r = new List<List<T>> { new List<T>() };
            for (int d = 0, i = a; i < e; i++)
            {
                if (s[i].P("(")) d++; else if (s[i].P(")")) d--;
                if (d == 0 && s[i].P(",")) r.Add(new List<T>()); else r[r.Count - 1].Add(s[i]);
            }
            return r;
        }

        // CAST / CONVERT target types.
        static string MapType(List<T> ty)
        {
            string n = ty.Count > 0 ? ty[0].S.ToUpperInvariant() : "";
            string len = ty.Count > 3 && ty[1].P("(") ? Emit(ty.GetRange(1, ty.Count - 1)) : "";
            // The results differ from SQL Server in several ways. BIT becomes UNSIGNED, so CAST(2
            // AS BIT) stays 2 here where SQL Server gives 1. Integer types become the 64-bit
            // SIGNED, so CAST(300 AS TINYINT) gives 300 rather than an overflow error. A (MAX)
            // text is cut at 65535 characters. Binary types lose their length and are not cut to
            // it. REAL becomes a double, and DATETIME2 becomes DATETIME, which keeps no fraction
            // of a second.
            switch (n)
            {
                case "BIT": return "UNSIGNED";
                case "INT": case "INTEGER": case "BIGINT": case "SMALLINT": case "TINYINT": return "SIGNED";
                case "CHAR": case "VARCHAR": case "NCHAR": case "NVARCHAR": case "TEXT": case "NTEXT": case "XML":
                    return "CHAR" + (len.IndexOf("MAX", StringComparison.OrdinalIgnoreCase) >= 0 ? "(65535)" : len == "" ? "(30)" : len);
                case "BINARY": case "VARBINARY": case "IMAGE": return "BINARY";
                case "DATETIME2": case "SMALLDATETIME": return "DATETIME";
                case "MONEY": return "DECIMAL(19,4)";
                case "FLOAT": case "REAL": return "DOUBLE";
                case "UNIQUEIDENTIFIER": return "CHAR(36)";
                default: return Emit(ty);
            }
        }

        sealed class Batch
        {
            readonly List<T> t;
            int i, tvf, probe;
            readonly Dictionary<string, string> tvars = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            readonly Func<string, int> paramCount;
            public Batch(List<T> toks, Func<string, int> count) { t = toks; paramCount = count; }

            public List<string> Block(bool inner)
            {
                var r = new List<string>();
                while (i < t.Count)
                {
                    if (t[i].P(";")) { i++; continue; }
                    if (inner && (t[i].Is("END") || t[i].Is("ELSE"))) break;
                    r.AddRange(Statement());
                }
                return r;
            }

            List<string> Statement()
            {
                if (i >= t.Count) return new List<string>();
                if (t[i].Is("BEGIN") && !(i + 1 < t.Count && (t[i + 1].Is("TRAN") || t[i + 1].Is("TRANSACTION"))))
                {
                    i++;
                    var b = Block(true);
                    if (i < t.Count && t[i].Is("END")) i++;
                    return b;
                }
                if (t[i].Is("IF")) return If();
                // A batch may start with a bare procedure name: "RSP_X 'a'" is "EXEC RSP_X 'a'".
                if (i == 0 && t[0].K == 'w' && !Starters.Contains(t[0].S) && !Kw.Contains(t[0].S) && !t[0].Is("WITH")) t.Insert(0, new T('w', "EXEC"));
                int s = i;
                i = End(s);
                return Simple(t.GetRange(s, i - s));
            }

            // End of the simple statement that starts at s: the next statement keyword outside parentheses.
            int End(int s)
            {
                string head = t[s].S.ToUpperInvariant();
                bool sel = head == "SELECT", values = false;
                for (int d = 0, cases = 0, j = s + 1; j < t.Count; j++)
                {
                    var x = t[j];
                    if (x.P("(")) d++; else if (x.P(")")) d--;
                    if (d > 0 || x.K != 'w') { if (d == 0 && x.P(";")) return j; continue; }
                    string u = x.S.ToUpperInvariant();
                    if (u == "CASE") cases++;
                    else if (u == "END" && cases > 0) cases--;
                    else if (u == "ELSE" && cases > 0) { }
                    else if (u == "VALUES") values = true;
                    else if (u == "SELECT")
                    {
                        var p = t[j - 1];
                        if (p.Is("UNION") || p.Is("ALL") || p.Is("EXCEPT") || p.Is("INTERSECT")) continue;
                        if (!sel && (head == "INSERT" && !values || head == "WITH")) { sel = true; continue; }
                        return j;
                    }
                    else if (u == "SET") { if (head != "UPDATE" || j + 1 < t.Count && t[j + 1].K == 'v') return j; }
                    else if (u == "WITH") { if (j + 3 < t.Count && t[j + 2].Is("AS") && t[j + 3].P("(")) return j; }
                    else if (Starters.Contains(u)) return j;
                }
                return t.Count;
            }

            // IF cond stmt [ELSE stmt] as a MariaDB compound statement; OBJECT_ID('tempdb..#t') is probed first.
            List<string> If()
            {
                int s = ++i;
                i = End(s - 1);
                var cond = Passes(t.GetRange(s, i - s));
                var decl = new StringBuilder("BEGIN NOT ATOMIC ");
                for (int j = 0; j + 3 < cond.Count; j++)
                    if (cond[j].Is("OBJECT_ID") && cond[j + 1].P("(") && cond[j + 2].K == 's')
                    {
                        string v = "_o" + (++probe), name = cond[j + 2].S.Substring(cond[j + 2].S.LastIndexOf('.') + 1);
                        // The probe variable is 1 when the table can be read and NULL when MariaDB
                        // raises error 1146 (no such table). So OBJECT_ID tests with IS NULL or IS
                        // NOT NULL agree with SQL Server, but the object's id itself is never
                        // given.
                        decl.Append($"DECLARE {v} INT DEFAULT 1; BEGIN DECLARE CONTINUE HANDLER FOR 1146 SET {v} = NULL; DO (SELECT 1 FROM `{name}` LIMIT 1); END; ");
                        cond.RemoveRange(j, Close(cond, j + 1) - j + 1);
                        cond.Insert(j, new T('r', v));
                    }
                string Branch() { var b = Statement(); return b.Count == 0 ? "DO 0; " : string.Join("; ", b) + "; "; }
                decl.Append("IF ").Append(Emit(cond)).Append(" THEN ").Append(Branch());
                while (i < t.Count && t[i].P(";")) i++;
                if (i < t.Count && t[i].Is("ELSE")) { i++; decl.Append("ELSE ").Append(Branch()); }
                return new List<string> { decl.Append("END IF; END").ToString() };
            }

            List<string> Simple(List<T> st)
            {
                var s = Passes(st);
                var r = new List<string>();
                // Table-valued functions after FROM/JOIN: the procedure fills a temporary table of its name.
                for (int j = 1; j + 1 < s.Count; j++)
                    if (s[j].Word && (s[j - 1].Is("FROM") || s[j - 1].Is("JOIN")) && s[j + 1].P("("))
                    {
                        int e = Close(s, j + 1);
                        string f = s[j].S, tv = "#tvf" + (++tvf);
                        r.Add($"CALL {f}({Emit(s.GetRange(j + 2, e - j - 2))})");
                        r.Add($"DROP TEMPORARY TABLE IF EXISTS `{tv}`");
                        r.Add($"CREATE TEMPORARY TABLE `{tv}` AS SELECT * FROM {f}");
                        s.RemoveRange(j, e - j + 1);
                        s.Insert(j, new T('t', tv));
                    }
                if (s.Count == 0) return r;
                string head = s[0].S.ToUpperInvariant();
                if (head == "EXEC" || head == "EXECUTE") { r.Add(Exec(s)); return r; }
                if (head == "DECLARE") { r.AddRange(Declare(s)); return r; }
                // Any other SET option, such as XACT_ABORT or DATEFORMAT, is dropped the same way,
                // so none of them takes effect here.
                if (head == "SET" && s.Count > 1 && s[1].K == 'w') return r;   // SET NOCOUNT ON and the like
                for (int j = 0; j < s.Count; j++)
                    if (s[j].K == 'v' && tvars.TryGetValue(s[j].S, out var tt)) s[j] = new T('t', tt);
                if (head == "DELETE" && s.Count > 1 && !s[1].Is("FROM")) s.Insert(1, new T('w', "FROM"));
                if (head == "CREATE" && s.Count > 2 && s[1].Is("TABLE") && s[2].K == 't') s.Insert(1, new T('w', "TEMPORARY"));
                if (head == "SELECT")
                    for (int d = 0, j = 0; j + 1 < s.Count; j++)
                    {
                        if (s[j].P("(")) d++; else if (s[j].P(")")) d--;
                        if (d == 0 && s[j].Is("INTO") && s[j + 1].K == 't')
                        {
                            var tmp = s[j + 1];
                            s.RemoveRange(j, 2);
                            s.InsertRange(0, new[] { new T('r', "CREATE TEMPORARY TABLE"), tmp, new T('w', "AS") });
                            break;
                        }
                    }
                r.Add(Emit(s));
                return r;
            }

            string Exec(List<T> s)
            {
                int j = 1;
                // In EXEC @rc = p the "@rc =" part is skipped, so @rc is not given the procedure's
                // return status as it is on SQL Server.
                if (j + 1 < s.Count && s[j].K == 'v' && s[j + 1].P("=")) j += 2;
                int a = j++;
                while (j + 1 < s.Count && s[j].P(".") && s[j + 1].Word) j += 2;
                if (j < s.Count && s[j].P("(")) return Emit(s);   // EXEC ('dynamic sql') is left as it is
                var args = j < s.Count ? Args(s, j, s.Count) : new List<List<T>>();
                var o = new List<string>();
                foreach (var g in args)
                {
                    if (g.Count > 1 && (g[g.Count - 1].Is("OUTPUT") || g[g.Count - 1].Is("OUT"))) g.RemoveAt(g.Count - 1);
                    // A named argument @p = v loses its name and goes by position, so arguments
                    // must come in the procedure's own order, while SQL Server matches them by
                    // name.
                    if (g.Count > 2 && g[0].K == 'v' && g[1].P("=")) g.RemoveRange(0, 2);
                    if (g.Count == 1 && g[0].K == 'v' && tvars.TryGetValue(g[0].S, out var tt)) g[0] = new T('s', tt);
                    o.Add(Emit(g));
                }
                for (int n = paramCount?.Invoke(s[j - 1].S) ?? 0; o.Count < n; ) o.Add("NULL");
                return $"CALL {Emit(s.GetRange(a, j - a))}({string.Join(", ", o)})";
            }

            IEnumerable<string> Declare(List<T> s)
            {
                foreach (var g in Args(s, 1, s.Count))
                {
                    if (g.Count < 2 || g[0].K != 'v') continue;
                    int k = g[1].Is("AS") ? 2 : 1;
                    if (k >= g.Count) continue;
                    string ty = g[k].S;
                    if (!SqlTypes.Contains(ty) && !g[k].Is("TABLE"))
                    {
                        string tt = "#" + ty;
                        tvars[g[0].S] = tt;
                        yield return $"DROP TEMPORARY TABLE IF EXISTS `{tt}`";
                        // Every variable declared with the same table type uses the same temporary
                        // table, and each such DECLARE drops and recreates it. Two such variables
                        // therefore share their rows, while on SQL Server each table variable has
                        // its own.
                        yield return $"CREATE TEMPORARY TABLE `{tt}` LIKE {ty}";
                        continue;
                    }
                    int eq = g.FindIndex(x => x.P("="));
                    // A scalar variable becomes a session variable. It keeps its value for the
                    // rest of the connection, where a SQL Server local ends with its batch. The
                    // type named in the DECLARE is not applied to the values it is given.
                    yield return $"SET {g[0].S} = " + (eq < 0 ? "NULL" : Emit(g.GetRange(eq + 1, g.Count - eq - 1)));
                }
            }
        }

        // Expression-level rewrites inside one statement.
        static List<T> Passes(List<T> st)
        {
            var s = new List<T>(st);
            for (int j = 0; j < s.Count; j++)
            {
                // Only the dbo prefix is removed; any other schema name stays, and MariaDB reads
                // it as a database name.
                if (s[j].Is("dbo") && j + 1 < s.Count && s[j + 1].P(".")) { s.RemoveRange(j, 2); j--; continue; }
                // NOLOCK hints, with or without WITH, are removed, so reads follow the session's
                // isolation level instead of NOLOCK's reading of uncommitted rows.
                if (s[j].P("(") && j + 2 < s.Count && s[j + 1].Is("NOLOCK") && s[j + 2].P(")"))
                {
                    bool with = j > 0 && s[j - 1].Is("WITH");
                    s.RemoveRange(with ? j - 1 : j, with ? 4 : 3); j -= with ? 2 : 1; continue;
                }
            }
            for (int j = s.Count - 2; j >= 0; j--)
            {
                if (s[j].K != 'w' || !s[j + 1].P("(")) continue;
                string u = s[j].S.ToUpperInvariant();
                // IFNULL types its result to fit both arguments, while SQL Server's ISNULL casts
                // the replacement to the first argument's type and may cut it. UUID gives
                // lower-case hex, while NEWID shows upper case.
                if (u == "GETDATE") s[j] = new T('w', "NOW");
                else if (u == "ISNULL") s[j] = new T('w', "IFNULL");
                else if (u == "NEWID") s[j] = new T('w', "UUID");
                else if (u == "CONVERT" || u == "CAST")
                {
                    int e = Close(s, j + 1);
                    List<T> expr, ty;
                    if (u == "CONVERT")
                    {
                        var a = Args(s, j + 2, e);
                        ty = a[0]; expr = a.Count > 1 ? a[1] : new List<T>();
                    }
                    else
                    {
                        int asAt = -1;
                        for (int d = 0, k = j + 2; k < e; k++) { if (s[k].P("(")) d++; else if (s[k].P(")")) d--; else if (d == 0 && s[k].Is("AS")) asAt = k; }
                        if (asAt < 0) continue;
                        expr = s.GetRange(j + 2, asAt - j - 2); ty = s.GetRange(asAt + 1, e - asAt - 1);
                    }
                    var o = new List<T> { new T('w', "CAST"), new T('p', "(") };
                    o.AddRange(expr);
                    o.Add(new T('w', "AS")); o.Add(new T('r', MapType(ty))); o.Add(new T('p', ")"));
                    // A date text M/d/yyyy [h:mm:ss [AM|PM]] (a .NET date in the invariant or en-US culture) is read as SQL Server does.
                    if (expr.Count == 1 && expr[0].K == 's' && MapType(ty).StartsWith("DATE", StringComparison.OrdinalIgnoreCase)
                        && System.Text.RegularExpressions.Regex.IsMatch(expr[0].S, @"^\d{1,2}/\d{1,2}/\d{4}( \d{1,2}:\d{2}:\d{2}( [AP]M)?)?$"))
                        o = new List<T> { new T('w', "STR_TO_DATE"), new T('p', "("), expr[0], new T('p', ","),
                            new T('s', expr[0].S.EndsWith("M") ? "%m/%d/%Y %h:%i:%s %p" : "%m/%d/%Y %H:%i:%s"), new T('p', ")") };
                    s.RemoveRange(j, e - j + 1);
                    s.InsertRange(j, o);
                }
            }
            Concat(s);
            for (int j = s.Count - 1; j >= 0; j--) if (s[j].Is("SELECT")) Select(s, j);
            UnionOrder(s);
            return s;
        }

        // The ORDER BY of a UNION names result columns: a qualified a.col there becomes the alias that the
        // first SELECT gives a.col, or plain col (SQL Server accepts the qualified form, MariaDB does not).
        static void UnionOrder(List<T> s)
        {
            int union = -1, order = -1;
            for (int d = 0, j = 0; j < s.Count; j++)
            {
                if (s[j].P("(")) d++; else if (s[j].P(")")) d--;
                else if (d == 0 && s[j].Is("UNION")) union = j;
                else if (d == 0 && union >= 0 && s[j].Is("ORDER")) order = j;
            }
            if (order < 0) return;
            for (int j = order + 2; j + 2 < s.Count; j++)
            {
                if (!(s[j].Word && s[j + 1].P(".") && s[j + 2].Word)) continue;
                string alias = s[j + 2].S;
                for (int k = 0; k + 4 < union; k++)
                    if (s[k].Is(s[j].S) && s[k + 1].P(".") && s[k + 2].Is(s[j + 2].S) && s[k + 3].Is("AS") && s[k + 4].Word) { alias = s[k + 4].S; break; }
                s.RemoveRange(j, 3);
                s.Insert(j, new T('w', alias));
            }
        }

        // a + b + .. with a string operand becomes CONCAT(a, b, ..); the deepest chain first.
        static void Concat(List<T> s)
        {
            var done = new HashSet<T>();
            while (true)
            {
                int best = -1, bestDepth = -1;
                for (int d = 0, j = 0; j < s.Count; j++)
                {
                    if (s[j].P("(")) d++; else if (s[j].P(")")) d--;
                    else if (s[j].P("+") && !done.Contains(s[j]) && d > bestDepth && j > 0) { best = j; bestDepth = d; }
                }
                if (best < 0) return;
                int start = Left(s, best - 1), p = best;
                var ops = new List<List<T>> { s.GetRange(start, best - start) };
                while (p < s.Count - 1 && s[p].P("+"))
                {
                    int e = Right(s, p + 1);
                    ops.Add(s.GetRange(p + 1, e - p));
                    done.Add(s[p]);
                    p = e + 1;
                }
                // A chain with no operand taken as text keeps +, which MariaDB always computes as
                // numeric addition. So text columns whose names are not C plus a capital letter
                // are summed as numbers here, not joined as on SQL Server.
                if (!ops.Any(IsStr)) continue;
                var o = new List<T> { new T('w', "CONCAT"), new T('p', "(") };
                for (int k = 0; k < ops.Count; k++) { if (k > 0) o.Add(new T('p', ",")); o.AddRange(ops[k]); }
                o.Add(new T('p', ")"));
                s.RemoveRange(start, p - start);
                s.InsertRange(start, o);
            }
        }

        static int Left(List<T> s, int p)
        {
            if (s[p].P(")"))
            {
                for (int d = 0; p >= 0; p--) { if (s[p].P(")")) d++; else if (s[p].P("(") && --d == 0) break; }
                return p > 0 && s[p - 1].K == 'w' && !Starters.Contains(s[p - 1].S) && !ListEnd.Contains(s[p - 1].S) && !Kw.Contains(s[p - 1].S) ? p - 1 : Math.Max(p, 0);
            }
            while (s[p].Word && p >= 2 && s[p - 1].P(".") && s[p - 2].Word) p -= 2;
            return p;
        }

        static int Right(List<T> s, int p)
        {
            if (p >= s.Count) return s.Count - 1;
            if (s[p].P("(")) return Close(s, p);
            if (s[p].Word)
            {
                if (p + 1 < s.Count && s[p + 1].P("(")) return Close(s, p + 1);
                while (p + 2 < s.Count && s[p + 1].P(".") && s[p + 2].Word) p += 2;
            }
            return p;
        }

        // A string operand: a literal, a string function, a CAST to CHAR, or a C* (character) column.
        static bool IsStr(List<T> op)
        {
            if (op.Count == 0) return false;
            if (op.Count == 1) return op[0].K == 's' || op[0].Word && IsCharColumn(op[0].S);
            if (op[0].P("(") && Close(op, 0) == op.Count - 1) return IsStr(op.GetRange(1, op.Count - 2));
            if (op[0].K == 'w' && op[1].P("(") && Close(op, 1) == op.Count - 1)
                return StrFuncs.Contains(op[0].S) || op[0].Is("CAST") && op.Any(x => x.K == 'r' && x.S.StartsWith("CHAR"));
            if (op.Count >= 3 && op[op.Count - 2].P(".")) return IsCharColumn(op[op.Count - 1].S);
            return false;
        }

        static bool IsCharColumn(string n) => n.Length > 1 && (n[0] == 'C' || n[0] == 'c') && char.IsUpper(n[1]);
        static bool IsFlagColumn(string n) => n.Length > 1 && (n[0] == 'L' || n[0] == 'l') && char.IsUpper(n[1]);

        // SELECT [DISTINCT] TOP n .. becomes SELECT .. LIMIT n; SELECT name = expr becomes expr AS name.
        static void Select(List<T> s, int j)
        {
            int k = j + 1;
            if (k < s.Count && s[k].Is("DISTINCT")) k++;
            if (k + 1 < s.Count && s[k].Is("TOP"))
            {
                int e = s[k + 1].P("(") ? Close(s, k + 1) : k + 1;
                var n = s.GetRange(k + 1, e - k).Where(x => x.K == 'n').Select(x => long.Parse(x.S)).ToList();
                string limit = s.GetRange(k + 1, e - k).Any(x => x.P("*")) ? n.Aggregate(1L, (a, b) => a * b).ToString() : n.FirstOrDefault().ToString();
                s.RemoveRange(k, e - k + 1);
                int end = k;
                for (int d = 0; end < s.Count; end++)
                {
                    if (s[end].P("(")) d++;
                    else if (s[end].P(")") && --d < 0) break;
                    else if (d == 0 && (s[end].Is("UNION") || s[end].P(";"))) break;
                }
                s.Insert(end, new T('r', "LIMIT " + limit));
            }
            int stop = k;
            for (int d = 0; stop < s.Count; stop++)
            {
                if (s[stop].P("(")) d++;
                else if (s[stop].P(")") && --d < 0) break;
                else if (d == 0 && s[stop].Word && ListEnd.Contains(s[stop].S)) break;
            }
            var items = Args(s, k, stop);
            if (!items.Any(g => g.Count > 2 && g[0].Word && g[1].P("="))) return;
            var o = new List<T>();
            foreach (var g in items)
            {
                if (o.Count > 0) o.Add(new T('p', ","));
                // A flag L* given as '0' or '1' is the number: beside a TINYINT(1) flag of a UNION it still reads as Boolean.
                if (g.Count == 3 && g[1].P("=") && IsFlagColumn(g[0].S) && g[2].K == 's' && (g[2].S == "0" || g[2].S == "1")) g[2] = new T('n', g[2].S);
                if (g.Count > 2 && g[0].Word && g[1].P("=")) { o.AddRange(g.Skip(2)); o.Add(new T('w', "AS")); o.Add(g[0]); }
                else o.AddRange(g);
            }
            s.RemoveRange(k, stop - k);
            s.InsertRange(k, o);
        }
    }
}
