// Stand-in for Microsoft SQL Server: the TDS 7.4 wire format as Mono's System.Data.SqlClient speaks it
// (packets, PRELOGIN/LOGIN7 replies, RPC parameter and table-valued-parameter decoding, result tokens).
using System;
using System.Collections.Generic;
using System.IO;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>TYPE_INFO as sent by the client for a parameter or a TVP column.</summary>
    class TdsType
    {
        public byte Type;
        public int MaxLen;
        public byte Precision, Scale;
        public bool Plp;
        public List<TdsType> TvpColumns;   // table-valued parameter (0xF3)
        public List<bool> TvpDefault;      // column sent without values (fDefault)
    }

    /// <summary>A table-valued parameter's rows.</summary>
    class TvpValue
    {
        public List<object[]> Rows = new List<object[]>();
        public int ColumnCount;
    }

    class TdsReader
    {
        readonly byte[] b;
        public int Pos;
        public TdsReader(byte[] buffer, int pos) { b = buffer; Pos = pos; }
        public int Length => b.Length;
        public byte U8() => b[Pos++];
        public ushort U16() { var v = BitConverter.ToUInt16(b, Pos); Pos += 2; return v; }
        public uint U32() { var v = BitConverter.ToUInt32(b, Pos); Pos += 4; return v; }
        public ulong U64() { var v = BitConverter.ToUInt64(b, Pos); Pos += 8; return v; }
        public byte[] Bytes(int n) { var v = new byte[n]; Array.Copy(b, Pos, v, 0, n); Pos += n; return v; }
        public string Ucs2(int chars) { var s = Encoding.Unicode.GetString(b, Pos, chars * 2); Pos += chars * 2; return s; }
        public string BVarChar() => Ucs2(U8());

        public TdsType ReadTypeInfo()
        {
            var t = new TdsType { Type = U8() };
            switch (t.Type)
            {
                case 0x30: case 0x32: t.MaxLen = 1; break;                 // INT1, BIT
                case 0x34: t.MaxLen = 2; break;                            // INT2
                case 0x38: case 0x3B: case 0x3A: case 0x7A: t.MaxLen = 4; break; // INT4, FLT4, DATETIM4, MONEY4
                case 0x7F: case 0x3E: case 0x3D: case 0x3C: t.MaxLen = 8; break; // INT8, FLT8, DATETIME, MONEY
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24: t.MaxLen = U8(); break;
                case 0x6A: case 0x6C: t.MaxLen = U8(); t.Precision = U8(); t.Scale = U8(); break;
                case 0x28: break;                                          // DATEN
                case 0x29: case 0x2A: case 0x2B: t.Scale = U8(); break;    // TIMEN, DATETIME2N, DATETIMEOFFSETN
                case 0xE7: case 0xEF: case 0xA7: case 0xAF:
                    // The five collation bytes are skipped, so the collation the client sends for
                    // these parameters plays no part in decoding them.
                    t.MaxLen = U16(); Pos += 5; t.Plp = t.MaxLen == 0xFFFF; break;
                case 0xA5: case 0xAD:
                    t.MaxLen = U16(); t.Plp = t.MaxLen == 0xFFFF; break;
                case 0x63: case 0x23: t.MaxLen = (int)U32(); Pos += 5; break; // NTEXT, TEXT
                case 0x22: t.MaxLen = (int)U32(); break;                   // IMAGE
                case 0xF3:                                                 // TVP
                    BVarChar(); BVarChar(); BVarChar();                    // db, schema, type name (empty: the procedure tells)
                    t.TvpColumns = new List<TdsType>(); t.TvpDefault = new List<bool>();
                    int n = U16();
                    if (n == 0xFFFF) n = 0;
                    for (int i = 0; i < n; i++)
                    {
                        U32(); var flags = U16();
                        t.TvpColumns.Add(ReadTypeInfo()); BVarChar();
                        t.TvpDefault.Add((flags & 0x0200) != 0);
                    }
                    for (byte tok = U8(); tok != 0; tok = U8())
                    {
                        int c = U16();
                        Pos += tok == 0x10 ? c * 3 : c * 2;                // TVP_ORDER_UNIQUE / TVP_COLUMN_ORDERING
                    }
                    break;
                // Types that SQL Server accepts, such as sql_variant (0x62), UDT (0xF0) and xml
                // (0xF1), end the RPC here with NotSupportedException.
                default: throw new NotSupportedException("TDS type 0x" + t.Type.ToString("X2") + " is not supported by the stand-in");
            }
            return t;
        }

        byte[] ReadPlp()
        {
            ulong total = U64();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            for (uint len = U32(); len != 0; len = U32()) ms.Write(Bytes((int)len), 0, (int)len);
            return ms.ToArray();
        }

        /// <summary>Reads one value of the given type; null for SQL NULL.</summary>
        public object ReadValue(TdsType t)
        {
            switch (t.Type)
            {
                case 0xF3:
                    var tvp = new TvpValue { ColumnCount = t.TvpColumns.Count };
                    while (U8() == 0x01)
                    {
                        var row = new object[t.TvpColumns.Count];
                        for (int i = 0; i < row.Length; i++)
                            if (!t.TvpDefault[i]) row[i] = ReadValue(t.TvpColumns[i]);
                        tvp.Rows.Add(row);
                    }
                    return tvp;
                case 0xE7: case 0xEF: case 0xA7: case 0xAF: case 0xA5: case 0xAD:
                    {
                        byte[] raw;
                        if (t.Plp) raw = ReadPlp();
                        else { int len = U16(); raw = len == 0xFFFF ? null : Bytes(len); }
                        return raw == null ? null : Decode(t.Type, raw);
                    }
                case 0x63: case 0x23: case 0x22:
                    {
                        uint len = U32();
                        return len == 0xFFFFFFFF ? null : Decode(t.Type, Bytes((int)len));
                    }
            }
            int n;
            switch (t.Type)
            {
                case 0x30: case 0x32: case 0x34: case 0x38: case 0x3B: case 0x3A: case 0x7A:
                case 0x7F: case 0x3E: case 0x3D: case 0x3C:
                    n = t.MaxLen; break;
                default: n = U8(); break;
            }
            if (n == 0) return null;
            var v = Bytes(n);
            switch (t.Type)
            {
                case 0x30: case 0x34: case 0x38: case 0x7F: case 0x26:
                    return n == 1 ? v[0] : n == 2 ? BitConverter.ToInt16(v, 0) : n == 4 ? BitConverter.ToInt32(v, 0) : (object)BitConverter.ToInt64(v, 0);
                case 0x32: case 0x68: return v[0] != 0;
                case 0x3B: case 0x3E: case 0x6D: return n == 4 ? BitConverter.ToSingle(v, 0) : (object)BitConverter.ToDouble(v, 0);
                case 0x3C: case 0x7A: case 0x6E:
                    return n == 4 ? BitConverter.ToInt32(v, 0) / 10000m
                                  : (((long)BitConverter.ToInt32(v, 0) << 32) | BitConverter.ToUInt32(v, 4)) / 10000m;
                case 0x3D: case 0x3A: case 0x6F:
                    if (n == 4) return new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2));
                    return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddTicks(BitConverter.ToUInt32(v, 4) * TimeSpan.TicksPerSecond / 300);
                case 0x24: return new Guid(v);
                case 0x6A: case 0x6C:
                    {
                        var mag = new BigInteger(new ReadOnlySpan<byte>(v, 1, n - 1), isUnsigned: true);
                        var d = (decimal)mag / Pow10(t.Scale);
                        return v[0] == 1 ? d : -d;
                    }
                case 0x28: return new DateTime(1, 1, 1).AddDays(Int(v, 0, 3));
                case 0x29: return new TimeSpan(Int(v, 0, n) * Pow10Long(7 - t.Scale));
                case 0x2A: return new DateTime(1, 1, 1).AddDays(Int(v, n - 3, 3)).AddTicks(Int(v, 0, n - 3) * Pow10Long(7 - t.Scale));
                case 0x2B:
                    var utc = new DateTime(1, 1, 1).AddDays(Int(v, n - 5, 3)).AddTicks(Int(v, 0, n - 5) * Pow10Long(7 - t.Scale));
                    var off = TimeSpan.FromMinutes(BitConverter.ToInt16(v, n - 2));
                    return new DateTimeOffset(utc + off, off);
            }
            throw new NotSupportedException("TDS type 0x" + t.Type.ToString("X2"));
        }

        static object Decode(byte type, byte[] raw)
        {
            switch (type)
            {
                case 0xE7: case 0xEF: case 0x63: return Encoding.Unicode.GetString(raw);
                // VARCHAR, CHAR and TEXT values are always read as Latin-1, where SQL Server uses
                // the code page of the collation the client sent with them.
                case 0xA7: case 0xAF: case 0x23: return Encoding.Latin1.GetString(raw);
                default: return raw;
            }
        }

        static long Int(byte[] v, int start, int len)
        {
            long r = 0;
            for (int i = len - 1; i >= 0; i--) r = (r << 8) | v[start + i];
            return r;
        }
        static long Pow10Long(int n) { long r = 1; while (n-- > 0) r *= 10; return r; }
        public static decimal Pow10(int n) { decimal r = 1; while (n-- > 0) r *= 10; return r; }
    }

    /// <summary>Kinds of result columns the stand-in sends.</summary>
    enum ColKind { Int, BigInt, Bit, Float, Decimal, DateTime, Guid, NVarChar, NVarCharMax, Binary, BinaryMax }

    class TdsWriter
    {
        public readonly MemoryStream Ms = new MemoryStream();
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };   // SQL_Latin1_General_CP1_CI_AS
        public void U8(int v) => Ms.WriteByte((byte)v);
        public void U16(int v) { U8(v); U8(v >> 8); }
        public void U32(uint v) => Ms.Write(BitConverter.GetBytes(v), 0, 4);
        public void I32(int v) => Ms.Write(BitConverter.GetBytes(v), 0, 4);
        public void U64(ulong v) => Ms.Write(BitConverter.GetBytes(v), 0, 8);
        public void Raw(byte[] v) => Ms.Write(v, 0, v.Length);
        public void BVarChar(string s) { U8(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
        public void UsVarChar(string s) { U16(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }

        public void EnvChange(int type, string newValue, string oldValue)
        {
            var body = new TdsWriter();
            body.U8(type); body.BVarChar(newValue); body.BVarChar(oldValue);
            U8(0xE3); U16((int)body.Ms.Length); Raw(body.Ms.ToArray());
        }

        public void LoginReply(string database, int packetSize)
        {
            EnvChange(1, database, "master");
            U8(0xE3); U16(8); U8(7); U8(5); Raw(Collation); U8(0);          // collation
            EnvChange(2, "us_english", "");
            var ack = new TdsWriter();
            ack.U8(1); ack.Raw(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            ack.BVarChar("Microsoft SQL Server"); ack.Raw(new byte[] { 16, 0, 0x07, 0xD0 });
            U8(0xAD); U16((int)ack.Ms.Length); Raw(ack.Ms.ToArray());
            EnvChange(4, packetSize.ToString(), packetSize.ToString());
            Done(0xFD, 0, 0, 0);
        }

        /// <summary>DONE (0xFD), DONEPROC (0xFE) or DONEINPROC (0xFF).</summary>
        public long Done(int token, int status, int curCmd, long count)
        {
            U8(token); long at = Ms.Position; U16(status); U16(curCmd); U64((ulong)count);
            return at;
        }

        public void Error(int number, string message, string proc)
        {
            var e = new TdsWriter();
            // Severity, state and line are fixed at 16, 1 and 1 for every error, where SQL Server
            // reports values that depend on the error and the failing statement.
            e.I32(number); e.U8(1); e.U8(16); e.UsVarChar(message); e.BVarChar("SQLSTANDIN"); e.BVarChar(proc ?? ""); e.I32(1);
            U8(0xAA); U16((int)e.Ms.Length); Raw(e.Ms.ToArray());
        }

        public void ReturnStatus(int v) { U8(0x79); I32(v); }

        public void ColMetadata(IList<string> names, IList<ColKind> kinds, IList<byte> scales)
        {
            U8(0x81); U16(names.Count);
            for (int i = 0; i < names.Count; i++)
            {
                // Every column is announced as nullable, unlike SQL Server, which reports each
                // result column's real nullability.
                U32(0); U16(0x0001);                                        // usertype, flags: nullable
                switch (kinds[i])
                {
                    case ColKind.Int: U8(0x26); U8(4); break;
                    case ColKind.BigInt: U8(0x26); U8(8); break;
                    case ColKind.Bit: U8(0x68); U8(1); break;
                    case ColKind.Float: U8(0x6D); U8(8); break;
                    // Decimal columns always claim precision 38 and a 17-byte value, whatever the
                    // data holds, where SQL Server sends the column's declared precision.
                    case ColKind.Decimal: U8(0x6A); U8(17); U8(38); U8(scales[i]); break;
                    case ColKind.DateTime: U8(0x6F); U8(8); break;
                    case ColKind.Guid: U8(0x24); U8(16); break;
                    // String and binary columns claim a fixed 8000-byte limit and the one fixed
                    // collation, not a declared length or collation.
                    case ColKind.NVarChar: U8(0xE7); U16(8000); Raw(Collation); break;
                    case ColKind.NVarCharMax: U8(0xE7); U16(0xFFFF); Raw(Collation); break;
                    case ColKind.Binary: U8(0xA5); U16(8000); break;
                    case ColKind.BinaryMax: U8(0xA5); U16(0xFFFF); break;
                }
                BVarChar(names[i]);
            }
        }

        /// <summary>One ROW token; values are already converted to the column kind's .NET type (or null).</summary>
        public void Row(object[] values, IList<ColKind> kinds, IList<byte> scales)
        {
            U8(0xD1);
            for (int i = 0; i < values.Length; i++)
            {
                var v = values[i];
                var k = kinds[i];
                if (v == null)
                {
                    if (k == ColKind.NVarChar || k == ColKind.Binary) U16(0xFFFF);
                    else if (k == ColKind.NVarCharMax || k == ColKind.BinaryMax) U64(ulong.MaxValue);
                    else U8(0);
                    continue;
                }
                switch (k)
                {
                    case ColKind.Int: U8(4); I32((int)(long)v); break;
                    case ColKind.BigInt: U8(8); U64((ulong)(long)v); break;
                    case ColKind.Bit: U8(1); U8((bool)v ? 1 : 0); break;
                    case ColKind.Float: U8(8); Raw(BitConverter.GetBytes((double)v)); break;
                    case ColKind.Decimal:
                        {
                            var d = (decimal)v;
                            var mag = new BigInteger(Math.Round(Math.Abs(d) * TdsReader.Pow10(scales[i])));
                            var bytes = new byte[16];
                            mag.TryWriteBytes(bytes, out _, isUnsigned: true);
                            U8(17); U8(d < 0 ? 0 : 1); Raw(bytes);
                            break;
                        }
                    case ColKind.DateTime:
                        {
                            var dt = (DateTime)v;
                            var start = new DateTime(1900, 1, 1);
                            U8(8); I32((dt.Date - start).Days);
                            U32((uint)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond));
                            break;
                        }
                    case ColKind.Guid: U8(16); Raw(((Guid)v).ToByteArray()); break;
                    case ColKind.NVarChar: { var s = Encoding.Unicode.GetBytes((string)v); U16(s.Length); Raw(s); break; }
                    case ColKind.Binary: { var s = (byte[])v; U16(s.Length); Raw(s); break; }
                    case ColKind.NVarCharMax: case ColKind.BinaryMax:
                        {
                            var s = k == ColKind.BinaryMax ? (byte[])v : Encoding.Unicode.GetBytes((string)v);
                            U64((ulong)s.Length);
                            if (s.Length > 0) { U32((uint)s.Length); Raw(s); }
                            U32(0);
                            break;
                        }
                }
            }
        }
    }
}
