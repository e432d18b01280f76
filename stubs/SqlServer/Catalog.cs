// Stand-in for Microsoft SQL Server in this program's tests and runs: the catalog views
// (sys.databases, master..sysdatabases, sys.master_files, sys.tables, sys.columns, INFORMATION_SCHEMA ...)
// built as TEMP tables of the request's SQLite connection when a statement names them.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    static class Catalog
    {
        static readonly Dictionary<string, string> Defs = new Dictionary<string, string>
        {
            ["sys.databases"] = "name nvarchar(128) COLLATE TSQL NOT NULL, database_id int NOT NULL, create_date datetime NOT NULL, compatibility_level tinyint NOT NULL, collation_name nvarchar(128) COLLATE TSQL, user_access tinyint, user_access_desc nvarchar(60) COLLATE TSQL, is_read_only bit, state tinyint, state_desc nvarchar(60) COLLATE TSQL, recovery_model_desc nvarchar(60) COLLATE TSQL, is_trustworthy_on bit, is_broker_enabled bit",
            ["sysdatabases"] = "name nvarchar(128) COLLATE TSQL, dbid smallint, mode smallint, status int, crdate datetime, cmptlevel tinyint, filename nvarchar(260) COLLATE TSQL",
            ["sys.master_files"] = "database_id int NOT NULL, file_id int NOT NULL, type tinyint NOT NULL, type_desc nvarchar(60) COLLATE TSQL, data_space_id int NOT NULL, name nvarchar(128) COLLATE TSQL NOT NULL, physical_name nvarchar(260) COLLATE TSQL NOT NULL, state_desc nvarchar(60) COLLATE TSQL, size int NOT NULL",
            ["sys.tables"] = "name nvarchar(128) COLLATE TSQL NOT NULL, object_id int NOT NULL, schema_id int NOT NULL, type nvarchar(2) COLLATE TSQL, type_desc nvarchar(60) COLLATE TSQL, create_date datetime NOT NULL, modify_date datetime NOT NULL",
            ["sysobjects"] = "name nvarchar(128) COLLATE TSQL NOT NULL, id int NOT NULL, xtype nvarchar(2) COLLATE TSQL NOT NULL, type nvarchar(2) COLLATE TSQL, uid smallint, crdate datetime NOT NULL",
            ["sys.columns"] = "object_id int NOT NULL, name nvarchar(128) COLLATE TSQL, column_id int NOT NULL, system_type_id tinyint NOT NULL, max_length smallint NOT NULL, is_nullable bit, is_identity bit NOT NULL",
            ["syscolumns"] = "name nvarchar(128) COLLATE TSQL, id int NOT NULL, colid smallint, xtype tinyint NOT NULL, length smallint NOT NULL, isnullable int",
            ["information_schema.columns"] = "TABLE_CATALOG nvarchar(128) COLLATE TSQL, TABLE_SCHEMA nvarchar(128) COLLATE TSQL, TABLE_NAME nvarchar(128) COLLATE TSQL NOT NULL, COLUMN_NAME nvarchar(128) COLLATE TSQL, ORDINAL_POSITION int, COLUMN_DEFAULT nvarchar(4000) COLLATE TSQL, IS_NULLABLE varchar(3) COLLATE TSQL, DATA_TYPE nvarchar(128) COLLATE TSQL, CHARACTER_MAXIMUM_LENGTH int",
            ["information_schema.tables"] = "TABLE_CATALOG nvarchar(128) COLLATE TSQL, TABLE_SCHEMA nvarchar(128) COLLATE TSQL, TABLE_NAME nvarchar(128) COLLATE TSQL NOT NULL, TABLE_TYPE varchar(10) COLLATE TSQL",
            ["sys.schemas"] = "name nvarchar(128) COLLATE TSQL NOT NULL, schema_id int NOT NULL, principal_id int",
            ["sys.types"] = "name nvarchar(128) COLLATE TSQL NOT NULL, system_type_id tinyint NOT NULL, user_type_id int NOT NULL, max_length smallint NOT NULL",
            ["sys.indexes"] = "object_id int NOT NULL, name nvarchar(128) COLLATE TSQL, index_id int NOT NULL, type tinyint NOT NULL, is_primary_key bit",
        };

        static readonly Dictionary<string, int> TypeIds = new Dictionary<string, int>
        { ["tinyint"] = 48, ["smallint"] = 52, ["int"] = 56, ["bigint"] = 127, ["bit"] = 104, ["float"] = 62, ["real"] = 59, ["datetime"] = 61, ["decimal"] = 106, ["nvarchar"] = 231, ["nchar"] = 239 };

        public static void Build(SqliteConnection c, string key, string currentDb)
        {
            string name = key;
            if (key == "sys.objects") key = "sys.tables";
            if (key == "sys.sysdatabases") key = "sysdatabases";
            Run(c, $"DROP TABLE IF EXISTS temp.{TSql.Q(name)}");
            Run(c, $"CREATE TEMP TABLE {TSql.Q(name)} ({Defs[key]})");
            var rows = new List<object[]>();
            string now = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
            switch (key)
            {
                case "sys.databases":
                    foreach (var d in Registry.All)
                        rows.Add(new object[] { d.Name, d.Id, D(d.Created), 120, "SQL_Latin1_General_CP1_CI_AS", 0, "MULTI_USER", 0, 0, "ONLINE", "SIMPLE", d.Id == 4 ? 1 : 0, 0 });
                    break;
                case "sysdatabases":
                    foreach (var d in Registry.All)
                        rows.Add(new object[] { d.Name, d.Id, 0, 0, D(d.Created), 120, d.ClientPath ?? d.Path });
                    break;
                case "sys.master_files":
                    foreach (var d in Registry.All)
                    {
                        string p = d.ClientPath ?? d.Path;
                        rows.Add(new object[] { d.Id, 1, 0, "ROWS", 1, d.Name, p, "ONLINE", 1024 });
                        string ext = System.IO.Path.GetExtension(p);
                        string log = (ext.Length > 0 ? p.Substring(0, p.Length - ext.Length) : p) + "_log.ldf";
                        rows.Add(new object[] { d.Id, 2, 1, "LOG", 0, d.Name + "_log", log, "ONLINE", 128 });
                    }
                    break;
                case "sys.tables": case "sysobjects": case "information_schema.tables":
                    {
                        int id = 1000;
                        foreach (var t in Tables(c))
                        {
                            id++;
                            if (key == "sys.tables") rows.Add(new object[] { t, id, 1, "U", "USER_TABLE", now, now });
                            else if (key == "sysobjects") rows.Add(new object[] { t, id, "U", "U", 1, now });
                            else rows.Add(new object[] { currentDb, "dbo", t, "BASE TABLE" });
                        }
                        break;
                    }
                case "sys.columns": case "syscolumns": case "information_schema.columns":
                    {
                        int id = 1000;
                        foreach (var t in Tables(c))
                        {
                            id++; int ord = 0;
                            foreach (var col in Columns(c, t))
                            {
                                ord++;
                                bool ident = col.type == "INTEGER" && col.pk;
                                var ct = ColType.Parse(ident ? "bigint" : col.type);
                                int tid = TypeIds.TryGetValue(ct.Name, out var x) ? x : 231;
                                int maxLen = ct.Name == "nvarchar" || ct.Name == "nchar" ? (ct.Length < 0 ? -1 : ct.Length * 2) : ct.Name == "bigint" || ct.Name == "float" || ct.Name == "datetime" ? 8 : ct.Name == "int" ? 4 : ct.Name == "smallint" ? 2 : 1;
                                if (key == "sys.columns") rows.Add(new object[] { id, col.name, ord, tid, maxLen, col.notnull ? 0 : 1, ident ? 1 : 0 });
                                else if (key == "syscolumns") rows.Add(new object[] { col.name, id, ord, tid, maxLen, col.notnull ? 0 : 1 });
                                else
                                {
                                    string dt = col.type.Split('(')[0].Trim().ToLowerInvariant(); if (ident) dt = "bigint";
                                    object len = ct.Name == "nvarchar" || ct.Name == "nchar" ? (object)ct.Length : null;
                                    rows.Add(new object[] { currentDb, "dbo", t, col.name, ord, col.dflt, col.notnull || ident ? "NO" : "YES", dt, len });
                                }
                            }
                        }
                        break;
                    }
                case "sys.schemas":
                    rows.Add(new object[] { "dbo", 1, 1 }); rows.Add(new object[] { "sys", 4, 4 }); rows.Add(new object[] { "INFORMATION_SCHEMA", 3, 3 });
                    break;
                case "sys.types":
                    foreach (var kv in TypeIds) rows.Add(new object[] { kv.Key, kv.Value, kv.Value, 8 });
                    break;
            }
            if (rows.Count == 0) return;
            int n = rows[0].Length;
            Run(c, "SAVEPOINT catalog"); // within a session's open transaction as well
            using var cmd = c.CreateCommand();
            cmd.CommandText = $"INSERT INTO temp.{TSql.Q(name)} VALUES ({string.Join(",", Enumerable.Range(0, n).Select(i => "$p" + i))})";
            for (int i = 0; i < n; i++) cmd.Parameters.Add(new SqliteParameter("$p" + i, null));
            foreach (var r in rows)
            {
                for (int i = 0; i < n; i++) cmd.Parameters[i].Value = r[i] ?? DBNull.Value;
                cmd.ExecuteNonQuery();
            }
            Run(c, "RELEASE catalog");
        }

        static string D(DateTime d) => d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);

        static void Run(SqliteConnection c, string sql) { using var cmd = c.CreateCommand(); cmd.CommandText = sql; cmd.ExecuteNonQuery(); }

        static List<string> Tables(SqliteConnection c)
        {
            var l = new List<string>();
            using var cmd = c.CreateCommand();
            cmd.CommandText = "SELECT name FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite\\_%' ESCAPE '\\' ORDER BY rowid";
            using var rd = cmd.ExecuteReader();
            while (rd.Read()) l.Add(rd.GetString(0));
            return l;
        }

        static List<(string name, string type, bool notnull, bool pk, string dflt)> Columns(SqliteConnection c, string table)
        {
            var l = new List<(string, string, bool, bool, string)>();
            using var cmd = c.CreateCommand();
            cmd.CommandText = $"PRAGMA main.table_info({TSql.Q(table)})";
            using var rd = cmd.ExecuteReader();
            while (rd.Read()) l.Add((rd.GetString(1), rd.IsDBNull(2) ? "" : rd.GetString(2), rd.GetInt64(3) != 0, rd.GetInt64(5) != 0, rd.IsDBNull(4) ? null : rd.GetString(4)));
            return l;
        }
    }
}
