// Stand-in for Microsoft SQL Server in this program's tests and runs: runs translated T-SQL on SQLite
// (one file per database), the catalog views, database-level work (CREATE/ATTACH/DROP/USE/BACKUP/RESTORE)
// and the result sets with SQL Server's column metadata.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    sealed class SqlError : Exception
    {
        public int Number; public byte Class;
        public SqlError(int number, string msg, byte cls = 16) : base(msg) { Number = number; Class = cls; }
    }

    sealed class DbInfo { public string Name, Path, ClientPath; public int Id; public DateTime Created; }

    /// <summary>The server's list of databases (master's catalog), kept in &lt;data&gt;/databases.tsv.</summary>
    static class Registry
    {
        public static string DataDir;
        public static bool MakeMdf;   // build mode: unknown database names in three-part names mean the file being built
        static readonly Dictionary<string, DbInfo> dbs = new Dictionary<string, DbInfo>(StringComparer.OrdinalIgnoreCase);
        static string ListFile => System.IO.Path.Combine(DataDir, "databases.tsv");

        public static void Load(string dataDir)
        {
            DataDir = System.IO.Path.GetFullPath(dataDir);
            Directory.CreateDirectory(DataDir);
            dbs.Clear();
            if (File.Exists(ListFile))
                foreach (var line in File.ReadAllLines(ListFile))
                {
                    var f = line.Split('\t');
                    if (f.Length < 5) continue;
                    dbs[f[0]] = new DbInfo { Name = f[0], Path = f[1], ClientPath = f[2], Id = int.Parse(f[3]), Created = new DateTime(long.Parse(f[4])) };
                }
            int id = 1;
            foreach (var sys in new[] { "master", "tempdb", "model", "msdb" })
            {
                if (!dbs.ContainsKey(sys)) dbs[sys] = new DbInfo { Name = sys, Path = System.IO.Path.Combine(DataDir, sys + ".mdf"), Id = id, Created = DateTime.Now };
                id++;
            }
            Save();
        }
        static void Save()
        {
            File.WriteAllLines(ListFile, dbs.Values.OrderBy(d => d.Id).Select(d => string.Join("\t", d.Name, d.Path, d.ClientPath ?? "", d.Id, d.Created.Ticks)));
        }
        public static IEnumerable<DbInfo> All => dbs.Values.OrderBy(d => d.Id);
        public static DbInfo Find(string name) => name != null && dbs.TryGetValue(name, out var d) ? d : null;
        public static DbInfo Add(string name, string path, string clientPath)
        {
            var d = new DbInfo { Name = name, Path = path, ClientPath = clientPath, Id = dbs.Values.Max(x => x.Id) + 1, Created = DateTime.Now };
            if (d.Id < 5) d.Id = 5;
            dbs[name] = d; Save(); return d;
        }
        public static void Remove(string name) { dbs.Remove(name); Save(); }

        /// <summary>Maps a path as the client writes it to this machine (see the mapping at the top of Program.cs).</summary>
        public static string MapPath(string p)
        {
            p = (p ?? "").Trim().Replace('\\', '/');
            string root = "";
            if (p.Length >= 2 && char.IsLetter(p[0]) && p[1] == ':') { root = System.IO.Path.Combine(DataDir, char.ToUpperInvariant(p[0]).ToString()); p = p.Substring(2); }
            else if (!p.StartsWith("/")) root = DataDir;
            var parts = p.Split('/').Select(s => s == "." || s == ".." ? s : s.TrimEnd(' ', '.'));
            var rel = string.Join("/", parts.Where(s => s.Length > 0));
            return root.Length > 0 ? System.IO.Path.Combine(root, rel) : "/" + rel;
        }
    }

    sealed class Session
    {
        public string Database, LoginDatabase;
        public bool FmtOnly, NoBrowse, NoCount;
        public SqliteConnection Tx;   // while a SqlTransaction is open: the connection holding it
        public string TxDb;
    }

    /// <summary>Runs one batch or one sp_executesql call for a session and writes the reply tokens.</summary>
    sealed class Engine
    {
        readonly Session s;
        readonly TokenWriter w;
        readonly bool rpc;
        readonly Dictionary<string, object> pars;
        SqliteConnection conn;
        string connDb;
        readonly HashSet<string> attached = new HashSet<string>(StringComparer.OrdinalIgnoreCase);

        public Engine(Session s, TokenWriter w, bool rpc, Dictionary<string, object> pars)
        {
            this.s = s; this.w = w; this.rpc = rpc; this.pars = pars ?? new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        }

        byte DoneToken => rpc ? (byte)0xFF : (byte)0xFD;

        /// <summary>Runs the batch; returns false when it ended with an error.</summary>
        public bool Run(string sql)
        {
            try
            {
                Exec(TSql.Parse(sql));
                return !HadError;
            }
            catch (SqlError e) { w.Error(e.Number, e.Class, e.Message); w.Done(DoneToken, TokenWriter.DONE_ERROR, 0, 0); return false; }
            catch (SqliteException e) { var m = Map(e); w.Error(m.Number, m.Class, m.Message); w.Done(DoneToken, TokenWriter.DONE_ERROR, 0, 0); return false; }
            catch (Exception e) when (e is InvalidOperationException || e is FormatException || e is NotSupportedException || e is ArgumentException || e is IOException || e is UnauthorizedAccessException || e is OverflowException || e is InvalidCastException)
            {
                var m = Regex.IsMatch(e.Message, "Must add values") ? Map(new SqliteException(e.Message, 1)) : new SqlError(50000, e.Message);
                w.Error(m.Number, m.Class, m.Message); w.Done(DoneToken, TokenWriter.DONE_ERROR, 0, 0); return false;
            }
            finally { CloseConn(); }
        }

        // ------------------------------------------------------------ connections

        public static void Register(SqliteConnection c, Func<string> dbName)
        {
            c.CreateCollation("TSQL", (a, b) => string.Compare(a.TrimEnd(' '), b.TrimEnd(' '), StringComparison.OrdinalIgnoreCase));
            c.CreateFunction("getdate", () => DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture));
            c.CreateFunction("tsql_len", (object x) => N(x) == null ? null : (object)(long)Str(x).TrimEnd(' ').Length);
            c.CreateFunction("tsql_datalength", (object x) => N(x) == null ? null : (object)(long)(x is byte[] b ? b.Length : Str(x).Length * 2));
            c.CreateFunction("tsql_left", (object x, object n) => N(x) == null || N(n) == null ? null : (object)Str(x).Substring(0, (int)Math.Min(Str(x).Length, Math.Max(0, Convert.ToInt64(n)))));
            c.CreateFunction("tsql_right", (object x, object n) => { if (N(x) == null || N(n) == null) return null; var t = Str(x); int k = (int)Math.Min(t.Length, Math.Max(0, Convert.ToInt64(n))); return (object)t.Substring(t.Length - k); });
            c.CreateFunction("charindex", (object f, object x) => N(f) == null || N(x) == null ? null : (object)(long)(Str(x).IndexOf(Str(f), StringComparison.OrdinalIgnoreCase) + 1));
            c.CreateFunction("charindex", (object f, object x, object st) =>
            {
                if (N(f) == null || N(x) == null) return null;
                int start = Math.Max(0, (int)Convert.ToInt64(N(st) ?? 1L) - 1); var t = Str(x);
                return start > t.Length ? 0L : (object)(long)(t.IndexOf(Str(f), start, StringComparison.OrdinalIgnoreCase) + 1);
            });
            c.CreateFunction("replace", (object x, object a, object b) =>
            {
                if (N(x) == null || N(a) == null || N(b) == null) return null;
                var sa = Str(a); if (sa.Length == 0) return Str(x);
                return (object)Regex.Replace(Str(x), Regex.Escape(sa), Str(b).Replace("$", "$$"), RegexOptions.IgnoreCase);
            });
            c.CreateFunction("upper", (object x) => N(x) == null ? null : (object)Str(x).ToUpperInvariant());
            c.CreateFunction("lower", (object x) => N(x) == null ? null : (object)Str(x).ToLowerInvariant());
            c.CreateFunction("isnumeric", (object x) => N(x) == null ? 0L : (x is long || x is double) ? 1L : double.TryParse(Str(x), NumberStyles.Any, CultureInfo.InvariantCulture, out _) ? 1L : 0L);
            c.CreateFunction("newid", () => Guid.NewGuid().ToString().ToUpperInvariant());
            c.CreateFunction("db_name", () => dbName());
            c.CreateFunction("serverproperty", (object x) =>
            {
                switch ((Str(x) ?? "").ToLowerInvariant())
                {
                    case "servername": case "machinename": case "computernamephysicalnetbios": return Environment.MachineName;
                    case "productversion": return "12.0.4100.1";
                    case "productlevel": return "SP1";
                    case "edition": return "Express Edition (64-bit)";
                    case "engineedition": return "4";
                    case "collation": return "SQL_Latin1_General_CP1_CI_AS";
                    case "instancename": return null;
                    default: return null;
                }
            });
            c.CreateFunction("tsql_convert", (string t, object x) => Values.Convert(t, N(x)));
            c.CreateFunction("tsql_convert", (string t, object x, object style) => Values.Convert(t, N(x)));
        }
        static object N(object x) => x is DBNull ? null : x;
        static string Str(object x) => x == null || x is DBNull ? null : x is double d ? Values.FloatText(d) : Convert.ToString(x, CultureInfo.InvariantCulture);

        public static SqliteConnection Open(string path, Func<string> dbName)
        {
            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path));
            var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = path, Pooling = false }.ToString());
            c.Open();
            Register(c, dbName);
            Exec1(c, "PRAGMA synchronous = OFF");
            return c;
        }

        SqliteConnection Conn
        {
            get
            {
                if (conn != null && connDb == s.Database) return conn;
                CloseConn();
                if (s.Tx != null && string.Equals(s.TxDb, s.Database, StringComparison.OrdinalIgnoreCase)) { conn = s.Tx; connDb = s.Database; return conn; }
                var d = Registry.Find(s.Database) ?? throw new SqlError(911, $"Database '{s.Database}' does not exist. Make sure that the name is entered correctly.");
                if (d.Id > 4 && !File.Exists(d.Path)) throw new SqlError(945, $"Database '{d.Name}' cannot be opened due to inaccessible files or insufficient memory or disk space.  See the SQL Server errorlog for details.", 14);
                conn = Open(d.Path, () => s.Database); connDb = s.Database;
                return conn;
            }
        }
        void CloseConn() { if (conn != s.Tx) conn?.Dispose(); conn = null; attached.Clear(); }

        /// <summary>A transaction manager request (the TM_ request type): begin (5) makes the session's batches
        /// run on one connection holding a transaction until commit (7) or rollback (8) ends it.</summary>
        public static void Transaction(Session s, TokenWriter w, int request)
        {
            try
            {
                if (request == 5)
                {
                    var d = Registry.Find(s.Database) ?? throw new SqlError(911, $"Database '{s.Database}' does not exist. Make sure that the name is entered correctly.");
                    s.Tx?.Dispose();
                    s.Tx = Open(d.Path, () => s.Database); s.TxDb = s.Database;
                    Exec1(s.Tx, "BEGIN");
                }
                else if ((request == 7 || request == 8) && s.Tx != null)
                {
                    var c = s.Tx; s.Tx = null;
                    using (c) Exec1(c, request == 7 ? "COMMIT" : "ROLLBACK");
                }
                w.Done(0xFD, 0, 0, 0);
            }
            catch (SqlError e) { w.Error(e.Number, e.Class, e.Message); w.Done(0xFD, TokenWriter.DONE_ERROR, 0, 0); }
            catch (SqliteException e) { var m = Map(e); w.Error(m.Number, m.Class, m.Message); w.Done(0xFD, TokenWriter.DONE_ERROR, 0, 0); }
        }

        void Prepare(TSql.Ctx ctx)
        {
            var c = Conn;
            foreach (var db in ctx.Attach)
            {
                if (attached.Contains(db)) continue;
                var d = Registry.Find(db);
                if (d == null) throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
                Exec1(c, $"ATTACH DATABASE {TSql.Lit(d.Path)} AS {TSql.Q(db)}");
                attached.Add(db);
            }
            foreach (var cat in ctx.Catalogs) Catalog.Build(c, cat, s.Database);
        }

        static void Exec1(SqliteConnection c, string sql)
        {
            using var cmd = c.CreateCommand(); cmd.CommandText = sql; cmd.ExecuteNonQuery();
        }

        SqliteCommand Cmd(string sql)
        {
            foreach (Match pm in Regex.Matches(Regex.Replace(sql, "'(?:[^']|'')*'", ""), @"(?<![\w@])@\w+"))
                if (!pars.ContainsKey(pm.Value)) throw new SqlError(137, $"Must declare the scalar variable \"{pm.Value}\".", 15);
            var cmd = Conn.CreateCommand();
            cmd.CommandText = sql;
            cmd.CommandTimeout = 0;
            foreach (var p in pars)
            {
                if (sql.IndexOf(p.Key, StringComparison.OrdinalIgnoreCase) < 0) continue;
                object v = p.Value;
                if (v is DateTime dt) v = dt.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
                else if (v is bool b) v = b ? 1L : 0L;
                else if (v is byte by) v = (long)by;
                else if (v is short sh) v = (long)sh;
                else if (v is int i) v = (long)i;
                cmd.Parameters.AddWithValue(p.Key, v ?? DBNull.Value);
            }
            return cmd;
        }

        TSql.Ctx NewCtx() => new TSql.Ctx
        {
            CurrentDb = s.Database,
            IsStringParam = n => pars.TryGetValue(n, out var v) && v is string,
            IsMain = db => Registry.MakeMdf && Registry.Find(db) == null,
            ParamName = n => pars.Keys.FirstOrDefault(k => string.Equals(k, n, StringComparison.OrdinalIgnoreCase)) ?? n,
        };

        // ------------------------------------------------------------ statements

        // errors after which SQL Server goes on with the next statement of the batch (the others end the batch)
        static readonly HashSet<int> StatementLevel = new HashSet<int> { 2627, 2601, 515, 547, 8152, 2714, 2705, 1801, 3701 };
        public bool HadError;

        void Exec(List<Stmt> list)
        {
            foreach (var st in list)
            {
                SqlError err;
                try { Exec(st); continue; }
                catch (SqlError e) when (StatementLevel.Contains(e.Number)) { err = e; }
                catch (SqliteException e) when (StatementLevel.Contains(Map(e).Number)) { err = Map(e); }
                w.Error(err.Number, err.Class, err.Message); w.Done(DoneToken, TokenWriter.DONE_ERROR, 0, 0);
                HadError = true;
            }
        }

        void Exec(Stmt st)
        {
            switch (st.Kind)
            {
                case "IF":
                    {
                        var ctx = NewCtx();
                        var sql = "SELECT CASE WHEN " + TSql.Translate(st.Cond, ctx) + " THEN 1 ELSE 0 END";
                        Prepare(ctx);
                        using var cmd = Cmd(sql);
                        bool yes = Convert.ToInt64(cmd.ExecuteScalar()) == 1;
                        if (yes) { if (st.Then != null) Exec(st.Then); }
                        else if (st.Else != null) Exec(st.Else);
                        return;
                    }
                case "BLOCK": Exec(st.Body); return;
                case "SELECT": case "WITH": Select(st.Toks); return;
                case "INSERT": case "UPDATE": case "DELETE": Dml(st); return;
                case "CREATE": Create(st.Toks); return;
                case "ALTER": Alter(st.Toks); return;
                case "DROP": Drop(st.Toks); return;
                case "USE": Use(st.Toks[1].Value); Done(0, 0); return;
                case "SET": Set(st.Toks); return;
                case "BACKUP": Backup(st.Toks); return;
                case "RESTORE": Restore(st.Toks); return;
                case "TRUNCATE":
                    {
                        var ctx = NewCtx();
                        var name = TSql.ObjectName(TSql.NameAt(st.Toks, 2, out _), ctx);
                        Prepare(ctx);
                        using (var cmd = Cmd("DELETE FROM " + name)) cmd.ExecuteNonQuery();
                        try { using var c2 = Cmd("DELETE FROM sqlite_sequence WHERE name = " + TSql.Lit(st.Toks.Last().Value)); c2.ExecuteNonQuery(); } catch (SqliteException) { }
                        Done(0, 0); return;
                    }
                case "BEGIN": case "COMMIT": case "ROLLBACK": Done(0, 0); return; // each statement commits on its own here
                case "PRINT": w.Info(0, st.Toks.Count > 1 ? st.Toks[1].Value : ""); Done(0, 0); return;
                case "GO": return;
                default:
                    throw new SqlError(102, $"Incorrect syntax near '{st.Toks[0].Text}'. (the stand-in does not run {st.Kind} statements)", 15);
            }
        }

        void Done(ushort curCmd, long count, bool counted = false)
        {
            ushort status = counted && !s.NoCount ? TokenWriter.DONE_COUNT : (ushort)0;
            w.Done(DoneToken, status, curCmd, count);
        }

        void Use(string db)
        {
            if (Registry.MakeMdf) return;
            var d = Registry.Find(db) ?? throw new SqlError(911, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
            string old = s.Database;
            s.Database = d.Name;
            w.EnvChange(1, d.Name, old);
            w.Info(5701, $"Changed database context to '{d.Name}'.");
        }

        void Set(List<Token> t)
        {
            if (t.Count > 1 && t[1].Kind == TK.Param) throw new SqlError(137, $"Must declare the scalar variable \"{t[1].Text}\".", 15);
            for (int i = 1; i < t.Count; i++)
            {
                bool? on = null;
                int j = i + 1;
                while (j < t.Count && !(t[j].Is("ON") || t[j].Is("OFF"))) j++;
                if (j < t.Count) on = t[j].Is("ON");
                for (int k = i; k < j && k < t.Count; k++)
                {
                    if (t[k].Is("FMTONLY")) s.FmtOnly = on == true;
                    else if (t[k].Is("NO_BROWSETABLE")) s.NoBrowse = on == true;
                    else if (t[k].Is("NOCOUNT")) s.NoCount = on == true;
                }
                i = j;
            }
        }

        // ------------------------------------------------------------ SELECT

        sealed class ColInfo { public string Table, Schema, Column; public bool NotNull, Pk, Identity; }

        readonly Dictionary<string, List<(string name, string type, bool notnull, int pk)>> tinfo = new Dictionary<string, List<(string, string, bool, int)>>(StringComparer.OrdinalIgnoreCase);

        List<(string name, string type, bool notnull, int pk)> TableInfo(string schema, string table)
        {
            string key = schema + "." + table;
            if (tinfo.TryGetValue(key, out var l)) return l;
            l = new List<(string, string, bool, int)>();
            using (var cmd = Conn.CreateCommand())
            {
                cmd.CommandText = $"PRAGMA {TSql.Q(schema)}.table_info({TSql.Q(table)})";
                using var rd = cmd.ExecuteReader();
                while (rd.Read()) l.Add((rd.GetString(1), rd.IsDBNull(2) ? "" : rd.GetString(2), rd.GetInt64(3) != 0, (int)rd.GetInt64(5)));
            }
            tinfo[key] = l;
            return l;
        }

        /// <summary>Declared type of a column named by the tokens (a column of one of the statement's tables).</summary>
        string ColumnTypeOf(List<Token> stmt, List<Token> nameToks, TSql.Ctx ctx)
        {
            string col = nameToks[nameToks.Count - 1].Value;
            for (int i = 0; i + 1 < stmt.Count; i++)
            {
                if (!(stmt[i].Is("FROM") || stmt[i].Is("JOIN")) || !stmt[i + 1].IsName) continue;
                var parts = TSql.NameAt(stmt, i + 1, out _);
                var (schema, table) = Resolve(parts, ctx);
                foreach (var c in TableInfo(schema, table))
                    if (string.Equals(c.name, col, StringComparison.OrdinalIgnoreCase))
                        return c.type == "INTEGER" ? "bigint" : c.type;
            }
            return null;
        }

        (string schema, string table) Resolve(List<string> parts, TSql.Ctx ctx)
        {
            var n = TSql.ObjectName(parts, ctx);
            var m = Regex.Match(n, "^(?:(main|temp|`(?:[^`]|``)*`)\\.)?`((?:[^`]|``)*)`$");
            if (!m.Success) return ("main", parts.Last());
            string schema = m.Groups[1].Success ? m.Groups[1].Value.Trim('`').Replace("``", "`") : "main";
            return (schema, m.Groups[2].Value.Replace("``", "`"));
        }

        void Select(List<Token> toks)
        {
            var ctx = NewCtx();
            string sql = TSql.Translate(toks, ctx);
            Prepare(ctx);
            var items = TSql.SelectItems(toks);
            bool aligned = items.Count > 0 && !items.Any(i => i.Star);
            using var cmd = Cmd(sql);
            using var rd = cmd.ExecuteReader();
            int n = rd.FieldCount;
            var schemaTable = rd.GetSchemaTable();
            var cols = new List<ColType>(); var infos = new List<ColInfo>();
            var rows = new List<object[]>();
            if (!s.FmtOnly)
                while (rd.Read()) { var r = new object[n]; for (int i = 0; i < n; i++) r[i] = rd.IsDBNull(i) ? null : rd.GetValue(i); rows.Add(r); }
            for (int i = 0; i < n; i++)
            {
                var row = schemaTable.Rows[i];
                var info = new ColInfo();
                string bt = row["BaseTableName"] as string, bc = row["BaseColumnName"] as string, cat = row["BaseCatalogName"] as string;
                var item = aligned && items.Count == n ? items[i] : null;
                string decl = null;
                if (!string.IsNullOrEmpty(bt) && !string.IsNullOrEmpty(bc) && (item == null || item.Expr.All(z => z.IsName || z.Kind == TK.Dot)))
                {
                    var ti = TableInfo(cat ?? "main", bt).FirstOrDefault(c => string.Equals(c.name, bc, StringComparison.OrdinalIgnoreCase));
                    if (ti.name != null)
                    {
                        info.Table = bt; info.Schema = cat ?? "main"; info.Column = ti.name; info.NotNull = ti.notnull; info.Pk = ti.pk > 0;
                        info.Identity = ti.type == "INTEGER" && ti.pk > 0;
                        decl = info.Identity ? "bigint" : ti.type;
                        if (info.Identity) info.NotNull = true;
                    }
                }
                if (decl == null && item != null) decl = TSql.InferType(item.Expr, e => ColumnTypeOf(toks, e, ctx));
                if (decl == null)
                {
                    var v = rows.Select(r => r[i]).FirstOrDefault(x => x != null);
                    decl = v is long l ? (l >= int.MinValue && l <= int.MaxValue ? "int" : "bigint") : v is double ? "float" : v == null ? "int" : "nvarchar(max)";
                }
                var ct = ColType.Parse(decl);
                ct.Identity = info.Identity;
                ct.Nullable = !info.NotNull;
                ct.Updatable = info.Table != null && !info.Identity;
                string name = rd.GetName(i);
                if (item != null) name = item.Alias ?? (item.Expr.All(z => z.IsName || z.Kind == TK.Dot) ? item.Expr.Last().Value : "");
                ct.ColName = name;
                cols.Add(ct); infos.Add(info);
            }
            // values to the column types; a NULL in a NOT NULL column (outer joins) makes the column nullable
            foreach (var r in rows)
                for (int i = 0; i < n; i++)
                {
                    r[i] = Values.ForColumn(cols[i], r[i]);
                    if (r[i] == null && !cols[i].Nullable) cols[i].Nullable = true;
                }
            w.ColMetadata(cols);
            if (s.NoBrowse)
            {
                var tables = new List<(string schema, string table)>();
                var ci = new List<(byte, byte, string)>();
                for (int i = 0; i < n; i++)
                {
                    var info = infos[i];
                    if (info.Table == null) { ci.Add((0, 0x04, null)); continue; }
                    int k = tables.FindIndex(x => x.schema == info.Schema && x.table == info.Table);
                    if (k < 0) { tables.Add((info.Schema, info.Table)); k = tables.Count - 1; }
                    byte st = (byte)(info.Pk ? 0x08 : 0);
                    if (!string.Equals(cols[i].ColName, info.Column, StringComparison.Ordinal)) st |= 0x20;
                    ci.Add(((byte)(k + 1), st, info.Column));
                }
                w.TabName(tables.Select(x => x.schema == "main" ? new[] { "dbo", x.table } : x.schema == "temp" ? new[] { x.table } : new[] { x.schema, "dbo", x.table }).ToList());
                w.ColInfo(ci);
            }
            foreach (var r in rows) w.Row(cols, r);
            Done(0xC1, rows.Count, true);
        }

        // ------------------------------------------------------------ INSERT / UPDATE / DELETE

        void Dml(Stmt st)
        {
            var toks = st.Toks;
            var ctx = NewCtx();
            if (st.Kind == "INSERT")
            {
                int i = 1; if (i < toks.Count && toks[i].Is("INTO")) i++;
                if (i < toks.Count && toks[i].IsName)
                {
                    var parts = TSql.NameAt(toks, i, out int nx);
                    if (nx < toks.Count && (toks[nx].Is("VALUES") || toks[nx].Is("SELECT")))
                    {
                        var (schema, table) = Resolve(parts, ctx);
                        Prepare(ctx);
                        var ti = TableInfo(schema, table);
                        if (ti.Any(c => c.type == "INTEGER" && c.pk > 0))
                        {
                            var ins = new List<Token> { new Token(TK.LParen, "(") };
                            foreach (var c in ti.Where(c => !(c.type == "INTEGER" && c.pk > 0)))
                            { if (ins.Count > 1) ins.Add(new Token(TK.Comma, ",")); ins.Add(new Token(TK.Quoted, TSql.Q(c.name), c.name)); }
                            ins.Add(new Token(TK.RParen, ")"));
                            toks = toks.Take(nx).Concat(ins).Concat(toks.Skip(nx)).ToList();
                        }
                    }
                }
            }
            string sql = TSql.Translate(toks, ctx);
            Prepare(ctx);
            ushort cur = st.Kind == "INSERT" ? (ushort)0xC3 : st.Kind == "DELETE" ? (ushort)0xC4 : (ushort)0xC5;
            if (s.FmtOnly) { Done(cur, 0); return; }
            using var cmd = Cmd(sql);
            int count = cmd.ExecuteNonQuery();
            Done(cur, count, true);
        }

        // ------------------------------------------------------------ DDL

        void Create(List<Token> t)
        {
            int i = 1;
            if (t.Count > i && (t[i].Is("UNIQUE") || t[i].Is("CLUSTERED") || t[i].Is("NONCLUSTERED"))) { CreateIndex(t); return; }
            if (t.Count > i && t[i].Is("INDEX")) { CreateIndex(t); return; }
            if (t.Count > i && t[i].Is("TABLE")) { CreateTable(t); return; }
            if (t.Count > i && t[i].Is("DATABASE")) { if (Registry.MakeMdf) Done(0, 0); else CreateDatabase(t); return; }
            if (t.Count > i && t[i].Is("VIEW"))
            {
                var ctx = NewCtx();
                int a = t.FindIndex(z => z.Is("AS"));
                var name = TSql.ObjectName(TSql.NameAt(t, 2, out _), ctx);
                var sql = "CREATE VIEW " + name + " AS " + TSql.Translate(t.Skip(a + 1).ToList(), ctx);
                Prepare(ctx);
                using (var cmd = Cmd(sql)) cmd.ExecuteNonQuery();
                Done(0, 0); return;
            }
            throw new SqlError(102, $"Incorrect syntax near '{(t.Count > 1 ? t[1].Text : "CREATE")}'. (the stand-in creates tables, indexes, views and databases only)", 15);
        }

        static bool IsTextType(string type) => Regex.IsMatch(type, "char|text|xml|sysname", RegexOptions.IgnoreCase);

        /// <summary>Translates one T-SQL column definition; returns null for table constraints (collected in pk/unique).</summary>
        string ColumnDef(List<Token> d, TSql.Ctx ctx, List<string> pk, List<List<string>> unique, out bool identity, out string colName)
        {
            identity = false; colName = null;
            int i = 0;
            if (d[0].Is("CONSTRAINT")) i = 2;
            if (d[i].Is("PRIMARY") || d[i].Is("UNIQUE"))
            {
                bool isPk = d[i].Is("PRIMARY");
                int p = d.FindIndex(i, z => z.Kind == TK.LParen);
                var cols = new List<string>();
                if (p >= 0) for (int k = p + 1; k < d.Count && d[k].Kind != TK.RParen; k++) if (d[k].IsName && !d[k].Is("ASC") && !d[k].Is("DESC")) cols.Add(d[k].Value);
                if (isPk) pk.AddRange(cols); else unique.Add(cols);
                return null;
            }
            if (d[i].Is("FOREIGN") || d[i].Is("CHECK") || d[i].Is("INDEX")) return null;
            colName = d[0].Value;
            i = 1;
            if (i < d.Count && d[i].Is("AS")) return null; // computed column: not kept
            var type = new StringBuilder();
            if (i < d.Count && d[i].IsName) { type.Append(d[i].Value.ToLowerInvariant()); i++; }
            if (i < d.Count && d[i].IsName && (d[i].Is("PRECISION") || d[i].Is("VARYING"))) i++;
            if (i < d.Count && d[i].Kind == TK.LParen)
            {
                int c = i; type.Append('(');
                for (c = i + 1; c < d.Count && d[c].Kind != TK.RParen; c++) type.Append(d[c].Is("MAX") ? "-1" : d[c].Text);
                type.Append(')'); i = c + 1;
            }
            string typeText = type.Length == 0 ? "nvarchar(-1)" : type.ToString();
            bool notNull = false, isPkCol = false, isUnique = false; string def = null;
            for (; i < d.Count; i++)
            {
                var x = d[i];
                if (x.Is("IDENTITY")) { identity = true; if (i + 1 < d.Count && d[i + 1].Kind == TK.LParen) i = MatchIdx(d, i + 1); }
                else if (x.Is("NOT") && i + 1 < d.Count && d[i + 1].Is("NULL")) { notNull = true; i++; }
                else if (x.Is("NOT") && i + 1 < d.Count && d[i + 1].Is("FOR")) i += 2;
                else if (x.Is("PRIMARY")) { isPkCol = true; i++; }
                else if (x.Is("UNIQUE")) isUnique = true;
                else if (x.Is("CONSTRAINT") || x.Is("COLLATE")) i++;
                else if (x.Is("DEFAULT"))
                {
                    int e = i + 1, end = e;
                    if (e < d.Count && d[e].Kind == TK.LParen) end = MatchIdx(d, e); 
                    var expr = d.GetRange(e, end - e + 1);
                    while (expr.Count > 2 && expr[0].Kind == TK.LParen && MatchIdx(expr, 0) == expr.Count - 1) expr = expr.GetRange(1, expr.Count - 2);
                    if (expr.Count >= 1 && (expr[0].Is("getdate") || expr[0].Is("sysdatetime") || expr[0].Is("CURRENT_TIMESTAMP"))) def = "CURRENT_TIMESTAMP";
                    else if (expr.Count >= 1 && expr[0].Is("newid")) def = null;
                    else { var c2 = NewCtx(); c2.Dml = false; def = "(" + TSql.Translate(expr, c2) + ")"; }
                    i = end;
                }
                else if (x.Is("CHECK") || x.Is("REFERENCES")) { while (i + 1 < d.Count && d[i + 1].Kind != TK.LParen) i++; if (i + 1 < d.Count) i = MatchIdx(d, i + 1); }
            }
            if (identity) return TSql.Q(colName) + " INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL";
            if (isPkCol) pk.Add(colName);
            if (isUnique) unique.Add(new List<string> { colName });
            return TSql.Q(colName) + " " + typeText + (notNull ? " NOT NULL" : "") + (def != null ? " DEFAULT " + def : "") + (IsTextType(typeText) ? " COLLATE TSQL" : "");
        }

        static int MatchIdx(List<Token> t, int open)
        {
            int d = 0;
            for (int i = open; i < t.Count; i++) { if (t[i].Kind == TK.LParen) d++; else if (t[i].Kind == TK.RParen && --d == 0) return i; }
            return t.Count - 1;
        }

        static List<List<Token>> SplitTop(List<Token> t, int from, int to)
        {
            var res = new List<List<Token>>(); var cur = new List<Token>(); int d = 0;
            for (int i = from; i < to; i++)
            {
                if (t[i].Kind == TK.LParen) d++; else if (t[i].Kind == TK.RParen) d--;
                if (d == 0 && t[i].Kind == TK.Comma) { if (cur.Count > 0) res.Add(cur); cur = new List<Token>(); continue; }
                cur.Add(t[i]);
            }
            if (cur.Count > 0) res.Add(cur);
            return res;
        }

        void CreateTable(List<Token> t)
        {
            var ctx = NewCtx(); ctx.Dml = false;
            var parts = TSql.NameAt(t, 2, out int nx);
            bool temp = parts.Last().StartsWith("#");
            var (schema, table) = temp ? ("temp", parts.Last()) : Resolve(parts, ctx);
            if (nx >= t.Count || t[nx].Kind != TK.LParen) throw new SqlError(102, $"Incorrect syntax near '{parts.Last()}'.", 15);
            int close = MatchIdx(t, nx);
            var defs = SplitTop(t, nx + 1, close);
            var pk = new List<string>(); var unique = new List<List<string>>();
            var cols = new List<string>(); string identityCol = null;
            foreach (var d in defs)
            {
                var c = ColumnDef(d, ctx, pk, unique, out bool ident, out string name);
                if (c != null) cols.Add(c);
                if (ident) identityCol = name;
            }
            if (identityCol != null)
            {
                if (pk.Count > 0 && !(pk.Count == 1 && string.Equals(pk[0], identityCol, StringComparison.OrdinalIgnoreCase))) unique.Add(pk.ToList());
                pk.Clear();
            }
            if (pk.Count > 0) cols.Add("PRIMARY KEY (" + string.Join(", ", pk.Select(TSql.Q)) + ")");
            foreach (var u in unique) if (u.Count > 0) cols.Add("UNIQUE (" + string.Join(", ", u.Select(TSql.Q)) + ")");
            Prepare(ctx);
            var sql = $"CREATE TABLE {TSql.Q(schema)}.{TSql.Q(table)} ({string.Join(", ", cols)})";
            if (s.FmtOnly) { Done(0, 0); return; }
            if (TableInfo(schema, table).Count > 0) throw new SqlError(2714, $"There is already an object named '{table}' in the database.");
            tinfo.Clear();
            using (var cmd = Cmd(sql)) cmd.ExecuteNonQuery();
            Done(0, 0);
        }

        void CreateIndex(List<Token> t)
        {
            bool uniq = t.Any(z => z.Is("UNIQUE"));
            int ix = t.FindIndex(z => z.Is("INDEX"));
            int on = t.FindIndex(z => z.Is("ON"));
            var ctx = NewCtx(); ctx.Dml = false;
            var parts = TSql.NameAt(t, on + 1, out int nx);
            var (schema, table) = Resolve(parts, ctx);
            int close = MatchIdx(t, nx);
            var cols = SplitTop(t, nx + 1, close).Select(d => TSql.Q(d[0].Value) + (d.Count > 1 && d[1].Is("DESC") ? " DESC" : ""));
            Prepare(ctx);
            var sql = $"CREATE {(uniq ? "UNIQUE " : "")}INDEX {TSql.Q(schema)}.{TSql.Q(table + "$" + t[ix + 1].Value)} ON {TSql.Q(table)} ({string.Join(", ", cols)})";
            using (var cmd = Cmd(sql)) cmd.ExecuteNonQuery();
            Done(0, 0);
        }

        void Alter(List<Token> t)
        {
            if (t.Count > 1 && t[1].Is("DATABASE"))
            {
                if (Registry.MakeMdf) { Done(0, 0); return; }
                var name = t[2].Kind == TK.Param ? Convert.ToString(pars.GetValueOrDefault(t[2].Text)) : t[2].Value;
                if (Registry.Find(name) == null) throw new SqlError(5011, $"User does not have permission to alter database '{name}', the database does not exist, or the database is not in a state that allows access checks.", 14);
                Done(0, 0); return; // options (TRUSTWORTHY, ENABLE_BROKER, SINGLE_USER, ...) have no meaning here
            }
            if (t.Count < 4 || !t[1].Is("TABLE")) throw new SqlError(102, "Incorrect syntax near 'ALTER'.", 15);
            var ctx = NewCtx(); ctx.Dml = false;
            var parts = TSql.NameAt(t, 2, out int nx);
            var (schema, table) = Resolve(parts, ctx);
            Prepare(ctx);
            if (TableInfo(schema, table).Count == 0) throw new SqlError(4902, $"Cannot find the object \"{table}\" because it does not exist or you do not have permissions.");
            var q = $"{TSql.Q(schema)}.{TSql.Q(table)}";
            if (t[nx].Is("ADD"))
            {
                int from = nx + 1;
                if (from < t.Count && t[from].Is("COLUMN")) from++;
                if (from < t.Count && (t[from].Is("CONSTRAINT") || t[from].Is("PRIMARY") || t[from].Is("FOREIGN") || t[from].Is("UNIQUE") || t[from].Is("CHECK") || t[from].Is("DEFAULT"))) { Done(0, 0); return; }
                var defs = SplitTop(t, from, t.Count);
                var existing = TableInfo(schema, table);
                var seen = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
                foreach (var d in defs)
                {
                    var name = d[0].Value;
                    if (existing.Any(c => string.Equals(c.name, name, StringComparison.OrdinalIgnoreCase)) || !seen.Add(name))
                        throw new SqlError(2705, $"Column names in each table must be unique. Column name '{name}' in table '{table}' is specified more than once.");
                }
                Exec1(Conn, "SAVEPOINT addcols");
                try
                {
                    foreach (var d in defs)
                    {
                        var c = ColumnDef(d, ctx, new List<string>(), new List<List<string>>(), out bool ident, out _);
                        if (c == null) continue;
                        if (ident) c = TSql.Q(d[0].Value) + " bigint";
                        if (c.Contains(" NOT NULL") && !c.Contains(" DEFAULT ")) c = c.Replace(" NOT NULL", "");
                        using var cmd = Cmd($"ALTER TABLE {q} ADD COLUMN {c}"); cmd.ExecuteNonQuery();
                    }
                    Exec1(Conn, "RELEASE addcols");
                }
                catch { Exec1(Conn, "ROLLBACK TO addcols"); Exec1(Conn, "RELEASE addcols"); throw; }
                tinfo.Clear();
                Done(0, 0); return;
            }
            if (t[nx].Is("DROP") && nx + 1 < t.Count && t[nx + 1].Is("COLUMN"))
            {
                foreach (var d in SplitTop(t, nx + 2, t.Count))
                { using var cmd = Cmd($"ALTER TABLE {q} DROP COLUMN {TSql.Q(d[0].Value)}"); cmd.ExecuteNonQuery(); }
                tinfo.Clear(); Done(0, 0); return;
            }
            Done(0, 0); // ALTER COLUMN, constraints, NOCHECK ...: kept as declared
        }

        void Drop(List<Token> t)
        {
            if (t.Count < 3) throw new SqlError(102, "Incorrect syntax near 'DROP'.", 15);
            int i = 2; bool ifExists = false;
            if (t[i].Is("IF") && i + 1 < t.Count && t[i + 1].Is("EXISTS")) { ifExists = true; i += 2; }
            if (t[1].Is("DATABASE"))
            {
                foreach (var d in SplitTop(t, i, t.Count))
                {
                    var name = d[0].Value;
                    var db = Registry.Find(name);
                    if (db == null) { if (ifExists) continue; throw new SqlError(3701, $"Cannot drop the database '{name}', because it does not exist or you do not have permission."); }
                    if (db.Id <= 4) throw new SqlError(3708, $"Cannot drop the database '{name}' because it is a system database.");
                    if (string.Equals(s.Database, db.Name, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, $"Cannot drop database \"{name}\" because it is currently in use.");
                    CloseConn();
                    Registry.Remove(db.Name);
                    if (File.Exists(db.Path)) File.Delete(db.Path);
                }
                Done(0, 0); return;
            }
            var ctx = NewCtx(); ctx.Dml = false;
            string kind = t[1].Value.ToUpperInvariant();
            foreach (var d in SplitTop(t, i, t.Count))
            {
                var parts = TSql.NameAt(d, 0, out _);
                var (schema, table) = Resolve(parts, ctx);
                Prepare(ctx);
                if (kind == "TABLE" && TableInfo(schema, table).Count == 0)
                {
                    if (ifExists) continue;
                    throw new SqlError(3701, $"Cannot drop the table '{table}', because it does not exist or you do not have permission.");
                }
                using var cmd = Cmd($"DROP {kind} {(ifExists ? "IF EXISTS " : "")}{TSql.Q(schema)}.{TSql.Q(table)}"); cmd.ExecuteNonQuery();
                tinfo.Clear();
            }
            Done(0, 0);
        }

        // ------------------------------------------------------------ databases

        string ValueOf(Token x) => x.Kind == TK.Param ? Convert.ToString(pars.GetValueOrDefault(x.Text), CultureInfo.InvariantCulture) : x.Value;

        void CreateDatabase(List<Token> t)
        {
            string name = ValueOf(t[2]);
            if (Registry.Find(name) != null) throw new SqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
            var files = new List<string>();
            for (int i = 3; i + 2 < t.Count; i++)
                if (t[i].Is("FILENAME") && t[i + 1].Text == "=") files.Add(ValueOf(t[i + 2]));
            bool attach = t.Any(z => z.Is("ATTACH") || z.Is("ATTACH_REBUILD_LOG"));
            string clientPath = files.FirstOrDefault(f => !f.TrimEnd().EndsWith(".ldf", StringComparison.OrdinalIgnoreCase));
            string path = clientPath != null ? Registry.MapPath(clientPath) : Path.Combine(Registry.DataDir, name + ".mdf");
            if (attach)
            {
                if (clientPath == null || !File.Exists(path))
                    throw new SqlError(5120, $"Unable to open the physical file \"{clientPath}\". Operating system error 2: \"2(The system cannot find the file specified.)\".");
            }
            else
            {
                if (File.Exists(path)) throw new SqlError(5170, $"Cannot create file '{clientPath ?? path}' because it already exists. Change the file path or the file name, and retry the operation.");
                Directory.CreateDirectory(Path.GetDirectoryName(path));
                using (var c = Open(path, () => name)) Exec1(c, "PRAGMA user_version = 1");
            }
            Registry.Add(name, path, clientPath ?? path);
            Done(0, 0);
        }

        void Backup(List<Token> t)
        {
            if (!t[1].Is("DATABASE")) { Done(0, 0); return; } // BACKUP LOG: nothing to keep
            string name = ValueOf(t[2]);
            var db = Registry.Find(name) ?? throw new SqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.");
            int k = t.FindIndex(z => z.Is("DISK"));
            if (k < 0) throw new SqlError(102, "Incorrect syntax near 'BACKUP'.", 15);
            string target = Registry.MapPath(ValueOf(t[k + 2]));
            Directory.CreateDirectory(Path.GetDirectoryName(target));
            CloseConn();
            using (var src = Open(db.Path, () => name))
            {
                if (File.Exists(target)) File.Delete(target);
                Exec1(src, "VACUUM INTO " + TSql.Lit(target));
            }
            w.Info(3014, "BACKUP DATABASE successfully processed.");
            Done(0, 0);
        }

        void Restore(List<Token> t)
        {
            if (!t[1].Is("DATABASE")) throw new SqlError(3013, "RESTORE is terminating abnormally. (the stand-in restores whole databases only)");
            string name = ValueOf(t[2]);
            int k = t.FindIndex(z => z.Is("DISK"));
            if (k < 0) throw new SqlError(102, "Incorrect syntax near 'RESTORE'.", 15);
            string clientSrc = ValueOf(t[k + 2]);
            string src = Registry.MapPath(clientSrc);
            if (!File.Exists(src)) throw new SqlError(3201, $"Cannot open backup device '{clientSrc}'. Operating system error 2(The system cannot find the file specified.).");
            string moveTo = null;
            for (int i = k + 3; i + 3 < t.Count; i++)
                if (t[i].Is("MOVE") && t[i + 2].Is("TO"))
                {
                    var to = ValueOf(t[i + 3]);
                    if (moveTo == null && !to.TrimEnd().EndsWith(".ldf", StringComparison.OrdinalIgnoreCase)) moveTo = to;
                }
            var db = Registry.Find(name);
            if (db != null && string.Equals(s.Database, db.Name, StringComparison.OrdinalIgnoreCase))
                throw new SqlError(3102, $"RESTORE cannot process database '{name}' because it is in use by this session. It is recommended that the master database be used when performing this operation.");
            CloseConn();
            string path = moveTo != null ? Registry.MapPath(moveTo) : db?.Path ?? Path.Combine(Registry.DataDir, name + ".mdf");
            Directory.CreateDirectory(Path.GetDirectoryName(path));
            File.Copy(src, path, true);
            if (db == null) Registry.Add(name, path, moveTo ?? path);
            else if (moveTo != null)
            {
                if (db.Path != path && File.Exists(db.Path)) File.Delete(db.Path); // the database now lives in the MOVE file
                Registry.Remove(db.Name); Registry.Add(name, path, moveTo);
            }
            w.Info(3014, "RESTORE DATABASE successfully processed.");
            Done(0, 0);
        }

        // ------------------------------------------------------------ errors

        public static SqlError Map(SqliteException e)
        {
            string msg = Regex.Replace(e.Message, "^SQLite Error \\d+: '(.*)'\\.?$", "$1", RegexOptions.Singleline);
            Match x;
            if ((x = Regex.Match(msg, "no such table: (?:main\\.|temp\\.)?(.+)")).Success) return new SqlError(208, $"Invalid object name '{x.Groups[1].Value}'.");
            if ((x = Regex.Match(msg, "no such column: \"?([^\"]+?)\"?(?: - should this.*)?$")).Success) return new SqlError(207, $"Invalid column name '{x.Groups[1].Value.Split('.').Last().Trim('`')}'.");
            if ((x = Regex.Match(msg, "table (.+) has no column named (.+)")).Success) return new SqlError(207, $"Invalid column name '{x.Groups[2].Value}'.");
            if (Regex.IsMatch(msg, "\\d+ values for \\d+ columns")) return new SqlError(213, "Column name or number of supplied values does not match table definition.");
            if ((x = Regex.Match(msg, "(?:table|index) \"?([^\"]+)\"? already exists")).Success) return new SqlError(2714, $"There is already an object named '{x.Groups[1].Value}' in the database.");
            if ((x = Regex.Match(msg, "duplicate column name: (.+)")).Success) return new SqlError(2705, $"Column names in each table must be unique. Column name '{x.Groups[1].Value}' is specified more than once.");
            if (msg.StartsWith("UNIQUE constraint failed")) return new SqlError(2627, "Violation of PRIMARY KEY constraint. Cannot insert duplicate key. (" + msg + ")", 14);
            if ((x = Regex.Match(msg, "NOT NULL constraint failed: (.+)\\.(.+)")).Success) return new SqlError(515, $"Cannot insert the value NULL into column '{x.Groups[2].Value}', table '{x.Groups[1].Value}'; column does not allow nulls. INSERT fails.");
            if ((x = Regex.Match(msg, "ambiguous column name: (.+)")).Success) return new SqlError(209, $"Ambiguous column name '{x.Groups[1].Value.Split('.').Last()}'.");
            if ((x = Regex.Match(msg, "no such function: (.+)")).Success) return new SqlError(195, $"'{x.Groups[1].Value}' is not a recognized built-in function name.", 15);
            if ((x = Regex.Match(msg, "near \"(.*)\": syntax error")).Success) return new SqlError(102, $"Incorrect syntax near '{x.Groups[1].Value}'.", 15);
            if (msg.Contains("values were supplied") || msg.Contains("columns but")) return new SqlError(213, "Column name or number of supplied values does not match table definition.");
            if ((x = Regex.Match(msg, "Must add values for the following parameters: (@\\w+)")).Success) return new SqlError(137, $"Must declare the scalar variable \"{x.Groups[1].Value}\".", 15);
            if (msg.StartsWith("tsql:")) { var f = msg.Substring(5).Split('|'); return new SqlError(int.Parse(f[0]), f[1]); }
            return new SqlError(50000, msg);
        }
    }

    /// <summary>Value conversions with SQL Server's rules (CONVERT/CAST, and values to the column types sent to the client).</summary>
    static class Values
    {
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        public static string FloatText(double d) => d.ToString("R", Inv);

        static Exception ConvErr(object x, string to) => new SqliteException($"tsql:{(to == "int" || to == "bigint" ? 245 : 8114)}|" +
            (to == "int" || to == "bigint" ? $"Conversion failed when converting the nvarchar value '{x}' to data type {to}." : $"Error converting data type nvarchar to {to}."), 1);

        public static double ToDouble(object x, string to = "float")
        {
            switch (x)
            {
                case long l: return l;
                case double d: return d;
                case string s:
                    if (s.Trim().Length == 0) return 0;
                    if (double.TryParse(s, NumberStyles.Float, Inv, out var r)) return r;
                    throw ConvErr(s, to);
                case byte[] _: return 0;
            }
            return System.Convert.ToDouble(x, Inv);
        }
        public static long ToLong(object x, string to = "int")
        {
            switch (x)
            {
                case long l: return l;
                case double d: return (long)Math.Truncate(d);
                case bool b: return b ? 1 : 0;
                case string s:
                    if (s.Trim().Length == 0) return 0;
                    if (long.TryParse(s.Trim(), NumberStyles.AllowLeadingSign, Inv, out var r)) return r;
                    if (s.Trim().Equals("true", StringComparison.OrdinalIgnoreCase)) return 1;
                    if (s.Trim().Equals("false", StringComparison.OrdinalIgnoreCase)) return 0;
                    throw ConvErr(s, to);
            }
            return System.Convert.ToInt64(x, Inv);
        }
        public static DateTime ToDate(object x)
        {
            switch (x)
            {
                case DateTime d: return d;
                case string s:
                    if (s.Trim().Length == 0) return new DateTime(1900, 1, 1);
                    string[] fmts = { "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyy-MM-dd HH:mm" };
                    if (DateTime.TryParseExact(s.Trim(), fmts, Inv, DateTimeStyles.None, out var r)) return r;
                    if (DateTime.TryParse(s, Inv, DateTimeStyles.None, out r)) return r;
                    throw new SqliteException("tsql:241|Conversion failed when converting date and/or time from character string.", 1);
                case long l: return new DateTime(1900, 1, 1).AddDays(l);
                case double d: return new DateTime(1900, 1, 1).AddDays(d);
            }
            return new DateTime(1900, 1, 1);
        }
        static string DateText(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);

        /// <summary>CONVERT(type, x) / CAST(x AS type) as SQLite values.</summary>
        public static object Convert(string type, object x)
        {
            if (x == null) return null;
            var t = ColType.Parse(type);
            switch (t.Name)
            {
                case "bigint": case "int": case "smallint": case "tinyint": return ToLong(x, t.Name);
                case "bit": return ToLong(x, "bit") != 0 ? 1L : 0L;
                case "float": case "real": return ToDouble(x, t.Name);
                case "decimal": return Math.Round(ToDouble(x, "numeric"), t.Scale, MidpointRounding.AwayFromZero);
                case "datetime": return DateText(ToDate(x));
                default:
                    string s = x is double d ? FloatText(d) : x is byte[] b ? BitConverter.ToString(b) : System.Convert.ToString(x, Inv);
                    if (t.Length > 0 && s.Length > t.Length) s = s.Substring(0, t.Length);
                    if (t.Name == "nchar" && t.Length > 0) s = s.PadRight(t.Length);
                    return s;
            }
        }

        /// <summary>A SQLite value as the CLR value the token writer sends for this column type.</summary>
        public static object ForColumn(ColType c, object x)
        {
            if (x == null || x is DBNull) return null;
            switch (c.Name)
            {
                case "bigint": case "int": case "smallint": case "tinyint": return ToLong(x, c.Name);
                case "bit": return ToLong(x, "bit") != 0;
                case "float": case "real": return ToDouble(x, c.Name);
                case "decimal": return (decimal)ToDouble(x, "numeric");
                case "datetime": return ToDate(x);
                default:
                    string s = x is double d ? FloatText(d) : x is byte[] b ? BitConverter.ToString(b).Replace("-", "") : System.Convert.ToString(x, Inv);
                    if (c.Name == "nchar" && c.Length > 0 && s.Length < c.Length) s = s.PadRight(c.Length);
                    return s;
            }
        }
    }
}
