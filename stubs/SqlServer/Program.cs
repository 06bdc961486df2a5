// Stand-in for Microsoft SQL Server (the PYXIS database server): listens on 127.0.0.1:<port>, speaks the TDS 7.4 that
// Mono's System.Data.SqlClient uses (no encryption; any login is accepted) and keeps the data in a SQLite file.
// Usage: SqlServerStandIn <port> <sqlite-file> [<schema.sql>]   (the schema script is split at GO lines and run at start)
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServerStandIn
{
    static class Program
    {
        /// <summary>
        /// Unlike SQL Server, which runs requests from different sessions concurrently, every batch
        /// and RPC of every connection here waits for this one lock.
        /// </summary>
        static readonly object Gate = new object();   // one request at a time against SQLite
        static readonly Catalog Catalog = new Catalog();
        static string dbFile;

        static int Main(string[] args)
        {
            if (args.Length < 2 || !int.TryParse(args[0], out int port))
            {
                Console.Error.WriteLine("usage: SqlServerStandIn <port> <sqlite-file> [<schema.sql>]");
                return 2;
            }
            dbFile = Path.GetFullPath(args[1]);
            if (args.Length > 2)
            {
                using var s = new Session(dbFile, Catalog);
                foreach (var batch in Regex.Split(File.ReadAllText(args[2]), @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
                {
                    if (batch.Trim().Length == 0) continue;
                    string error = s.Batch(new TdsWriter(), batch, schemaLoad: true);
                    if (error != null) { Console.Error.WriteLine("schema: " + error + "\n" + batch.Trim()); return 1; }
                }
            }
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," + port + " (database " + dbFile + ")");
            while (true)
            {
                var client = listener.AcceptTcpClient();
                new Thread(() => Serve(client)) { IsBackground = true }.Start();
            }
        }

        static void Serve(TcpClient client)
        {
            Session session = null;
            int packetSize = 4096;
            try
            {
                using var stream = client.GetStream();
                while (true)
                {
                    var msg = ReadMessage(stream, out byte type, out byte status);
                    if (msg == null) break;
                    var w = new TdsWriter();
                    switch (type)
                    {
                        case 0x12:                                                           // PRELOGIN
                            w.Raw(new byte[] { 0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, 0xFF,
                                               16, 0, 0x07, 0xD0, 0, 0,  2,  0,  0 });          // version 16.0.2000; ENCRYPT_NOT_SUP; INSTOPT; MARS off
                            break;
                        case 0x10:                                                           // LOGIN7
                            packetSize = (int)BitConverter.ToUInt32(msg, 8);
                            if (packetSize < 512 || packetSize > 32767) packetSize = 4096;
                            string database = Encoding.Unicode.GetString(msg, BitConverter.ToUInt16(msg, 68), BitConverter.ToUInt16(msg, 70) * 2);
                            session = new Session(dbFile, Catalog);
                            // An empty database name in LOGIN7 falls back to master, where SQL
                            // Server would use the login's default database.
                            w.LoginReply(database.Length > 0 ? database : "master", packetSize);
                            break;
                        case 0x01:                                                           // SQL batch
                            if ((status & 0x08) != 0) session.ResetState();
                            string sql = Encoding.Unicode.GetString(msg, (int)BitConverter.ToUInt32(msg, 0), msg.Length - (int)BitConverter.ToUInt32(msg, 0));
                            lock (Gate) session.Batch(w, sql);
                            break;
                        case 0x03:                                                           // RPC
                            if ((status & 0x08) != 0) session.ResetState();
                            try { lock (Gate) Rpc(session, msg, w); }
                            catch (NotSupportedException e) { w.Error(50000, e.Message, null); w.Done(0xFD, 0x02, 0, 0); }
                            break;
                        // No request is cancelled here, because messages are handled one at a
                        // time; the attention is only acknowledged with a DONE that carries the
                        // attention bit.
                        case 0x06:                                                           // attention
                            w.Done(0xFD, 0x20, 0, 0);
                            break;
                        // Message types that SQL Server accepts, such as the transaction manager
                        // requests (0x0E) SqlClient sends for transactions, get error 50000 here
                        // instead.
                        default:
                            w.Error(50000, "The SQL Server stand-in does not handle TDS message type 0x" + type.ToString("X2") + ".", null);
                            w.Done(0xFD, 0x02, 0, 0);
                            break;
                    }
                    WriteMessage(stream, w.Ms.ToArray(), packetSize);
                }
            }
            catch (IOException) { }
            catch (SocketException) { }
            catch (Exception e) { Console.Error.WriteLine("connection failed: " + e); }
            finally { session?.Dispose(); client.Dispose(); }
        }

        /// <summary>RPC message: one or more calls (separated by 0xFF), each by ProcID or name, with its parameters.</summary>
        static void Rpc(Session session, byte[] msg, TdsWriter w)
        {
            var r = new TdsReader(msg, (int)BitConverter.ToUInt32(msg, 0));     // skip ALL_HEADERS
            while (r.Pos < r.Length)
            {
                int nameLen = r.U16();
                string name = nameLen == 0xFFFF ? ProcName(r.U16()) : r.Ucs2(nameLen);
                r.U16();                                                          // option flags
                var args = new List<KeyValuePair<string, object>>();
                while (r.Pos < r.Length && msg[r.Pos] != 0xFF && msg[r.Pos] != 0xFE)
                {
                    string pname = r.BVarChar();
                    r.U8();                                                       // status flags
                    var t = r.ReadTypeInfo();
                    args.Add(new KeyValuePair<string, object>(pname, r.ReadValue(t)));
                }
                if (r.Pos < r.Length) r.U8();
                session.Rpc(w, name, args, last: r.Pos >= r.Length);
            }
        }

        /// <summary>
        /// Procedure IDs other than these five get a name such as sp_proc1, not the system
        /// procedure SQL Server would run, for example sp_cursor for ID 1.
        /// </summary>
        static string ProcName(int id) => id switch { 10 => "sp_executesql", 11 => "sp_prepare", 12 => "sp_execute", 13 => "sp_prepexec", 15 => "sp_unprepare", _ => "sp_proc" + id };

        static byte[] ReadMessage(Stream s, out byte type, out byte status)
        {
            var ms = new MemoryStream();
            var head = new byte[8];
            type = status = 0;
            do
            {
                if (!ReadFull(s, head, 8)) return null;
                type = head[0]; status = (byte)(status | head[1]);
                int len = (head[2] << 8 | head[3]) - 8;
                var body = new byte[len];
                if (!ReadFull(s, body, len)) return null;
                ms.Write(body, 0, len);
            } while ((head[1] & 0x01) == 0);
            return ms.ToArray();
        }

        static bool ReadFull(Stream s, byte[] buf, int n)
        {
            for (int got = 0; got < n;)
            {
                int k = s.Read(buf, got, n - got);
                if (k <= 0) return false;
                got += k;
            }
            return true;
        }

        static void WriteMessage(Stream s, byte[] data, int packetSize)
        {
            int chunk = packetSize - 8, id = 1, off = 0;
            do
            {
                int len = Math.Min(chunk, data.Length - off);
                bool last = off + len >= data.Length;
                var packet = new byte[len + 8];
                packet[0] = 0x04; packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((len + 8) >> 8); packet[3] = (byte)(len + 8);
                packet[6] = (byte)id++;
                Array.Copy(data, off, packet, 8, len);
                s.Write(packet, 0, packet.Length);
                off += len;
            } while (off < data.Length);
            s.Flush();
        }
    }
}
