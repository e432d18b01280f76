// Stand-in for Microsoft SQL Server in this program's tests and runs: the T-SQL side.
// Splits a batch into statements (newline-separated statements, IF/BEGIN/END blocks) and translates
// one statement into SQLite SQL with SQL Server's meaning where the program relies on it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    enum TK { Word, Quoted, String, Number, Param, Op, Comma, Dot, LParen, RParen, Semi }

    sealed class Token
    {
        public TK Kind; public string Text; public string Value; public bool NoCollate;
        public Token(TK k, string text, string value = null) { Kind = k; Text = text; Value = value ?? text; }
        public bool Is(string word) => (Kind == TK.Word) && string.Equals(Value, word, StringComparison.OrdinalIgnoreCase);
        public bool IsName => Kind == TK.Word || Kind == TK.Quoted;
        public override string ToString() => Text;
    }

    sealed class Stmt
    {
        public string Kind;            // first keyword upper-case, or IF / BLOCK
        public List<Token> Toks = new List<Token>();
        public List<Token> Cond;       // IF
        public Stmt Then, Else;        // IF
        public List<Stmt> Body;        // BLOCK
    }

    static class TSql
    {
        public static List<Token> Tokenize(string sql)
        {
            var list = new List<Token>();
            int i = 0, n = sql.Length;
            while (i < n)
            {
                char c = sql[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && sql[i + 1] == '-') { while (i < n && sql[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < n && sql[i + 1] == '*')
                {
                    int e = sql.IndexOf("*/", i + 2, StringComparison.Ordinal); i = e < 0 ? n : e + 2; continue;
                }
                if (c == '[')
                {
                    var sb = new StringBuilder(); int j = i + 1;
                    while (j < n) { if (sql[j] == ']') { if (j + 1 < n && sql[j + 1] == ']') { sb.Append(']'); j += 2; continue; } break; } sb.Append(sql[j++]); }
                    list.Add(new Token(TK.Quoted, sql.Substring(i, Math.Min(n, j + 1) - i), sb.ToString())); i = j + 1; continue;
                }
                // Double-quoted text is always read as an identifier here, whatever SET
                // QUOTED_IDENTIFIER says, while SQL Server reads it as a string literal when that
                // option is OFF.
                if (c == '"')
                {
                    var sb = new StringBuilder(); int j = i + 1;
                    while (j < n) { if (sql[j] == '"') { if (j + 1 < n && sql[j + 1] == '"') { sb.Append('"'); j += 2; continue; } break; } sb.Append(sql[j++]); }
                    list.Add(new Token(TK.Quoted, sql.Substring(i, Math.Min(n, j + 1) - i), sb.ToString())); i = j + 1; continue;
                }
                if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < n && sql[i + 1] == '\''))
                {
                    int j = c == '\'' ? i + 1 : i + 2; var sb = new StringBuilder();
                    while (j < n) { if (sql[j] == '\'') { if (j + 1 < n && sql[j + 1] == '\'') { sb.Append('\''); j += 2; continue; } break; } sb.Append(sql[j++]); }
                    list.Add(new Token(TK.String, sql.Substring(i, Math.Min(n, j + 1) - i), sb.ToString())); i = j + 1; continue;
                }
                // A binary literal such as 0x1F is read here as the number 0 followed by the word
                // x1F, while SQL Server reads it as one varbinary constant.
                if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(sql[i + 1])))
                {
                    int j = i; while (j < n && (char.IsDigit(sql[j]) || sql[j] == '.')) j++;
                    if (j < n && (sql[j] == 'e' || sql[j] == 'E') && j + 1 < n && (char.IsDigit(sql[j + 1]) || sql[j + 1] == '-' || sql[j + 1] == '+'))
                    { j += 2; while (j < n && char.IsDigit(sql[j])) j++; }
                    list.Add(new Token(TK.Number, sql.Substring(i, j - i))); i = j; continue;
                }
                if (c == '@' || c == '#' || char.IsLetter(c) || c == '_')
                {
                    int j = i + 1; while (j < n && (char.IsLetterOrDigit(sql[j]) || sql[j] == '_' || sql[j] == '@' || sql[j] == '#' || sql[j] == '$')) j++;
                    var w = sql.Substring(i, j - i);
                    list.Add(new Token(c == '@' ? TK.Param : TK.Word, w)); i = j; continue;
                }
                switch (c)
                {
                    case ',': list.Add(new Token(TK.Comma, ",")); i++; continue;
                    case '.': list.Add(new Token(TK.Dot, ".")); i++; continue;
                    case '(': list.Add(new Token(TK.LParen, "(")); i++; continue;
                    case ')': list.Add(new Token(TK.RParen, ")")); i++; continue;
                    case ';': list.Add(new Token(TK.Semi, ";")); i++; continue;
                }
                string op = c.ToString();
                if (i + 1 < n)
                {
                    string two = sql.Substring(i, 2);
                    // Of T-SQL's compound assignment operators, only += and -= form one token
                    // here; *=, /=, %=, &=, |= and ^= split into two operators.
                    if (two == "<>" || two == "<=" || two == ">=" || two == "!=" || two == "!<" || two == "!>" || two == "||" || two == "+=" || two == "-=") op = two;
                }
                list.Add(new Token(TK.Op, op)); i += op.Length;
            }
            return list;
        }

        static readonly HashSet<string> Starters = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "SELECT","INSERT","UPDATE","DELETE","CREATE","ALTER","DROP","IF","BEGIN","END","ELSE","SET","USE","BACKUP","RESTORE",
          "DECLARE","EXEC","EXECUTE","PRINT","TRUNCATE","COMMIT","ROLLBACK","GO","WHILE","RETURN","WITH" };

        public static List<Stmt> Parse(string sql)
        {
            var toks = Tokenize(sql); int pos = 0;
            return ParseList(toks, ref pos, false);
        }

        static List<Stmt> ParseList(List<Token> t, ref int pos, bool untilEnd)
        {
            var list = new List<Stmt>();
            while (pos < t.Count)
            {
                if (t[pos].Kind == TK.Semi) { pos++; continue; }
                if (untilEnd && t[pos].Is("END")) { pos++; break; }
                var s = ParseOne(t, ref pos);
                if (s != null) list.Add(s);
            }
            return list;
        }

        static bool StartsHere(List<Token> t, int i)
        {
            var x = t[i];
            if (x.Kind != TK.Word || !Starters.Contains(x.Value)) return false;
            if (x.Is("WITH")) return i + 2 < t.Count && t[i + 1].IsName && t[i + 2].Is("AS");
            return true;
        }

        static Stmt ParseOne(List<Token> t, ref int pos)
        {
            var first = t[pos];
            if (first.Is("IF"))
            {
                var s = new Stmt { Kind = "IF", Cond = new List<Token>() };
                pos++; int depth = 0;
                while (pos < t.Count)
                {
                    var x = t[pos];
                    if (x.Kind == TK.LParen) depth++;
                    if (x.Kind == TK.RParen) depth--;
                    if (depth == 0 && x.Kind != TK.RParen && StartsHere(t, pos) && s.Cond.Count > 0) break;
                    s.Cond.Add(x); pos++;
                }
                if (pos < t.Count) s.Then = ParseOne(t, ref pos);
                while (pos < t.Count && t[pos].Kind == TK.Semi) pos++;
                if (pos < t.Count && t[pos].Is("ELSE")) { pos++; s.Else = ParseOne(t, ref pos); }
                return s;
            }
            if (first.Is("BEGIN") && !(pos + 1 < t.Count && (t[pos + 1].Is("TRAN") || t[pos + 1].Is("TRANSACTION") || t[pos + 1].Is("DISTRIBUTED"))))
            {
                pos++;
                return new Stmt { Kind = "BLOCK", Body = ParseList(t, ref pos, true) };
            }
            // A stray END or ELSE is dropped without a message here, while SQL Server rejects it
            // with a syntax error.
            if (first.Is("END") || first.Is("ELSE")) { pos++; return null; }
            var st = new Stmt { Kind = first.Kind == TK.Word ? first.Value.ToUpperInvariant() : "?" };
            st.Toks.Add(first); pos++;
            int d = 0, cases = first.Is("CASE") ? 1 : 0; bool sawSet = false, sawSelect = false, sawValues = false;
            while (pos < t.Count)
            {
                var x = t[pos]; var prev = t[pos - 1];
                if (x.Is("CASE")) cases++;
                if (cases > 0 && (x.Is("ELSE") || x.Is("END")))
                {
                    if (x.Is("END")) cases--;
                    st.Toks.Add(x); pos++; continue;
                }
                if (x.Kind == TK.LParen) d++;
                else if (x.Kind == TK.RParen) d--;
                else if (d == 0 && x.Kind == TK.Semi) { pos++; break; }
                else if (d == 0 && StartsHere(t, pos))
                {
                    bool cont = false;
                    if (x.Is("SELECT") && (prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT"))) cont = true;
                    else if (x.Is("SELECT") && (st.Kind == "INSERT" && !sawValues && !sawSelect)) { cont = true; sawSelect = true; }
                    else if (x.Is("SELECT") && st.Kind == "CREATE" && prev.Is("AS")) cont = true;
                    else if (x.Is("SET") && (st.Kind == "UPDATE" || st.Kind == "ALTER") && !sawSet) { cont = true; sawSet = true; }
                    else if (x.Is("IF") && (prev.Is("TABLE") || prev.Is("DATABASE") || prev.Is("VIEW") || prev.Is("INDEX"))) cont = true;
                    else if ((x.Is("DELETE") || x.Is("UPDATE")) && prev.Is("ON")) cont = true;
                    else if (x.Is("SET") && st.Kind == "SET" && st.Toks.Count == 1) cont = true;
                    if (!cont) break;
                }
                if (x.Is("VALUES")) sawValues = true;
                st.Toks.Add(x); pos++;
            }
            return st;
        }

        // ---------------------------------------------------------------- translation

        public sealed class Ctx
        {
            public string CurrentDb;
            public Func<string, bool> IsStringParam = _ => false;
            public Func<string, string> ParamName = n => n;
            public Func<string, bool> IsMain = _ => false;
            public HashSet<string> Attach = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            public HashSet<string> Catalogs = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            public bool Dml = true;
            public string Limit;
        }

        static readonly HashSet<string> CatalogNames = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "sys.databases","sys.tables","sys.objects","sys.columns","sys.master_files","sys.schemas","sys.types","sys.indexes",
          "information_schema.columns","information_schema.tables","sysdatabases","sysobjects","syscolumns","sys.sysdatabases" };

        public static string Q(string name) => "`" + name.Replace("`", "``") + "`";
        public static string Lit(string s) => "'" + s.Replace("'", "''") + "'";

        static int Match(List<Token> t, int open)
        {
            int d = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].Kind == TK.LParen) d++;
                else if (t[i].Kind == TK.RParen && --d == 0) return i;
            }
            return t.Count - 1;
        }

        static string TypeText(IEnumerable<Token> toks)
        {
            var sb = new StringBuilder();
            foreach (var x in toks) sb.Append(x.Kind == TK.Quoted ? x.Value : x.Text);
            return sb.ToString().ToLowerInvariant();
        }

        /// <summary>Rewrites CAST(x AS t) and CONVERT(t, x[, style]) into tsql_convert('t', x[, style]).</summary>
        static List<Token> RewriteConverts(List<Token> t)
        {
            for (int i = 0; i + 1 < t.Count; i++)
            {
                if (t[i + 1].Kind != TK.LParen || t[i].Kind != TK.Word) continue;
                bool cast = t[i].Is("CAST") || t[i].Is("TRY_CAST"), conv = t[i].Is("CONVERT") || t[i].Is("TRY_CONVERT");
                if (!cast && !conv) continue;
                int close = Match(t, i + 1);
                var inner = t.GetRange(i + 2, close - i - 2);
                List<Token> expr; string type; List<Token> rest = new List<Token>();
                int d = 0, split = -1;
                for (int k = 0; k < inner.Count; k++)
                {
                    if (inner[k].Kind == TK.LParen) d++; else if (inner[k].Kind == TK.RParen) d--;
                    else if (d == 0 && (cast ? inner[k].Is("AS") : inner[k].Kind == TK.Comma)) { split = k; if (!cast) break; }
                }
                if (split < 0) continue;
                if (cast) { expr = inner.GetRange(0, split); type = TypeText(inner.Skip(split + 1)); }
                else
                {
                    type = TypeText(inner.Take(split));
                    var after = inner.Skip(split + 1).ToList();
                    d = 0; int c2 = -1;
                    for (int k = 0; k < after.Count; k++)
                    {
                        if (after[k].Kind == TK.LParen) d++; else if (after[k].Kind == TK.RParen) d--;
                        else if (d == 0 && after[k].Kind == TK.Comma) { c2 = k; break; }
                    }
                    if (c2 >= 0) { expr = after.Take(c2).ToList(); rest = after.Skip(c2).ToList(); } else expr = after;
                }
                var repl = new List<Token> { new Token(TK.Word, "tsql_convert"), new Token(TK.LParen, "("), new Token(TK.String, Lit(type), type) { NoCollate = true }, new Token(TK.Comma, ",") };
                repl.AddRange(expr); repl.AddRange(rest); repl.Add(new Token(TK.RParen, ")"));
                t = t.Take(i).Concat(repl).Concat(t.Skip(close + 1)).ToList();
            }
            return t;
        }

        /// <summary>Reads a multi-part name starting at i; returns its parts ("" for an empty part) and the index after it.</summary>
        public static List<string> NameAt(List<Token> t, int i, out int next)
        {
            var parts = new List<string> { t[i].Value };
            int j = i + 1;
            while (j < t.Count && t[j].Kind == TK.Dot)
            {
                if (j + 1 < t.Count && t[j + 1].IsName) { parts.Add(t[j + 1].Value); j += 2; }
                else if (j + 1 < t.Count && t[j + 1].Kind == TK.Dot) { parts.Add(""); j += 1; }
                else break;
            }
            next = j;
            return parts;
        }

        public static string DbRef(string db, Ctx ctx)
        {
            if (string.Equals(db, ctx.CurrentDb, StringComparison.OrdinalIgnoreCase) || ctx.IsMain(db)) return "main";
            ctx.Attach.Add(db);
            return Q(db);
        }

        /// <summary>Maps a T-SQL object name (1..4 parts) to SQLite text.</summary>
        public static string ObjectName(List<string> parts, Ctx ctx)
        {
            // The server part of a four-part name is dropped, so linked servers are never used,
            // unlike SQL Server.
            if (parts.Count == 4) parts = parts.Skip(1).ToList();
            string last = parts[parts.Count - 1];
            if (parts.Count >= 2)
            {
                string key = (parts[parts.Count - 2].Length == 0 || parts[parts.Count - 2].Equals("dbo", StringComparison.OrdinalIgnoreCase) ? "" : parts[parts.Count - 2] + ".") + last;
                if (CatalogNames.Contains(key)) { ctx.Catalogs.Add(key.ToLowerInvariant()); return "temp." + Q(key.ToLowerInvariant()); }
            }
            else if (CatalogNames.Contains(last)) { ctx.Catalogs.Add(last.ToLowerInvariant()); return "temp." + Q(last.ToLowerInvariant()); }
            if (parts.Count == 1) return Q(last);
            // A two-part name with a schema other than dbo becomes a SQLite database qualifier,
            // while in SQL Server that first part is a schema of the current database.
            if (parts.Count == 2)
                return parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase) || parts[0].Length == 0 ? Q(last) : Q(parts[0]) + "." + Q(last);
            if (parts[0].Equals("dbo", StringComparison.OrdinalIgnoreCase)) return Q(parts[1]) + "." + Q(last); // dbo.T.col
            return DbRef(parts[0], ctx) + "." + Q(last);
        }

        /// <summary>
        /// SCOPE_IDENTITY goes to SQLite's connection-wide last_insert_rowid, which gives 0 rather
        /// than SQL Server's NULL when nothing was inserted. GETUTCDATE and SYSDATETIME go to the
        /// same function as GETDATE, so they give the same value, unlike SQL Server's UTC offset
        /// and datetime2 precision.
        /// </summary>
        static readonly Dictionary<string, string> FuncMap = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            ["ISNULL"] = "ifnull", ["LEN"] = "tsql_len", ["LEFT"] = "tsql_left", ["RIGHT"] = "tsql_right", ["SUBSTRING"] = "substr",
            ["SCOPE_IDENTITY"] = "last_insert_rowid", ["COUNT_BIG"] = "count", ["GETUTCDATE"] = "getdate", ["SYSDATETIME"] = "getdate",
            ["CHARINDEX"] = "charindex", ["DATALENGTH"] = "tsql_datalength", ["ISNUMERIC"] = "isnumeric",
        };

        /// <summary>Translates the tokens of one SELECT/INSERT/UPDATE/DELETE (or DDL expression part) into SQLite SQL.</summary>
        public static string Translate(List<Token> t, Ctx ctx)
        {
            t = RewriteConverts(t);
            var outp = new List<string>();
            for (int i = 0; i < t.Count; i++)
            {
                var x = t[i];
                var prev = i > 0 ? t[i - 1] : null;
                var next = i + 1 < t.Count ? t[i + 1] : null;
                if (x.Kind == TK.Word && next != null && next.Kind == TK.LParen)
                {
                    if (FuncMap.TryGetValue(x.Value, out var f)) { outp.Add(f); continue; }
                    outp.Add(x.Value); continue;
                }
                // Table hints such as NOLOCK or UPDLOCK are removed, so none of SQL Server's
                // locking behaviour is carried over.
                if (next != null && next.Kind == TK.LParen && i + 2 < t.Count && Hints.Contains(t[i + 2].Value) && x.Is("WITH"))
                { i = Match(t, i + 1); continue; }
                if (x.Kind == TK.LParen && next != null && Hints.Contains(next.Value) && next.Kind == TK.Word && prev != null && prev.IsName)
                { i = Match(t, i); continue; }
                // TOP n PERCENT loses PERCENT here, so TOP 10 PERCENT returns at most 10 rows, not
                // a tenth of them as in SQL Server; WITH TIES is not handled.
                if (x.Is("TOP") && prev != null && (prev.Is("SELECT") || prev.Is("DISTINCT")) && next != null)
                {
                    if (next.Kind == TK.LParen) { int c = Match(t, i + 1); ctx.Limit = string.Join(" ", t.Skip(i + 2).Take(c - i - 2).Select(z => z.Text)); i = c; }
                    else { ctx.Limit = next.Text; i++; }
                    if (i + 1 < t.Count && t[i + 1].Is("PERCENT")) i++;
                    continue;
                }
                if (x.IsName && !(x.Kind == TK.Word && IsKeyword(x.Value)))
                {
                    if (prev != null && prev.Kind == TK.Dot) { outp.Add(Q(x.Value)); continue; }
                    var parts = NameAt(t, i, out int nx);
                    if (nx < t.Count && t[nx].Kind == TK.Dot && nx + 1 < t.Count && t[nx + 1].Text == "*")
                    { outp.Add(ObjectName(parts, ctx) + ".*"); i = nx + 1; continue; }
                    outp.Add(ObjectName(parts, ctx)); i = nx - 1; continue;
                }
                if (x.Kind == TK.String)
                {
                    if (prev != null && prev.Is("AS")) { outp.Add(Q(x.Value)); continue; }
                    outp.Add(Lit(x.Value) + (ctx.Dml && !x.NoCollate ? " COLLATE TSQL" : "")); continue;
                }
                if (x.Kind == TK.Param)
                {
                    if (x.Text.StartsWith("@@"))
                    {
                        switch (x.Text.ToUpperInvariant())
                        {
                            case "@@IDENTITY": outp.Add("last_insert_rowid()"); break;
                            // SQLite's changes() counts only rows changed by the last INSERT,
                            // UPDATE or DELETE, so after a SELECT this does not give the row count
                            // SQL Server's @@ROWCOUNT would.
                            case "@@ROWCOUNT": outp.Add("changes()"); break;
                            case "@@VERSION": outp.Add(Lit("Microsoft SQL Server 2014 (stand-in on SQLite " + "for this program's tests)")); break;
                            case "@@SERVERNAME": outp.Add("serverproperty('ServerName')"); break;
                            // Every connection sees the same id here, while SQL Server gives each
                            // session its own.
                            case "@@SPID": outp.Add("51"); break;
                            // Any other @@ variable reads as 0, so @@TRANCOUNT stays 0 even inside
                            // a transaction, unlike SQL Server.
                            default: outp.Add("0"); break;
                        }
                        continue;
                    }
                    var pn = ctx.ParamName(x.Text);
                    outp.Add(ctx.Dml && ctx.IsStringParam(pn) ? pn + " COLLATE TSQL" : pn); continue;
                }
                if (x.Kind == TK.Op && x.Text == "+")
                {
                    // + becomes concatenation only next to a string literal or string parameter,
                    // so two string columns joined by + are added as numbers by SQLite, while SQL
                    // Server concatenates them by their type.
                    bool str(Token z) => z != null && (z.Kind == TK.String && !z.NoCollate || z.Kind == TK.Param && ctx.IsStringParam(ctx.ParamName(z.Text)));
                    outp.Add(str(prev) || str(next) ? "||" : "+"); continue;
                }
                if (x.Kind == TK.Op && (x.Text == "!<" || x.Text == "!>")) { outp.Add(x.Text == "!<" ? ">=" : "<="); continue; }
                if (x.Kind == TK.Dot) { outp.Add("."); continue; }
                outp.Add(x.Text);
            }
            var sb = new StringBuilder();
            for (int i = 0; i < outp.Count; i++)
            {
                if (i > 0 && outp[i] != "." && outp[i - 1] != ".") sb.Append(' ');
                sb.Append(outp[i]);
            }
            if (ctx.Limit != null) sb.Append(" LIMIT ").Append(ctx.Limit);
            return sb.ToString();
        }

        static readonly HashSet<string> Hints = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "NOLOCK","ROWLOCK","UPDLOCK","HOLDLOCK","READUNCOMMITTED","READCOMMITTED","TABLOCK","TABLOCKX","PAGLOCK","READPAST","XLOCK","NOWAIT","SERIALIZABLE","REPEATABLEREAD","INDEX" };

        static readonly HashSet<string> Keywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT","FROM","WHERE","AND","OR","NOT","IN","IS","NULL","LIKE","AS","ON","JOIN","LEFT","RIGHT","INNER","OUTER","FULL","CROSS",
            "ORDER","BY","GROUP","HAVING","ASC","DESC","DISTINCT","ALL","INSERT","INTO","VALUES","UPDATE","SET","DELETE","UNION","EXISTS",
            "BETWEEN","CASE","WHEN","THEN","ELSE","END","TOP","ESCAPE","COLLATE","DEFAULT","PERCENT","EXCEPT","INTERSECT","ANY","SOME",
            "CREATE","TABLE","ALTER","ADD","DROP","CURRENT_TIMESTAMP","CAST","PRIMARY","KEY","CONSTRAINT","UNIQUE","CHECK","REFERENCES","FOREIGN","INDEX","WITH","OFFSET","ROWS","FETCH","NEXT","ONLY","OVER","PARTITION",
        };
        static bool IsKeyword(string w) => Keywords.Contains(w);

        // ---------------------------------------------------------------- select list

        public sealed class SelItem { public List<Token> Expr; public string Alias; public bool Star; }

        /// <summary>Splits the top-level select list of a SELECT statement.</summary>
        public static List<SelItem> SelectItems(List<Token> t)
        {
            var items = new List<SelItem>();
            int i = 0;
            while (i < t.Count && !t[i].Is("SELECT")) i++;
            i++;
            if (i < t.Count && (t[i].Is("DISTINCT") || t[i].Is("ALL"))) i++;
            if (i < t.Count && t[i].Is("TOP")) { i++; if (i < t.Count && t[i].Kind == TK.LParen) i = Match(t, i) + 1; else i++; if (i < t.Count && t[i].Is("PERCENT")) i++; }
            var cur = new List<Token>(); int d = 0;
            for (; i <= t.Count; i++)
            {
                var x = i < t.Count ? t[i] : null;
                if (x == null || d == 0 && (x.Kind == TK.Comma || x.Is("FROM") || x.Is("INTO") || x.Is("WHERE") || x.Is("ORDER") || x.Is("GROUP") || x.Is("UNION") || x.Is("HAVING")))
                {
                    if (cur.Count > 0)
                    {
                        var it = new SelItem { Expr = cur };
                        int n = cur.Count;
                        if (n == 1 && cur[0].Text == "*" || n >= 2 && cur[n - 1].Text == "*" && cur[n - 2].Kind == TK.Dot) it.Star = true;
                        else if (n >= 3 && cur[n - 2].Is("AS")) { it.Alias = cur[n - 1].Value; it.Expr = cur.Take(n - 2).ToList(); }
                        else if (n >= 3 && cur[1].Kind == TK.Op && cur[1].Text == "=" && cur[0].IsName) { it.Alias = cur[0].Value; it.Expr = cur.Skip(2).ToList(); }
                        else if (n >= 2 && (cur[n - 1].IsName || cur[n - 1].Kind == TK.String) && (cur[n - 2].Kind == TK.RParen || cur[n - 2].IsName || cur[n - 2].Kind == TK.String || cur[n - 2].Kind == TK.Number))
                        { it.Alias = cur[n - 1].Value; it.Expr = cur.Take(n - 1).ToList(); }
                        items.Add(it);
                    }
                    cur = new List<Token>();
                    if (x == null || x.Kind != TK.Comma) break;
                    continue;
                }
                if (x.Kind == TK.LParen) d++; else if (x.Kind == TK.RParen) d--;
                cur.Add(x);
            }
            return items;
        }

        /// <summary>The T-SQL type an expression yields, where it can be told from the text; null if unknown.</summary>
        public static string InferType(List<Token> e, Func<List<Token>, string> columnType)
        {
            if (e == null || e.Count == 0) return null;
            if (e[0].Kind == TK.LParen && Match(e, 0) == e.Count - 1) return InferType(e.GetRange(1, e.Count - 2), columnType);
            var x = e[0];
            if (x.Kind == TK.Word && e.Count > 1 && e[1].Kind == TK.LParen)
            {
                int close = Match(e, 1);
                var args = new List<List<Token>>(); var cur = new List<Token>(); int d = 0;
                for (int k = 2; k < close; k++)
                {
                    if (e[k].Kind == TK.LParen) d++; else if (e[k].Kind == TK.RParen) d--;
                    if (d == 0 && e[k].Kind == TK.Comma) { args.Add(cur); cur = new List<Token>(); continue; }
                    cur.Add(e[k]);
                }
                if (cur.Count > 0) args.Add(cur);
                string fn = x.Value.ToUpperInvariant();
                switch (fn)
                {
                    case "COUNT": case "LEN": case "CHARINDEX": case "DATALENGTH": case "ISNUMERIC": case "YEAR": case "MONTH": case "DAY": case "DATEDIFF": case "DATEPART": return "int";
                    case "COUNT_BIG": return "bigint";
                    // SQL Server types SYSDATETIME as datetime2(7) and DATEADD as the type of its
                    // date argument; here all four are datetime.
                    case "GETDATE": case "GETUTCDATE": case "SYSDATETIME": case "DATEADD": return "datetime";
                    case "CONVERT": case "TRY_CONVERT": return args.Count > 0 ? TypeText(args[0]) : null;
                    case "CAST": case "TRY_CAST":
                        {
                            int a = e.FindIndex(2, z => z.Is("AS"));
                            return a > 0 ? TypeText(e.Skip(a + 1).Take(close - a - 1)) : null;
                        }
                    case "SUM": case "MIN": case "MAX": case "ROUND": case "ABS": case "ISNULL": case "COALESCE": case "AVG": case "FLOOR": case "CEILING":
                        {
                            if (args.Count == 0) return null;
                            var a0 = args[0];
                            if (a0.Count > 0 && a0[0].Is("DISTINCT")) a0 = a0.Skip(1).ToList();
                            var r = InferType(a0, columnType);
                            // Unlike SQL Server, which keeps the argument's scale for SUM and uses
                            // a scale of at least 6 for AVG, any decimal here yields
                            // decimal(38,2).
                            if (r != null && fn == "SUM" && (r == "tinyint" || r == "smallint")) r = "int";
                            if (r != null && (fn == "SUM" || fn == "AVG") && r.StartsWith("decimal")) r = "decimal(38,2)";
                            return r;
                        }
                    // SQL Server derives these functions' types from their argument (varchar or
                    // nvarchar and its length); here they are always nvarchar(max).
                    case "UPPER": case "LOWER": case "LTRIM": case "RTRIM": case "SUBSTRING": case "REPLACE": case "LEFT": case "RIGHT": return "nvarchar(max)";
                    // SQL Server types NEWID as uniqueidentifier and SERVERPROPERTY as
                    // sql_variant; here both count as nvarchar(128).
                    case "SERVERPROPERTY": case "DB_NAME": case "NEWID": return "nvarchar(128)";
                }
                return null;
            }
            // An N'...' literal also gets varchar here, while SQL Server types it as nvarchar.
            if (e.Count == 1 && x.Kind == TK.String) return "varchar(" + Math.Max(1, x.Value.Length) + ")";
            // SQL Server types 1.5 as numeric(2,1), 1e5 as float and an integer beyond int's range
            // as numeric; here a dot gives float and anything else gives int.
            if (e.Count == 1 && x.Kind == TK.Number) return x.Text.Contains('.') ? "float" : "int";
            if (x.IsName) return columnType(e);
            return null;
        }
    }
}
