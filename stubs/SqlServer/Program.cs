// Stands in for Microsoft SQL Server in this program's tests and runs (SQL Server itself can't be had on
// these machines). A small TDS 7.4 server for System.Data.SqlClient (SQL logins, any user/password, no
// encryption) that keeps each database as one SQLite file and translates the T-SQL the program sends.
//
//   dotnet SqlServer.dll --port 14330 --data <folder>      serve on 127.0.0.1:<port>
//   dotnet SqlServer.dll --make-mdf <script.sql>... <out.mdf>  run T-SQL scripts (GO lines allowed), in turn, into a
//                                                           new database file (the stand-in's .mdf format: SQLite)
//
// Files: <data>/databases.tsv lists the databases (master's catalog: name, file, path as the client gave it,
// id, creation time); <data>/<name>.mdf is a database made by a plain CREATE DATABASE; master, tempdb, model
// and msdb are <data>/<name>.mdf as well. CREATE DATABASE ... FOR ATTACH uses the named .mdf file in place.
//
// Paths the client sends (FILENAME, BACKUP ... TO DISK, RESTORE ... FROM DISK, WITH MOVE ... TO) are mapped so:
//   - every '\' becomes '/', and each path part loses trailing spaces and dots (as Windows does);
//   - a drive letter "X:" becomes the folder <data>/X, e.g. C:\TempBackUp\a.Bak -> <data>/C/TempBackUp/a.Bak and
//     C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup\b.bak -> <data>/C/Program Files/.../Backup/b.bak;
//   - a path starting with '/' stays an absolute path of this machine (e.g. /opt/app/bin/Data\X.mdf -> /opt/app/bin/Data/X.mdf);
//   - any other relative path is taken under <data>.
// sys.master_files and sysdatabases report a database's path as the client gave it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        static readonly object Gate = new object();

        static int Main(string[] args)
        {
            if (args.Length >= 3 && args[0] == "--make-mdf") return MakeMdf(args[1..^1], args[^1]);
            int port = 1433; string data = "data";
            for (int i = 0; i + 1 < args.Length; i++)
            {
                if (args[i] == "--port") port = int.Parse(args[++i]);
                else if (args[i] == "--data") data = args[++i];
            }
            Registry.Load(data);
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}, data in {Registry.DataDir}");
            while (true)
            {
                var client = listener.AcceptTcpClient();
                client.NoDelay = true;
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        static int MakeMdf(string[] scripts, string outFile)
        {
            outFile = Path.GetFullPath(outFile);
            Registry.Load(Path.Combine(Path.GetTempPath(), "sqlserver-standin-" + Environment.ProcessId));
            Registry.MakeMdf = true;
            if (File.Exists(outFile)) File.Delete(outFile);
            string name = Path.GetFileNameWithoutExtension(outFile);
            Registry.Add(name, outFile, outFile);
            Engine.Open(outFile, () => name).Dispose();
            var s = new Session { Database = name, LoginDatabase = name };
            var text = string.Join("\nGO\n", scripts.Select(File.ReadAllText));
            int n = 0;
            foreach (var chunk in Regex.Split(text, @"^\s*GO\s*(?:--.*)?$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                if (chunk.Trim().Length == 0) continue;
                var w = new TokenWriter();
                bool ok;
                lock (Gate) ok = new Engine(s, w, false, null).Run(chunk);
                n++;
                if (!ok)
                {
                    Console.Error.WriteLine($"batch {n} failed: {ErrorText(w.ToArray())}");
                    Console.Error.WriteLine(chunk.Length > 400 ? chunk.Substring(0, 400) + "..." : chunk);
                    return 1;
                }
            }
            try { Directory.Delete(Registry.DataDir, true); } catch { }
            Console.WriteLine($"{outFile}: {n} batches run");
            return 0;
        }

        static string ErrorText(byte[] tokens)
        {
            for (int i = 0; i < tokens.Length; i++)
                if (tokens[i] == 0xAA)
                {
                    int len = BitConverter.ToUInt16(tokens, i + 9);
                    return "Msg " + BitConverter.ToInt32(tokens, i + 3) + ": " + Encoding.Unicode.GetString(tokens, i + 11, len * 2);
                }
            return "?";
        }

        static void Serve(TcpClient client)
        {
            Session s = null;
            try
            {
                using (client)
                {
                    var tds = new TdsStream(client.GetStream());
                    while (true)
                    {
                        byte type = tds.ReadMessage(out var payload, out byte status);
                        if (type == 0x12) { tds.WriteMessage(0x04, PreloginReply()); continue; }
                        if (type == 0x10) { s = Login(tds, payload); if (s == null) return; continue; }
                        if (s == null) return;
                        if ((status & 0x08) != 0 || (status & 0x10) != 0)
                        {
                            s.FmtOnly = s.NoBrowse = s.NoCount = false;
                            s.Database = s.LoginDatabase;
                        }
                        var w = new TokenWriter();
                        if (type == 0x06) { w.Done(0xFD, TokenWriter.DONE_ATTN, 0, 0); w.Finish(); tds.WriteMessage(0x04, w.ToArray()); continue; }
                        int hdr = payload.Length >= 4 ? BitConverter.ToInt32(payload, 0) : 0;
                        if (hdr < 0 || hdr > payload.Length) hdr = 0;
                        if (type == 0x01)
                        {
                            string sql = Encoding.Unicode.GetString(payload, hdr, payload.Length - hdr);
                            lock (Gate) new Engine(s, w, false, null).Run(sql);
                            w.Finish();
                        }
                        else if (type == 0x03) Rpc(s, w, payload, hdr);
                        else if (type == 0x0E) { lock (Gate) Engine.Transaction(s, w, payload.Length >= hdr + 2 ? BitConverter.ToUInt16(payload, hdr) : 0); w.Finish(); }
                        else return;
                        tds.WriteMessage(0x04, w.ToArray());
                    }
                }
            }
            catch (EndOfStreamException) { }
            catch (IOException) { }
            catch (Exception e) { Console.Error.WriteLine(e); }
            finally { if (s?.Tx != null) lock (Gate) s.Tx.Dispose(); } // a transaction left open is rolled back
        }

        static void Rpc(Session s, TokenWriter w, byte[] payload, int hdr)
        {
            bool ok;
            try
            {
                var r = new RpcReader(payload, hdr);
                var (id, name) = r.ReadProc();
                if (!(id == 10 || name != null && name.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase)))
                    throw new SqlError(2812, $"Could not find stored procedure '{name ?? "#" + id}'.");
                string sql = null; var pars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                int k = 0;
                while (r.More)
                {
                    var (pn, v, _) = r.ReadParam();
                    if (k == 0) sql = v as string;
                    else if (k == 1 && (pn == "" || pn.Equals("@params", StringComparison.OrdinalIgnoreCase)) && !(v is null && pn != "")) { }
                    else pars[pn] = v;
                    k++;
                }
                // SET options inside sp_executesql last until it returns, as in SQL Server
                bool fmt = s.FmtOnly, nb = s.NoBrowse, nc = s.NoCount;
                lock (Gate) ok = new Engine(s, w, true, pars).Run(sql ?? "");
                s.FmtOnly = fmt; s.NoBrowse = nb; s.NoCount = nc;
            }
            catch (SqlError e) { w.Error(e.Number, e.Class, e.Message); w.Done(0xFF, TokenWriter.DONE_ERROR, 0, 0); ok = false; }
            w.ReturnStatus(ok ? 0 : -6);
            w.DoneProc(ok ? (ushort)0 : TokenWriter.DONE_ERROR);
        }

        static byte[] PreloginReply()
        {
            var b = new List<byte>();
            void Opt(byte tok, int off, int len) { b.Add(tok); b.Add((byte)(off >> 8)); b.Add((byte)off); b.Add((byte)(len >> 8)); b.Add((byte)len); }
            int o = 26;
            Opt(0, o, 6); Opt(1, o + 6, 1); Opt(2, o + 7, 1); Opt(3, o + 8, 0); Opt(4, o + 8, 1); b.Add(0xFF);
            b.AddRange(new byte[] { 12, 0, 0x0F, 0xA0, 0, 0 }); b.Add(2); b.Add(0); b.Add(0);
            return b.ToArray();
        }

        static Session Login(TdsStream tds, byte[] p)
        {
            int packet = BitConverter.ToInt32(p, 8);
            string Field(int at) { int off = BitConverter.ToUInt16(p, at), len = BitConverter.ToUInt16(p, at + 2); return Encoding.Unicode.GetString(p, off, len * 2); }
            string db = Field(68).Trim();
            if (db.Length == 0) db = "master";
            var w = new TokenWriter();
            DbInfo d;
            lock (Gate) d = Registry.Find(db);
            if (d == null)
            {
                w.Error(4060, 11, $"Cannot open database \"{db}\" requested by the login. The login failed.");
                w.Error(18456, 14, $"Login failed for user '{Field(40)}'.");
                w.Done(0xFD, TokenWriter.DONE_ERROR, 0, 0); w.Finish();
                tds.WriteMessage(0x04, w.ToArray());
                return null;
            }
            if (packet < 512 || packet > 32767) packet = 4096;
            w.EnvChange(1, d.Name, "master");
            w.Info(5701, $"Changed database context to '{d.Name}'.");
            w.EnvCollation();
            w.EnvChange(2, "us_english", "");
            w.LoginAck();
            w.EnvChange(4, packet.ToString(), "4096");
            w.Done(0xFD, 0, 0, 0); w.Finish();
            tds.WriteMessage(0x04, w.ToArray());
            tds.PacketSize = packet;
            return new Session { Database = d.Name, LoginDatabase = d.Name };
        }
    }
}
