// A plain stand-in for Microsoft SQL Server: runs the small T-SQL subset the project uses on SQLite
// (tables, stored procedures written in T-SQL, DECLARE/SET/IF/BEGIN..END/RETURN/EXEC, TOP, @@IDENTITY, GETDATE(), CONCAT()).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    /// <summary>A T-SQL token: w word, q [quoted] name, v @variable, s 'string', n number, p punctuation.</summary>
    class Tok
    {
        public char K; public string S;
        public bool Is(string word) { return K == 'w' && string.Equals(S, word, StringComparison.OrdinalIgnoreCase); }
        public bool P(string p) { return K == 'p' && S == p; }
    }

    class Param { public string Name, Type; public List<Tok> Default; public bool Output; }
    class Proc { public List<Param> Params = new List<Param>(); public List<Tok> Body; }
    class Ctx { public Dictionary<string, object> Vars; public bool InProc, Returned; public int Ret; public long RowCount; }

    [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
    class GetDate : SqliteFunction
    {
        public override object Invoke(object[] args) { return TdsType.Str(DateTime.Now); }
    }

    [SqliteFunction(Name = "CONCAT", Arguments = -1, FuncType = FunctionType.Scalar)]
    class Concat : SqliteFunction
    {
        public override object Invoke(object[] args) { return string.Concat(args.Select(a => a is DBNull ? "" : TdsType.Str(a))); }
    }

    /// <summary>What all sessions share: the SQLite file and the stored procedures.</summary>
    class Database
    {
        /// <summary>
        /// Each Database uses a new file in the temp folder, and that file is deleted at process
        /// exit, so no data outlives the run, unlike a SQL Server database.
        /// </summary>
        public readonly string File = Path.Combine(Path.GetTempPath(), "sqlserver-standin-" + Guid.NewGuid().ToString("N") + ".db");
        public readonly Dictionary<string, Proc> Procs = new Dictionary<string, Proc>(StringComparer.OrdinalIgnoreCase);

        public Database()
        {
            SqliteFunction.RegisterFunction(typeof(GetDate));
            SqliteFunction.RegisterFunction(typeof(Concat));
            AppDomain.CurrentDomain.ProcessExit += (s, e) => { foreach (var x in new[] { "", "-wal", "-shm" }) System.IO.File.Delete(File + x); };
        }

        /// <summary>Runs a script whose batches are separated by GO lines.</summary>
        public void LoadScript(string text)
        {
            var e = new Engine(this, null);
            foreach (var batch in Regex.Split(text, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                e.RunBatch(batch, null);
            e.Close();
        }
    }

    class Engine
    {
        static readonly HashSet<string> Starts = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "RETURN", "EXEC", "EXECUTE", "IF", "BEGIN", "COMMIT", "ROLLBACK", "PRINT", "CREATE", "DROP" };
        readonly Database db; readonly Session out_;
        readonly SqliteConnection conn;
        bool inTran;

        public Engine(Database d, Session s)
        {
            db = d; out_ = s;
            // WAL: a session reads while another writes or holds a transaction.
            conn = new SqliteConnection("Data Source=" + d.File + ";Version=3;Journal Mode=WAL;Default Timeout=10");
            conn.Open();
        }

        public void Close() { if (inTran) Rollback(); conn.Close(); }
        public void Begin() { Sql("BEGIN"); inTran = true; }
        public void Commit() { Sql("COMMIT"); inTran = false; }
        public void Rollback() { Sql("ROLLBACK"); inTran = false; }
        void Sql(string s) { using (var c = new SqliteCommand(s, conn)) c.ExecuteNonQuery(); }

        public void RunBatch(string sql, Dictionary<string, object> vars)
        {
            var t = Lex(sql);
            ExecList(t, 0, t.Count, new Ctx { Vars = vars ?? new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase) });
        }

        // ---- tokens ----
        static List<Tok> Lex(string s)
        {
            var t = new List<Tok>();
            Func<int, char> at = k => k < s.Length ? s[k] : '\0';
            for (int i = 0; i < s.Length; )
            {
                char c = s[i]; int st = i;
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && at(i + 1) == '-') { while (i < s.Length && s[i] != '\n') i++; continue; }
                if (c == '/' && at(i + 1) == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; continue; }
                if ((c == 'N' || c == 'n') && at(i + 1) == '\'') { i++; c = '\''; }
                if (c == '\'')
                {
                    var sb = new StringBuilder();
                    for (i++; i < s.Length; i++)
                    {
                        if (s[i] == '\'') { if (at(i + 1) != '\'') break; i++; }
                        sb.Append(s[i]);
                    }
                    i++; t.Add(new Tok { K = 's', S = sb.ToString() }); continue;
                }
                if (c == '[' || c == '"')
                {
                    // A bracketed name ends at its first ], so the ]] escape that SQL Server
                    // allows inside brackets is not understood.
                    int e = s.IndexOf(c == '[' ? ']' : '"', i + 1);
                    t.Add(new Tok { K = 'q', S = s.Substring(i + 1, e - i - 1) }); i = e + 1; continue;
                }
                if (c == '@' || c == '_' || c == '#' || char.IsLetter(c))
                {
                    for (i++; i < s.Length && (char.IsLetterOrDigit(s[i]) || "_@#$".IndexOf(s[i]) >= 0); i++) { }
                    t.Add(new Tok { K = c == '@' ? 'v' : 'w', S = s.Substring(st, i - st) }); continue;
                }
                if (char.IsDigit(c) || (c == '.' && char.IsDigit(at(i + 1))))
                {
                    for (i++; i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '.'); i++) { }
                    t.Add(new Tok { K = 'n', S = s.Substring(st, i - st) }); continue;
                }
                string two = s.Substring(i, Math.Min(2, s.Length - i));
                int n = two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "||" ? 2 : 1;
                t.Add(new Tok { K = 'p', S = s.Substring(i, n) }); i += n;
            }
            return t;
        }

        // ---- statement boundaries ----
        static bool TranWord(List<Tok> t, int i) { return i < t.Count && (t[i].Is("TRAN") || t[i].Is("TRANSACTION")); }

        static int CondEnd(List<Tok> t, int i)
        {
            for (int depth = 0; i < t.Count; i++)
            {
                if (t[i].P("(")) depth++; else if (t[i].P(")")) depth--;
                else if (depth == 0 && t[i].K == 'w' && Starts.Contains(t[i].S)) break;
            }
            return i;
        }

        static int StmtEnd(List<Tok> t, int i)
        {
            if (t[i].Is("BEGIN") && !TranWord(t, i + 1))
            {
                int j = i + 1;
                while (j < t.Count && !t[j].Is("END")) j = StmtEnd(t, j);
                return j + 1;
            }
            if (t[i].Is("IF"))
            {
                int j = StmtEnd(t, CondEnd(t, i + 1));
                return j < t.Count && t[j].Is("ELSE") ? StmtEnd(t, j + 1) : j;
            }
            if (t[i].Is("CREATE") && i + 1 < t.Count && (t[i + 1].Is("PROCEDURE") || t[i + 1].Is("PROC"))) return t.Count;
            bool values = false; int d = 0, cases = 0; var first = t[i];
            for (int j = i + 1; j < t.Count; j++)
            {
                var k = t[j];
                if (k.P("(")) d++;
                else if (k.P(")")) d--;
                else if (k.P(";") && d == 0) return j + 1;
                if (d > 0 || k.K != 'w') continue;
                if (k.Is("CASE")) cases++;
                else if (k.Is("END")) { if (cases > 0) cases--; else return j; }
                else if (k.Is("ELSE")) { if (cases == 0) return j; }
                else if (k.Is("VALUES")) values = true;
                else if (Starts.Contains(k.S) && !first.Is("CREATE") && !first.Is("ALTER"))
                {
                    var prev = t[j - 1];
                    bool cont = k.Is("SELECT") ? prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT") || (first.Is("INSERT") && !values)
                        : k.Is("SET") ? first.Is("UPDATE")
                        : (k.Is("UPDATE") || k.Is("DELETE")) && prev.Is("ON");
                    if (!cont) return j;
                }
            }
            return t.Count;
        }

        // ---- execution ----
        void ExecList(List<Tok> t, int i, int end, Ctx c)
        {
            while (i < end && !c.Returned) { int e = StmtEnd(t, i); Exec(t, i, Math.Min(e, end), c); i = e; }
        }

        void Exec(List<Tok> t, int i, int end, Ctx c)
        {
            while (end > i && t[end - 1].P(";")) end--;
            if (i >= end) return;
            var k = t[i];
            // Each BEGIN TRAN issues a SQLite BEGIN, which fails inside an open transaction,
            // whereas SQL Server nests it and counts it in @@TRANCOUNT.
            if (k.Is("BEGIN") && TranWord(t, i + 1)) { Begin(); if (out_ != null) out_.Transaction(8); return; }
            if (k.Is("COMMIT")) { Commit(); if (out_ != null) out_.Transaction(9); return; }
            if (k.Is("ROLLBACK")) { Rollback(); if (out_ != null) out_.Transaction(10); return; }
            if (k.Is("BEGIN")) { ExecList(t, i + 1, end - 1, c); return; }
            if (k.Is("IF"))
            {
                int ce = CondEnd(t, i + 1), te = StmtEnd(t, ce);
                if (Convert.ToInt64(Eval(new[] { W("CASE"), W("WHEN") }.Concat(t.GetRange(i + 1, ce - i - 1)).Concat(new[] { W("THEN"), N("1"), W("ELSE"), N("0"), W("END") }).ToList(), c)) != 0)
                    Exec(t, ce, te, c);
                else if (te < end && t[te].Is("ELSE")) Exec(t, te + 1, end, c);
                return;
            }
            if (k.Is("DECLARE"))
            {
                foreach (var part in Split(t, i + 1, end))
                {
                    int eq = part.FindIndex(x => x.P("="));
                    // The declared type is ignored, so the variable keeps the expression's own
                    // type, where SQL Server converts the value to the declared type.
                    c.Vars[part[0].S] = eq < 0 ? DBNull.Value : Eval(part.GetRange(eq + 1, part.Count - eq - 1), c);
                }
                return;
            }
            if (k.Is("SET"))
            {
                if (t[i + 1].K == 'v') c.Vars[t[i + 1].S] = Eval(t.GetRange(i + 3, end - i - 3), c);
                return; // SET NOCOUNT ON and other options
            }
            if (k.Is("RETURN")) { c.Ret = end > i + 1 ? Convert.ToInt32(Eval(t.GetRange(i + 1, end - i - 1), c)) : 0; c.Returned = true; return; }
            // PRINT is dropped here, while SQL Server sends its text to the client as a message.
            if (k.Is("PRINT")) return;
            if (k.Is("CREATE") && (t[i + 1].Is("PROCEDURE") || t[i + 1].Is("PROC"))) { CreateProc(t, i + 2, end); return; }
            int p = k.Is("EXEC") || k.Is("EXECUTE") ? i + 1 : i;
            string retVar = null;
            if (p > i && t[p].K == 'v' && t[p + 1].P("=")) { retVar = t[p].S; p += 2; }
            if (t[p].Is("dbo") && t[p + 1].P(".")) p += 2;
            if (p > i || (k.K == 'w' && db.Procs.ContainsKey(k.S)))
            {
                var args = new List<Arg>();
                foreach (var part in Split(t, p + 1, end))
                {
                    var a = new Arg();
                    if (part.Count > 1 && part[0].K == 'v' && part[1].P("=")) { a.Name = part[0].S; part.RemoveRange(0, 2); }
                    if (part[part.Count - 1].Is("OUTPUT") || part[part.Count - 1].Is("OUT")) { a.Output = true; part.RemoveAt(part.Count - 1); }
                    // DEFAULT is skipped without taking a position, so in EXEC p 1, DEFAULT, 3 the
                    // 3 binds to the second parameter, where SQL Server gives the 3 to the third.
                    if (part.Count == 1 && part[0].Is("DEFAULT")) continue;
                    a.Expr = part; a.Value = Eval(part, c);
                    args.Add(a);
                }
                int ret = CallProc(t[p].S, args, false);
                foreach (var a in args) if (a.Output && a.Expr.Count == 1 && a.Expr[0].K == 'v') c.Vars[a.Expr[0].S] = a.Value;
                if (retVar != null) c.Vars[retVar] = ret;
                if (out_ != null) { out_.ReturnStatus(ret); out_.Done(0xFE, 1, 0); }
                return;
            }
            Run(t.GetRange(i, end - i), c, true);
        }

        static Tok W(string s) { return new Tok { K = 'w', S = s }; }
        static Tok N(string s) { return new Tok { K = 'n', S = s }; }

        /// <summary>The parts of t[i..end) between commas outside parentheses.</summary>
        static List<List<Tok>> Split(List<Tok> t, int i, int end)
        {
            var parts = new List<List<Tok>>(); var cur = new List<Tok>(); int d = 0;
            for (; i < end; i++)
            {
                if (t[i].P("(")) d++; else if (t[i].P(")")) d--;
                if (t[i].P(",") && d == 0) { parts.Add(cur); cur = new List<Tok>(); } else cur.Add(t[i]);
            }
            if (cur.Count > 0) parts.Add(cur);
            return parts;
        }

        void CreateProc(List<Tok> t, int i, int end)
        {
            if (t[i].Is("dbo") && t[i + 1].P(".")) i += 2;
            string name = t[i++].S;
            var p = new Proc();
            int asAt = i, d = 0;
            for (; asAt < end && !(d == 0 && t[asAt].Is("AS")); asAt++) { if (t[asAt].P("(")) d++; else if (t[asAt].P(")")) d--; }
            int ps = i, pe = asAt;
            if (ps < pe && t[ps].P("(")) { ps++; pe--; }
            foreach (var part in Split(t, ps, pe))
            {
                var q = new Param { Name = part[0].S };
                int n = part.Count;
                if (part[n - 1].Is("OUTPUT") || part[n - 1].Is("OUT")) { q.Output = true; n--; }
                int eq = part.FindIndex(x => x.P("="));
                if (eq > 0) { q.Default = part.GetRange(eq + 1, n - eq - 1); n = eq; }
                q.Type = string.Join("", part.GetRange(1, n - 1).Select(x => x.S)).ToLowerInvariant();
                p.Params.Add(q);
            }
            p.Body = t.GetRange(asAt + 1, end - asAt - 1);
            // A procedure of the same name is replaced without an error, where SQL Server's CREATE
            // PROCEDURE fails if the name already exists.
            lock (db.Procs) db.Procs[name] = p;
        }

        /// <summary>Runs a stored procedure: binds arguments by name or position, runs the body, hands back output values.</summary>
        public int CallProc(string name, List<Arg> args, bool rpc)
        {
            Proc p;
            if (!db.Procs.TryGetValue(name.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) ? name.Substring(4) : name, out p))
                throw new Exception("Could not find stored procedure '" + name + "'.");
            var c = new Ctx { InProc = true, Vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase) };
            var bound = new Dictionary<Arg, string>();
            int pos = 0;
            foreach (var a in args)
            {
                var q = a.Name != null ? p.Params.FirstOrDefault(x => string.Equals(x.Name, a.Name, StringComparison.OrdinalIgnoreCase))
                    : pos < p.Params.Count ? p.Params[pos++] : null;
                if (q == null) throw new Exception("Procedure or function " + name + " has too many arguments specified, or no parameter " + a.Name + ".");
                c.Vars[q.Name] = Coerce(a.Value, q.Type);
                bound[a] = q.Name;
            }
            foreach (var q in p.Params)
                if (!c.Vars.ContainsKey(q.Name))
                {
                    if (q.Default == null) throw new Exception("Procedure or function '" + name + "' expects parameter '" + q.Name + "', which was not supplied.");
                    c.Vars[q.Name] = Coerce(Eval(q.Default, c), q.Type);
                }
            ExecList(p.Body, 0, p.Body.Count, c);
            foreach (var a in args) if (a.Output) a.Value = c.Vars[bound[a]];
            return c.Ret;
        }

        static object Coerce(object v, string type)
        {
            // Only text arguments are converted, so a number passed to a varchar parameter stays a
            // number, unlike SQL Server, which converts it to the parameter's type.
            if (!(v is string) || type == null) return v;
            double d; DateTime t;
            if (type.Contains("date") && DateTime.TryParse((string)v, CultureInfo.InvariantCulture, DateTimeStyles.None, out t)) return TdsType.Str(t);
            // Numeric text becomes a long when whole and a double otherwise: '3' for a float
            // parameter gives 3, '5' for a bit gives 5 and '2.50' for a decimal gives 2.5, where
            // SQL Server keeps the declared type, turns 5 into bit 1 and keeps the scale.
            if ((type.Contains("int") || type == "bit" || type.StartsWith("float") || type.StartsWith("real") || type.StartsWith("decimal") || type.StartsWith("numeric"))
                && double.TryParse((string)v, NumberStyles.Float, CultureInfo.InvariantCulture, out d)) return d == Math.Floor(d) ? (object)(long)d : d;
            return v;
        }

        object Eval(List<Tok> expr, Ctx c)
        {
            var rows = Run(new[] { W("SELECT") }.Concat(expr).ToList(), c, false);
            return rows[0][0];
        }

        /// <summary>Runs one SQL statement on SQLite; sends its rows (or its count) to the client when asked.</summary>
        List<object[]> Run(List<Tok> t, Ctx c, bool send)
        {
            var assign = new List<string>(); var used = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            string sql = Translate(t, c, used, assign);
            using (var cmd = new SqliteCommand(sql, conn))
            {
                foreach (var v in used)
                {
                    if (!c.Vars.ContainsKey(v)) throw new Exception("Must declare the scalar variable \"" + v + "\".");
                    cmd.Parameters.Add(new SqliteParameter(v, ToDb(c.Vars[v])));
                }
                var rows = new List<object[]>();
                using (var r = cmd.ExecuteReader())
                {
                    int n = r.FieldCount;
                    var names = new string[n]; var decl = new string[n];
                    for (int i = 0; i < n; i++) { names[i] = r.GetName(i); decl[i] = r.GetDataTypeName(i); }
                    while (r.Read()) { var row = new object[n]; r.GetValues(row); rows.Add(row); }
                    c.RowCount = n > 0 ? rows.Count : Math.Max(r.RecordsAffected, 0);
                    if (assign.Count > 0) { if (rows.Count > 0) for (int i = 0; i < n; i++) c.Vars[assign[i]] = rows[rows.Count - 1][i]; }
                    else if (send && out_ != null && n > 0)
                    {
                        var types = new TdsType[n];
                        for (int i = 0; i < n; i++) types[i] = TdsType.ForColumn(decl[i], rows, i);
                        out_.ResultSet(names, types, rows);
                    }
                    if (send && out_ != null && (n > 0 || r.RecordsAffected >= 0)) out_.Done(c.InProc ? 0xFF : 0xFD, 0x11, c.RowCount,
                        t[0].Is("INSERT") ? 0xC3 : t[0].Is("DELETE") ? 0xC4 : t[0].Is("UPDATE") ? 0xC5 : 0xC1);
                }
                return rows;
            }
        }

        static object ToDb(object v)
        {
            if (v is bool) return (bool)v ? 1L : 0L;
            if (v is DateTime) return TdsType.Str(v);
            if (v is byte || v is short || v is int) return Convert.ToInt64(v);
            if (v is float || v is decimal) return Convert.ToDouble(v);
            if (v is Guid) return v.ToString();
            return v ?? DBNull.Value;
        }

        /// <summary>T-SQL tokens to SQLite text: [names], @variables as parameters, TOP as LIMIT, CREATE TABLE with IDENTITY.</summary>
        static string Translate(List<Tok> t, Ctx c, HashSet<string> used, List<string> assign)
        {
            if (t[0].Is("CREATE") && t[1].Is("TABLE")) t = CreateTable(t);
            var sb = new StringBuilder(); var limits = new Dictionary<int, string>();
            int d = 0; bool itemStart = false;
            for (int i = 0; i < t.Count; i++)
            {
                var k = t[i];
                if (itemStart && t[0].Is("SELECT") && k.K == 'v' && i + 1 < t.Count && t[i + 1].P("=")) { assign.Add(k.S); i++; itemStart = false; continue; }
                if (k.Is("TOP"))
                {
                    // TOP n PERCENT and WITH TIES are not handled and only the number becomes the
                    // LIMIT, whereas SQL Server takes a percentage or adds tied rows.
                    if (t[i + 1].P("(")) { limits[d] = t[i + 2].S; i += 3; } else { limits[d] = t[i + 1].S; i++; }
                    continue;
                }
                itemStart = (k.Is("SELECT") && i == 0) || (k.P(",") && d == 0 && assign.Count > 0);
                if (k.Is("dbo") && i + 1 < t.Count && t[i + 1].P(".")) { i++; continue; }
                if (k.P("(") && i + 2 < t.Count && t[i + 1].Is("max") && t[i + 2].P(")")) { i += 2; continue; }
                if (k.Is("WITH") && i + 2 < t.Count && t[i + 1].P("(") && t[i + 2].Is("NOLOCK")) { i += 3; continue; }
                if (k.P(")") && limits.ContainsKey(d)) { sb.Append(" LIMIT ").Append(limits[d]); limits.Remove(d); }
                if (k.P("(")) d++; else if (k.P(")")) d--;
                sb.Append(' ');
                switch (k.K)
                {
                    case 'q': sb.Append('"').Append(k.S).Append('"'); break;
                    case 's': sb.Append('\'').Append(k.S.Replace("'", "''")).Append('\''); break;
                    case 'v':
                        if (k.S.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase)) sb.Append("last_insert_rowid()");
                        else if (k.S.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase)) sb.Append(c.RowCount);
                        else { sb.Append(k.S); used.Add(k.S); }
                        break;
                    case 'w':
                        if (k.Is("SCOPE_IDENTITY")) { sb.Append("last_insert_rowid()"); i += 2; }
                        else if (k.Is("ISNULL")) sb.Append("ifnull");
                        else if (k.Is("LEN")) sb.Append("length");
                        else sb.Append(k.S);
                        break;
                    default: sb.Append(k.S); break;
                }
            }
            if (limits.ContainsKey(0)) sb.Append(" LIMIT ").Append(limits[0]);
            return sb.ToString();
        }

        /// <summary>An IDENTITY column becomes INTEGER PRIMARY KEY AUTOINCREMENT; text compares without case, as SQL Server's default does.</summary>
        static List<Tok> CreateTable(List<Tok> t)
        {
            int open = t.FindIndex(x => x.P("(")), close = open, d = 0;
            for (; close < t.Count; close++) { if (t[close].P("(")) d++; else if (t[close].P(")") && --d == 0) break; }
            var defs = Split(t, open + 1, close);
            bool identity = defs.Any(x => x.Any(y => y.Is("IDENTITY")));
            var res = t.GetRange(0, open + 1);
            foreach (var def in defs)
            {
                if (identity && (def[0].Is("PRIMARY") || (def[0].Is("CONSTRAINT") && def[2].Is("PRIMARY")))) continue;
                if (res.Count > open + 1) res.Add(new Tok { K = 'p', S = "," });
                // Seed and increment are dropped, so IDENTITY(100,5) numbers rows 1, 2, 3 here
                // where SQL Server gives 100, 105, 110.
                if (def.Any(y => y.Is("IDENTITY"))) { res.Add(def[0]); res.AddRange(new[] { W("INTEGER"), W("PRIMARY"), W("KEY"), W("AUTOINCREMENT") }); continue; }
                res.AddRange(def.Where(y => !y.Is("CLUSTERED") && !y.Is("NONCLUSTERED")));
                // NOCASE folds only ASCII letters, so 'É' and 'é' still differ here, where SQL
                // Server's case-insensitive collations treat them as equal.
                if (def.Count > 1 && (def[1].S.ToLowerInvariant().Contains("char") || def[1].S.ToLowerInvariant().Contains("text")) && !def[0].Is("CONSTRAINT"))
                    res.AddRange(new[] { W("COLLATE"), W("NOCASE") });
            }
            res.Add(new Tok { K = 'p', S = ")" });
            return res;
        }
    }
}
