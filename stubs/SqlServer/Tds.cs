// Stand-in for Microsoft SQL Server in this program's tests and runs: TDS 7.4 framing,
// the token writer for the replies and the reader for RPC parameters.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>Reads client messages (gathering packets up to EOM) and writes replies in packets.</summary>
    sealed class TdsStream
    {
        readonly Stream s;
        public int PacketSize = 4096;
        public TdsStream(Stream s) { this.s = s; }

        void ReadExact(byte[] buf, int off, int n)
        {
            while (n > 0)
            {
                int r = s.Read(buf, off, n);
                if (r <= 0) throw new EndOfStreamException();
                off += r; n -= r;
            }
        }

        /// <summary>Returns the message type and payload; status gets the first packet's status.</summary>
        public byte ReadMessage(out byte[] payload, out byte status)
        {
            var ms = new MemoryStream();
            var hdr = new byte[8];
            byte type = 0; status = 0; bool first = true;
            while (true)
            {
                ReadExact(hdr, 0, 8);
                int len = (hdr[2] << 8) | hdr[3];
                var body = new byte[len - 8];
                ReadExact(body, 0, body.Length);
                ms.Write(body, 0, body.Length);
                if (first) { type = hdr[0]; status = hdr[1]; first = false; }
                if ((hdr[1] & 1) != 0) break;
            }
            payload = ms.ToArray();
            return type;
        }

        public void WriteMessage(byte type, byte[] data)
        {
            int max = PacketSize - 8, off = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off);
                bool last = off + n >= data.Length;
                var pkt = new byte[n + 8];
                pkt[0] = type; pkt[1] = (byte)(last ? 1 : 0);
                pkt[2] = (byte)((n + 8) >> 8); pkt[3] = (byte)(n + 8);
                // The SPID bytes of each reply packet header are left at zero here, whereas SQL
                // Server puts the session's SPID in the header of every packet it sends.
                pkt[6] = id++;
                Buffer.BlockCopy(data, off, pkt, 8, n);
                s.Write(pkt, 0, pkt.Length);
                off += n;
            } while (off < data.Length);
            s.Flush();
        }
    }

    /// <summary>Column type as sent in COLMETADATA: the T-SQL type name, length/precision, nullability.</summary>
    sealed class ColType
    {
        public string Name;      // bigint, int, smallint, tinyint, bit, float, real, datetime, decimal, nvarchar, nchar
        public int Length;       // characters for nvarchar/nchar, -1 = max
        public byte Precision, Scale;
        public bool Nullable = true, Identity, Updatable;
        public string ColName = "";

        public static ColType Parse(string decl)
        {
            var t = new ColType();
            decl = (decl ?? "").Trim().ToLowerInvariant();
            string name = decl, args = null;
            int p = decl.IndexOf('(');
            if (p >= 0) { name = decl.Substring(0, p).Trim(); args = decl.Substring(p + 1).TrimEnd(')', ' '); }
            int a1 = -1, a2 = 0;
            if (args != null)
            {
                var parts = args.Split(',');
                if (parts[0].Trim() == "max") a1 = -1; else int.TryParse(parts[0].Trim(), out a1);
                if (parts.Length > 1) int.TryParse(parts[1].Trim(), out a2);
            }
            switch (name)
            {
                case "integer": t.Name = "bigint"; break;
                case "bigint": case "int": case "smallint": case "tinyint": case "bit": case "float": case "real": t.Name = name; break;
                case "double": t.Name = "float"; break;
                // SQL Server describes date, time, datetime2 and smalldatetime columns with their
                // own TDS types, but this stub reports every one of them as datetime, so their
                // values travel with datetime's range and 1/300-second precision.
                case "datetime": case "smalldatetime": case "date": case "datetime2": case "time": t.Name = "datetime"; break;
                case "decimal": case "numeric": t.Name = "decimal"; t.Precision = (byte)(args == null ? 18 : a1); t.Scale = (byte)a2; break;
                // SQL Server sends money and smallmoney columns as money types; this stub sends
                // them as decimal with precision 19 or 10 and scale 4.
                case "money": t.Name = "decimal"; t.Precision = 19; t.Scale = 4; break;
                case "smallmoney": t.Name = "decimal"; t.Precision = 10; t.Scale = 4; break;
                // char and varchar are sent as Unicode nchar and nvarchar here, whereas SQL Server
                // sends them as single-byte character types.
                case "nchar": case "char": t.Name = "nchar"; t.Length = args == null ? 1 : a1; break;
                case "nvarchar": case "varchar": t.Name = "nvarchar"; t.Length = args == null ? 1 : a1; break;
                case "sysname": t.Name = "nvarchar"; t.Length = 128; break;
                default: t.Name = "nvarchar"; t.Length = -1; break; // ntext, text, xml, unknown: sent as nvarchar(max)
            }
            if (t.Name == "nvarchar" && t.Length > 4000) t.Length = -1;
            if (t.Name == "nchar" && t.Length > 4000) { t.Name = "nvarchar"; t.Length = -1; }
            return t;
        }
    }

    /// <summary>Builds a token stream for one reply.</summary>
    sealed class TokenWriter
    {
        /// <summary>
        /// The same fixed collation is sent for every string column and in the collation ENVCHANGE,
        /// whereas SQL Server sends the collation of the actual database or column.
        /// </summary>
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        readonly MemoryStream ms = new MemoryStream();
        readonly BinaryWriter w;
        int lastDonePos = -1;
        public TokenWriter() { w = new BinaryWriter(ms, Encoding.Unicode); }
        public byte[] ToArray() { w.Flush(); return ms.ToArray(); }
        public bool HasDone => lastDonePos >= 0;

        void BVar(string s) { s ??= ""; w.Write((byte)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }
        void USVar(string s) { s ??= ""; w.Write((ushort)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }

        byte[] Sub(Action<BinaryWriter> f)
        {
            var m = new MemoryStream(); var bw = new BinaryWriter(m); f(bw); bw.Flush(); return m.ToArray();
        }
        static void BVar(BinaryWriter b, string s) { s ??= ""; b.Write((byte)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }
        static void USVar(BinaryWriter b, string s) { s ??= ""; b.Write((ushort)s.Length); b.Write(Encoding.Unicode.GetBytes(s)); }

        public void EnvChange(byte type, string newV, string oldV)
        {
            var body = Sub(b => { b.Write(type); BVar(b, newV); BVar(b, oldV); });
            w.Write((byte)0xE3); w.Write((ushort)body.Length); w.Write(body);
        }
        public void EnvCollation()
        {
            w.Write((byte)0xE3); w.Write((ushort)8); w.Write((byte)7); w.Write((byte)5); w.Write(Collation); w.Write((byte)0);
        }
        public void LoginAck()
        {
            var body = Sub(b =>
            {
                // The TDS version, product name and server version in LOGINACK are fixed bytes in
                // this stub, whereas SQL Server reports its own.
                b.Write((byte)1); b.Write(new byte[] { 0x74, 0, 0, 4 });
                BVar(b, "Microsoft SQL Server"); b.Write(new byte[] { 12, 0, 0x0F, 0xA0 });
            });
            w.Write((byte)0xAD); w.Write((ushort)body.Length); w.Write(body);
        }
        void Msg(byte token, int number, byte cls, string text)
        {
            var body = Sub(b =>
            {
                // Every message has state 1, an empty procedure name and line number 1, wherever
                // it arose, whereas SQL Server reports the real state, procedure and line of the
                // statement that raised it.
                b.Write(number); b.Write((byte)1); b.Write(cls); USVar(b, text);
                BVar(b, Environment.MachineName); BVar(b, ""); b.Write(1);
            });
            w.Write(token); w.Write((ushort)body.Length); w.Write(body);
        }
        public void Error(int number, byte cls, string text) => Msg(0xAA, number, cls, text);
        public void Info(int number, string text) => Msg(0xAB, number, 0, text);

        public const ushort DONE_MORE = 1, DONE_ERROR = 2, DONE_COUNT = 0x10, DONE_ATTN = 0x20;
        public void Done(byte token, ushort status, ushort curCmd, long count)
        {
            if (token != 0xFE) lastDonePos = (int)ms.Position;
            w.Write(token); w.Write((ushort)(status | DONE_MORE)); w.Write(curCmd); w.Write(count);
        }
        /// <summary>Clears the MORE bit of the last DONE/DONEINPROC written (end of the reply).</summary>
        public void Finish()
        {
            w.Flush();
            if (lastDonePos < 0) { Done(0xFD, 0, 0, 0); w.Flush(); }
            var buf = ms.GetBuffer();
            buf[lastDonePos + 1] &= 0xFE;
        }
        public void ReturnStatus(int v) { w.Write((byte)0x79); w.Write(v); }
        public void DoneProc(ushort status)
        {
            w.Write((byte)0xFE); w.Write(status); w.Write((ushort)0xE0); w.Write(0L);
        }

        public void ColMetadata(IList<ColType> cols)
        {
            w.Write((byte)0x81); w.Write((ushort)cols.Count);
            foreach (var c in cols)
            {
                w.Write(0u);
                ushort flags = (ushort)((c.Nullable ? 1 : 0) | (c.Updatable ? 8 : 0) | (c.Identity ? 0x10 : 0));
                w.Write(flags);
                switch (c.Name)
                {
                    case "bigint": if (c.Nullable) { w.Write((byte)0x26); w.Write((byte)8); } else w.Write((byte)0x7F); break;
                    case "int": if (c.Nullable) { w.Write((byte)0x26); w.Write((byte)4); } else w.Write((byte)0x38); break;
                    case "smallint": if (c.Nullable) { w.Write((byte)0x26); w.Write((byte)2); } else w.Write((byte)0x34); break;
                    case "tinyint": if (c.Nullable) { w.Write((byte)0x26); w.Write((byte)1); } else w.Write((byte)0x30); break;
                    case "bit": if (c.Nullable) { w.Write((byte)0x68); w.Write((byte)1); } else w.Write((byte)0x32); break;
                    case "float": if (c.Nullable) { w.Write((byte)0x6D); w.Write((byte)8); } else w.Write((byte)0x3E); break;
                    case "real": if (c.Nullable) { w.Write((byte)0x6D); w.Write((byte)4); } else w.Write((byte)0x3B); break;
                    case "datetime": if (c.Nullable) { w.Write((byte)0x6F); w.Write((byte)8); } else w.Write((byte)0x3D); break;
                    case "decimal": w.Write((byte)0x6A); w.Write((byte)17); w.Write(c.Precision); w.Write(c.Scale); break;
                    case "nchar": w.Write((byte)0xEF); w.Write((ushort)(c.Length * 2)); w.Write(Collation); break;
                    default: w.Write((byte)0xE7); w.Write(c.Length < 0 ? (ushort)0xFFFF : (ushort)(c.Length * 2)); w.Write(Collation); break;
                }
                BVar(c.ColName);
            }
        }

        public void TabName(IList<string[]> tables)
        {
            var body = Sub(b =>
            {
                foreach (var t in tables) { b.Write((byte)t.Length); foreach (var p in t) USVar(b, p); }
            });
            w.Write((byte)0xA4); w.Write((ushort)body.Length); w.Write(body);
        }
        public void ColInfo(IList<(byte table, byte status, string baseName)> cols)
        {
            var body = Sub(b =>
            {
                for (int i = 0; i < cols.Count; i++)
                {
                    b.Write((byte)(i + 1)); b.Write(cols[i].table); b.Write(cols[i].status);
                    if ((cols[i].status & 0x20) != 0) BVar(b, cols[i].baseName);
                }
            });
            w.Write((byte)0xA5); w.Write((ushort)body.Length); w.Write(body);
        }

        /// <summary>One ROW; values are already converted to the CLR type of the column (long, double, bool, DateTime, decimal, string) or null.</summary>
        public void Row(IList<ColType> cols, object[] vals)
        {
            w.Write((byte)0xD1);
            for (int i = 0; i < cols.Count; i++)
            {
                var c = cols[i]; var v = vals[i];
                switch (c.Name)
                {
                    case "bigint": case "int": case "smallint": case "tinyint":
                        {
                            int n = c.Name == "bigint" ? 8 : c.Name == "int" ? 4 : c.Name == "smallint" ? 2 : 1;
                            if (c.Nullable) { if (v == null) { w.Write((byte)0); break; } w.Write((byte)n); }
                            long l = v == null ? 0 : (long)v;
                            if (n == 8) w.Write(l); else if (n == 4) w.Write((int)l); else if (n == 2) w.Write((short)l); else w.Write((byte)l);
                            break;
                        }
                    case "bit":
                        if (c.Nullable) { if (v == null) { w.Write((byte)0); break; } w.Write((byte)1); }
                        w.Write((byte)(v != null && (bool)v ? 1 : 0)); break;
                    case "float": case "real":
                        if (c.Nullable) { if (v == null) { w.Write((byte)0); break; } w.Write((byte)(c.Name == "float" ? 8 : 4)); }
                        if (c.Name == "float") w.Write(v == null ? 0d : (double)v); else w.Write(v == null ? 0f : (float)(double)v);
                        break;
                    case "datetime":
                        {
                            if (c.Nullable) { if (v == null) { w.Write((byte)0); break; } w.Write((byte)8); }
                            var d = v == null ? new DateTime(1900, 1, 1) : (DateTime)v;
                            var b0 = new DateTime(1900, 1, 1);
                            int days = (int)Math.Floor((d.Date - b0).TotalDays);
                            uint ticks = (uint)Math.Round((d - d.Date).TotalMilliseconds * 0.3);
                            w.Write(days); w.Write(ticks); break;
                        }
                    case "decimal":
                        {
                            if (v == null) { w.Write((byte)0); break; }
                            var m = Math.Round((decimal)v, c.Scale, MidpointRounding.AwayFromZero);
                            var scaled = System.Numerics.BigInteger.Parse(Math.Abs(m).ToString("F" + c.Scale, System.Globalization.CultureInfo.InvariantCulture).Replace(".", ""));
                            w.Write((byte)17); w.Write((byte)(m < 0 ? 0 : 1));
                            var bytes = scaled.ToByteArray(); var buf = new byte[16];
                            Buffer.BlockCopy(bytes, 0, buf, 0, Math.Min(16, bytes.Length)); w.Write(buf);
                            break;
                        }
                    default:
                        {
                            string s = v == null ? null : (string)v;
                            if (c.Length < 0)
                            {
                                if (s == null) { w.Write(ulong.MaxValue); break; }
                                var bytes = Encoding.Unicode.GetBytes(s);
                                w.Write((ulong)bytes.Length);
                                if (bytes.Length > 0) { w.Write(bytes.Length); w.Write(bytes); }
                                w.Write(0);
                            }
                            else
                            {
                                if (s == null) { w.Write((ushort)0xFFFF); break; }
                                var bytes = Encoding.Unicode.GetBytes(s);
                                w.Write((ushort)bytes.Length); w.Write(bytes);
                            }
                            break;
                        }
                }
            }
        }
    }

    /// <summary>Reads the RPC payload (ALL_HEADERS stripped) into procedure id/name and parameters.</summary>
    sealed class RpcReader
    {
        readonly BinaryReader r;
        readonly long end;
        public RpcReader(byte[] payload, int offset)
        {
            var ms = new MemoryStream(payload); ms.Position = offset; end = payload.Length;
            r = new BinaryReader(ms);
        }
        public bool More => r.BaseStream.Position < end;

        string BVar() { int n = r.ReadByte(); return Encoding.Unicode.GetString(r.ReadBytes(n * 2)); }

        public (int id, string name) ReadProc()
        {
            ushort n = r.ReadUInt16();
            if (n == 0xFFFF) { int id = r.ReadUInt16(); r.ReadUInt16(); return (id, null); }
            string name = Encoding.Unicode.GetString(r.ReadBytes(n * 2));
            r.ReadUInt16();
            return (0, name);
        }

        byte[] ReadPlp()
        {
            ulong total = r.ReadUInt64();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true) { uint n = r.ReadUInt32(); if (n == 0) break; ms.Write(r.ReadBytes((int)n), 0, (int)n); }
            return ms.ToArray();
        }

        /// <summary>Reads one parameter: name and value as long/double/string/DateTime/byte[]/null.</summary>
        public (string name, object value, string type) ReadParam()
        {
            string name = BVar();
            r.ReadByte(); // status
            byte t = r.ReadByte();
            switch (t)
            {
                case 0x30: return (name, (long)r.ReadByte(), "tinyint");
                case 0x34: return (name, (long)r.ReadInt16(), "smallint");
                case 0x38: return (name, (long)r.ReadInt32(), "int");
                case 0x7F: return (name, r.ReadInt64(), "bigint");
                case 0x32: return (name, (long)r.ReadByte(), "bit");
                case 0x3E: return (name, r.ReadDouble(), "float");
                case 0x3B: return (name, (double)r.ReadSingle(), "real");
                case 0x3D: return (name, ReadDateTime(8), "datetime");
                case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x6E: case 0x24:
                    {
                        r.ReadByte();
                        int len = r.ReadByte();
                        if (len == 0) return (name, null, "null");
                        if (t == 0x26) return (name, len == 1 ? r.ReadByte() : len == 2 ? r.ReadInt16() : len == 4 ? r.ReadInt32() : r.ReadInt64(), "int");
                        if (t == 0x68) return (name, (long)r.ReadByte(), "bit");
                        if (t == 0x6D) return (name, len == 4 ? (double)r.ReadSingle() : r.ReadDouble(), "float");
                        if (t == 0x6F) return (name, ReadDateTime(len), "datetime");
                        if (t == 0x24) return (name, new Guid(r.ReadBytes(16)).ToString().ToUpperInvariant(), "nvarchar");
                        // money
                        long m = len == 4 ? r.ReadInt32() : ((long)r.ReadInt32() << 32) | r.ReadUInt32();
                        // A money parameter becomes a double here, so it can lose exact digits
                        // that SQL Server keeps.
                        return (name, m / 10000.0, "float");
                    }
                case 0x6A: case 0x6C:
                    {
                        r.ReadByte(); r.ReadByte(); int scale = r.ReadByte();
                        int len = r.ReadByte();
                        if (len == 0) return (name, null, "null");
                        int sign = r.ReadByte();
                        var mag = new System.Numerics.BigInteger(r.ReadBytes(len - 1), isUnsigned: true);
                        var d = (double)mag / Math.Pow(10, scale);
                        // A decimal or numeric parameter is turned into a double, so precision
                        // beyond a double's is lost, whereas SQL Server keeps the exact value.
                        return (name, sign == 0 ? -d : d, "float");
                    }
                case 0x28: case 0x29: case 0x2A: case 0x2B:
                    {
                        int scale = t == 0x28 ? 0 : r.ReadByte();
                        int len = r.ReadByte();
                        if (len == 0) return (name, null, "null");
                        var b = r.ReadBytes(len);
                        DateTime dt = DateTime.MinValue; int pos = 0;
                        if (t != 0x28)
                        {
                            // For datetimeoffset the last two bytes, the offset, are skipped, and
                            // the returned value is the stored UTC date and time without it,
                            // whereas SQL Server keeps the offset with the value.
                            int tl = t == 0x2B ? len - 5 : t == 0x2A ? len - 3 : len;
                            long ticks = 0; for (int i = tl - 1; i >= 0; i--) ticks = (ticks << 8) | b[i];
                            for (int i = scale; i < 7; i++) ticks *= 10;
                            dt = dt.AddTicks(ticks); pos = tl;
                        }
                        if (t != 0x29)
                        {
                            int days = b[pos] | (b[pos + 1] << 8) | (b[pos + 2] << 16);
                            dt = dt.AddDays(days);
                        }
                        return (name, dt, "datetime");
                    }
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: case 0xA5: case 0xAD:
                    {
                        ushort max = r.ReadUInt16();
                        bool bin = t == 0xA5 || t == 0xAD;
                        if (!bin) r.ReadBytes(5);
                        byte[] data;
                        if (max == 0xFFFF) data = ReadPlp();
                        else { ushort n = r.ReadUInt16(); data = n == 0xFFFF ? null : r.ReadBytes(n); }
                        if (data == null) return (name, null, "null");
                        if (bin) return (name, data, "varbinary");
                        return (name, (t == 0xE7 || t == 0xEF) ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data), "nvarchar");
                    }
                case 0x63: case 0x23: case 0x22:
                    {
                        r.ReadInt32();
                        if (t != 0x22) r.ReadBytes(5);
                        int n = r.ReadInt32();
                        if (n == -1) return (name, null, "null");
                        var data = r.ReadBytes(n);
                        if (t == 0x22) return (name, data, "varbinary");
                        return (name, t == 0x63 ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data), "nvarchar");
                    }
                default:
                    // Any parameter type not listed above, such as a table-valued parameter or
                    // sql_variant, throws NotSupportedException here, whereas SQL Server accepts
                    // them.
                    throw new NotSupportedException("parameter type 0x" + t.ToString("X2"));
            }
        }

        DateTime ReadDateTime(int len)
        {
            var b0 = new DateTime(1900, 1, 1);
            if (len == 4) { int days = r.ReadUInt16(); int mins = r.ReadUInt16(); return b0.AddDays(days).AddMinutes(mins); }
            int d = r.ReadInt32(); uint ticks = r.ReadUInt32();
            return b0.AddDays(d).AddMilliseconds(Math.Round(ticks / 0.3));
        }
    }
}
