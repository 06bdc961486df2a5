// Stand-in for Microsoft SQL Server: runs the project's T-SQL on SQLite. Only what the project's statements and its
// schema script (002_SYBELIA/src/Schema/PYXIS.sql) use is mapped:
//   CREATE TABLE: "<type> IDENTITY(1,1) [NOT NULL] PRIMARY KEY" -> INTEGER PRIMARY KEY AUTOINCREMENT; text and
//     uniqueidentifier columns get COLLATE NOCASE (SQL Server's default collation ignores case).
//   CREATE TYPE name AS TABLE (...) and CREATE PROCEDURE are kept by the stand-in; a procedure body runs statement by
//     statement with its parameters bound; a READONLY table parameter becomes a temp table for the call.
//   dbo. prefix, N'..' literals, SCOPE_IDENTITY() -> last_insert_rowid(), geometry::Point(x, y, srid) -> WKT text.
//   SET NOCOUNT ON/OFF is honoured (scoped to a procedure); other SET options are ignored. EXEC name [args].
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
    class SqlError : Exception
    {
        public readonly int Number;
        public SqlError(int number, string message) : base(message) { Number = number; }
    }

    class ProcParam { public string Name, Type; public bool IsTable; public string Default; }
    class ProcDef { public string Name; public List<ProcParam> Params = new List<ProcParam>(); public string Body; }

    /// <summary>Procedures and table types, shared by all connections.</summary>
    class Catalog
    {
        /// <summary>
        /// Procedures and table types are held only in these in-memory dictionaries, not in the
        /// SQLite file, so they are lost when the process ends, whereas SQL Server keeps them in
        /// the database.
        /// </summary>
        public readonly Dictionary<string, ProcDef> Procs = new Dictionary<string, ProcDef>(StringComparer.OrdinalIgnoreCase);
        public readonly Dictionary<string, string> TableTypes = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
    }

    class Session : IDisposable
    {
        const RegexOptions I = RegexOptions.IgnoreCase | RegexOptions.Singleline;
        readonly SqliteConnection db;
        readonly Catalog catalog;
        bool noCount;
        TdsWriter w;
        int doneToken;             // 0xFD in a batch, 0xFF inside an RPC
        long lastDone = -1;        // position of the last DONE status, to clear its MORE bit

        public Session(string dbFile, Catalog catalog)
        {
            this.catalog = catalog;
            db = new SqliteConnection("Data Source=" + dbFile);
            db.Open();
            // The srid argument is ignored and the result is plain WKT text, where SQL Server's
            // geometry::Point returns a geometry value that carries its SRID.
            db.CreateFunction("geometry_point", (double? x, double? y, long? srid) =>
                x == null || y == null ? null : "POINT (" + x.Value.ToString("R", CultureInfo.InvariantCulture) + " " + y.Value.ToString("R", CultureInfo.InvariantCulture) + ")");
        }

        public void Dispose() => db.Dispose();
        public void ResetState() => noCount = false;

        // ---------- requests ----------

        /// <summary>SQL batch: tokens for every statement, the last DONE without MORE.</summary>
        public string Batch(TdsWriter writer, string sql, bool schemaLoad = false)
        {
            w = writer; doneToken = 0xFD; lastDone = -1;
            string error = null;
            // The first failing statement ends the whole batch here. This includes a constraint
            // violation, after which SQL Server would go on running the batch's remaining
            // statements.
            try { RunText(sql, new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), schemaLoad); }
            catch (Exception e) { error = e.Message; w.Error((e as SqlError)?.Number ?? 50000, e.Message, null); lastDone = w.Done(0xFD, 0x03, 0, 0); }
            if (lastDone < 0) lastDone = w.Done(0xFD, 0x01, 0, 0);
            ClearMore();
            return error;
        }

        /// <summary>One RPC: sp_executesql (statement, declarations, named values) or a stored procedure by name.</summary>
        public void Rpc(TdsWriter writer, string name, List<KeyValuePair<string, object>> args, bool last)
        {
            w = writer; doneToken = 0xFF;
            int status = last ? 0 : 0x01;
            try
            {
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                {
                    var prms = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                    // The second argument, the parameter declarations, is skipped, so values keep
                    // the types the client sent instead of being converted to the declared types
                    // as SQL Server does.
                    foreach (var a in args.Skip(2)) prms[a.Key.TrimStart('@')] = a.Value;
                    RunText((string)args[0].Value, prms, false);
                }
                else RunProc(name, args);
                // The return status is always 0; a procedure's own RETURN value is not reported as
                // SQL Server would report it.
                w.ReturnStatus(0);
            }
            catch (Exception e) { w.Error((e as SqlError)?.Number ?? 50000, e.Message, name); status |= 0x02; }
            w.Done(0xFE, status, 0, 0);
        }

        void ClearMore() => w.Ms.GetBuffer()[lastDone] &= 0xFE;

        // ---------- statements ----------

        void RunText(string sql, Dictionary<string, object> prms, bool schemaLoad)
        {
            sql = StripComments(sql);
            var head = Regex.Match(sql, @"^\s*CREATE\s+(?:OR\s+ALTER\s+)?(PROC(?:EDURE)?|TYPE)\b", I);
            if (head.Success)
            {
                if (head.Groups[1].Value.StartsWith("P", StringComparison.OrdinalIgnoreCase)) CreateProc(sql); else CreateType(sql);
                Done(0, 0, 0);
                return;
            }
            foreach (var stmt in Split(sql)) RunStatement(stmt, prms, schemaLoad);
        }

        void RunStatement(string stmt, Dictionary<string, object> prms, bool schemaLoad)
        {
            Match m;
            if ((m = Regex.Match(stmt, @"^SET\s+NOCOUNT\s+(ON|OFF)$", I)).Success) { noCount = m.Groups[1].Value.ToUpperInvariant() == "ON"; Done(0, 0, 0); return; }
            if (Regex.IsMatch(stmt, @"^SET\s+[A-Z_]", I)) { Done(0, 0, 0); return; }
            if ((m = Regex.Match(stmt, @"^EXEC(?:UTE)?\s+([\w\.\[\]]+)\s*(.*)$", I)).Success) { ExecStatement(m.Groups[1].Value, m.Groups[2].Value, prms); return; }
            string sql = Regex.IsMatch(stmt, @"^CREATE\s+TABLE\b", I) ? TranslateTable(stmt, schemaLoad) : Translate(stmt);
            Execute(sql, prms, CurCmd(stmt));
        }

        static int CurCmd(string stmt)
        {
            var verb = Regex.Match(stmt, @"^\w+").Value.ToUpperInvariant();
            return verb == "SELECT" ? 0xC1 : verb == "INSERT" ? 0xC3 : verb == "DELETE" ? 0xC4 : verb == "UPDATE" ? 0xC5 : 0xC6;
        }

        void Done(int status, int curCmd, long count) => lastDone = w.Done(doneToken, status | 0x01, curCmd, count);

        /// <summary>Runs one translated statement on SQLite and writes its result set or row count.</summary>
        void Execute(string sql, Dictionary<string, object> prms, int curCmd)
        {
            using var cmd = db.CreateCommand();
            cmd.CommandText = sql;
            foreach (Match p in Regex.Matches(Regex.Replace(sql, "'(?:[^']|'')*'", "''"), @"(?<![\w@])@(\w+)"))
            {
                string n = p.Groups[1].Value;
                if (cmd.Parameters.Contains("@" + n)) continue;
                if (!prms.TryGetValue(n, out var v)) throw new SqlError(137, "Must declare the scalar variable \"@" + n + "\".");
                cmd.Parameters.AddWithValue("@" + n, ToSqlite(v));
            }
            try
            {
                using var r = cmd.ExecuteReader();
                if (r.FieldCount == 0)
                {
                    Done(noCount || r.RecordsAffected < 0 ? 0 : 0x10, curCmd, Math.Max(r.RecordsAffected, 0));
                    return;
                }
                var names = new string[r.FieldCount];
                var decl = new string[r.FieldCount];
                var rows = new List<object[]>();
                for (int i = 0; i < names.Length; i++) { names[i] = r.GetName(i); decl[i] = SafeDeclType(r, i); }
                while (r.Read())
                {
                    var row = new object[names.Length];
                    for (int i = 0; i < row.Length; i++) row[i] = r.IsDBNull(i) ? null : r.GetValue(i);
                    rows.Add(row);
                }
                SendRows(names, decl, rows);
                Done(noCount ? 0 : 0x10, 0xC1, rows.Count);
            }
            catch (SqliteException e) { throw Map(e); }
        }

        static string SafeDeclType(SqliteDataReader r, int i)
        {
            try { return r.GetDataTypeName(i).ToLowerInvariant(); } catch (Exception) { return ""; }
        }

        static SqlError Map(SqliteException e)
        {
            string msg = e.Message.Replace("SQLite Error " + e.SqliteErrorCode + ": ", "").Trim('\'', ' ', '.');
            Match m;
            if ((m = Regex.Match(msg, @"no such table: (?:\w+\.)?(\S+)")).Success) return new SqlError(208, "Invalid object name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, @"no such column: (\S+)")).Success) return new SqlError(207, "Invalid column name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, "near \"(.*)\": syntax error")).Success) return new SqlError(102, "Incorrect syntax near '" + m.Groups[1].Value + "'.");
            // SQLite reports unique constraints and unique indexes alike, so both become 2627,
            // where SQL Server gives 2601 for a duplicate key in a unique index.
            if (msg.Contains("UNIQUE constraint failed") || msg.Contains("PRIMARY KEY")) return new SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint: " + msg);
            if (msg.Contains("NOT NULL constraint failed")) return new SqlError(515, "Cannot insert the value NULL into column: " + msg);
            if (msg.Contains("FOREIGN KEY constraint failed")) return new SqlError(547, "The statement conflicted with a FOREIGN KEY constraint: " + msg);
            return new SqlError(50000, msg);
        }

        // ---------- result sets ----------

        void SendRows(string[] names, string[] decl, List<object[]> rows)
        {
            var kinds = new ColKind[names.Length];
            var scales = new byte[names.Length];
            for (int i = 0; i < names.Length; i++)
            {
                kinds[i] = KindOf(decl[i], rows.Select(x => x[i]));
                for (int j = 0; j < rows.Count; j++) rows[j][i] = Convert(rows[j][i], kinds[i]);
                if (kinds[i] == ColKind.Decimal)
                    scales[i] = (byte)Math.Min(12, rows.Select(x => x[i]).Where(v => v != null).Select(v => (int)((decimal)v).Scale).DefaultIfEmpty(0).Max());
            }
            w.ColMetadata(names, kinds, scales);
            foreach (var row in rows) w.Row(row, kinds, scales);
        }

        /// <summary>The TDS type of a column: from its declared type; expression columns from their values.</summary>
        static ColKind KindOf(string decl, IEnumerable<object> values)
        {
            var vals = values.Where(v => v != null).ToList();
            if (decl.Contains("uniqueidentifier"))
                return vals.All(v => v is string s && Guid.TryParse(s, out _)) ? ColKind.Guid : ColKind.NVarChar;
            if (decl.Contains("date"))
                return vals.All(v => v is string s && DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, out _)) ? ColKind.DateTime : ColKind.NVarChar;
            if (decl == "bit") return ColKind.Bit;
            if (decl.Contains("dec") || decl.Contains("numeric") || decl.Contains("money"))
                return vals.All(v => v is long || v is double) ? ColKind.Decimal : ColKind.NVarChar;
            if (decl.Contains("float") || decl == "real" || decl.Contains("double"))
                return vals.All(v => v is long || v is double) ? ColKind.Float : ColKind.NVarChar;
            if (decl.Contains("int") && vals.All(v => v is long))
                return vals.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) && decl != "bigint" ? ColKind.Int : ColKind.BigInt;
            if (vals.Count > 0 && vals.All(v => v is byte[])) return vals.Any(v => ((byte[])v).Length > 8000) ? ColKind.BinaryMax : ColKind.Binary;
            if (vals.Count > 0 && vals.All(v => v is double || v is long) && !decl.Contains("char") && !decl.Contains("text"))
                return vals.All(v => v is long) ? ColKind.BigInt : ColKind.Float;
            return vals.Any(v => Text(v).Length > 4000) ? ColKind.NVarCharMax : ColKind.NVarChar;
        }

        static string Text(object v) => v is double d ? d.ToString("R", CultureInfo.InvariantCulture) : v is byte[] b ? System.Convert.ToBase64String(b) : System.Convert.ToString(v, CultureInfo.InvariantCulture);

        static object Convert(object v, ColKind k)
        {
            if (v == null) return null;
            switch (k)
            {
                case ColKind.Guid: return Guid.Parse((string)v);
                case ColKind.DateTime: return DateTime.Parse((string)v, CultureInfo.InvariantCulture);
                case ColKind.Bit: return System.Convert.ToInt64(v, CultureInfo.InvariantCulture) != 0;
                case ColKind.Decimal: return v is long l ? (decimal)l : (decimal)(double)v;
                case ColKind.Float: return System.Convert.ToDouble(v, CultureInfo.InvariantCulture);
                case ColKind.Int: case ColKind.BigInt: return (long)v;
                case ColKind.Binary: case ColKind.BinaryMax: return v;
                default: return Text(v);
            }
        }

        /// <summary>A client value as SQLite stores it.</summary>
        static object ToSqlite(object v)
        {
            switch (v)
            {
                case null: return DBNull.Value;
                case Guid g: return g.ToString();
                case DateTime d: return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
                case bool b: return b ? 1L : 0L;
                // Decimals are stored as double, so a value with more than about 15 significant
                // digits loses precision, unlike SQL Server's exact decimal.
                case decimal m: return (double)m;
                case TimeSpan t: return t.ToString();
                case DateTimeOffset o: return o.ToString("yyyy-MM-dd HH:mm:ss.fffffff zzz", CultureInfo.InvariantCulture);
                default: return v;
            }
        }

        // ---------- procedures and table types ----------

        static string Unquote(string name) => Regex.Replace(name, @"^(\[?dbo\]?\.)", "", RegexOptions.IgnoreCase).Replace("[", "").Replace("]", "");

        void CreateProc(string sql)
        {
            var m = Regex.Match(sql, @"^\s*CREATE\s+(?:OR\s+ALTER\s+)?PROC(?:EDURE)?\s+([\w\.\[\]]+)\s*(.*?)\bAS\b\s*(.*)$", I);
            if (!m.Success) throw new SqlError(102, "Incorrect syntax near 'PROCEDURE'.");
            var p = new ProcDef { Name = Unquote(m.Groups[1].Value) };
            string plist = m.Groups[2].Value.Trim();
            if (plist.StartsWith("(") && plist.EndsWith(")")) plist = plist.Substring(1, plist.Length - 2);
            foreach (var part in SplitTopLevel(plist, ','))
            {
                var pm = Regex.Match(part.Trim(), @"^@(\w+)\s+(.+?)(\s+READONLY)?(?:\s*=\s*(.+?))?$", I);
                if (!pm.Success) continue;
                var type = Unquote(pm.Groups[2].Value.Trim());
                p.Params.Add(new ProcParam { Name = pm.Groups[1].Value, Type = type, IsTable = pm.Groups[3].Success || catalog.TableTypes.ContainsKey(type), Default = pm.Groups[4].Success ? pm.Groups[4].Value : null });
            }
            var body = m.Groups[3].Value.Trim();
            var be = Regex.Match(body, @"^BEGIN\b(.*)\bEND\s*;?$", I);
            p.Body = be.Success ? be.Groups[1].Value : body;
            // A procedure of the same name is replaced even without OR ALTER, where SQL Server's
            // plain CREATE PROCEDURE fails with error 2714.
            catalog.Procs[p.Name] = p;
        }

        void CreateType(string sql)
        {
            var m = Regex.Match(sql, @"^\s*CREATE\s+TYPE\s+([\w\.\[\]]+)\s+AS\s+TABLE\s*\((.*)\)\s*;?\s*$", I);
            if (!m.Success) throw new SqlError(102, "Incorrect syntax near 'TYPE'.");
            catalog.TableTypes[Unquote(m.Groups[1].Value)] = Columns(m.Groups[2].Value);
        }

        /// <summary>EXEC name [@p =] value, ... inside a batch; values are evaluated by SQLite.</summary>
        void ExecStatement(string name, string argText, Dictionary<string, object> prms)
        {
            var args = new List<KeyValuePair<string, object>>();
            foreach (var a in SplitTopLevel(argText, ','))
            {
                if (a.Trim().Length == 0) continue;
                // An OUTPUT marker is dropped and nothing is written back to the variable, so EXEC
                // with OUTPUT returns no value to the caller, unlike SQL Server.
                var am = Regex.Match(a.Trim(), @"^(?:(@\w+)\s*=\s*)?(.+?)(?:\s+OUT(?:PUT)?)?$", I);
                using var cmd = db.CreateCommand();
                cmd.CommandText = "SELECT " + Translate(am.Groups[2].Value);
                foreach (var kv in prms) cmd.Parameters.AddWithValue("@" + kv.Key, ToSqlite(kv.Value));
                object v;
                try { v = cmd.ExecuteScalar(); } catch (SqliteException e) { throw Map(e); }
                args.Add(new KeyValuePair<string, object>(am.Groups[1].Value, v is DBNull ? null : v));
            }
            bool saved = noCount;
            RunProc(name, args);
            noCount = saved;
        }

        void RunProc(string name, List<KeyValuePair<string, object>> args)
        {
            if (!catalog.Procs.TryGetValue(Unquote(name), out var p))
                throw new SqlError(2812, "Could not find stored procedure '" + name + "'.");
            var prms = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            var given = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            for (int i = 0; i < args.Count; i++)
            {
                string n = args[i].Key.TrimStart('@');
                if (n.Length == 0) { if (i >= p.Params.Count) throw new SqlError(8144, "Procedure or function " + p.Name + " has too many arguments specified."); n = p.Params[i].Name; }
                else if (!p.Params.Any(x => x.Name.Equals(n, StringComparison.OrdinalIgnoreCase))) throw new SqlError(8145, "@" + n + " is not a parameter for procedure " + p.Name + ".");
                given[n] = args[i].Value;
            }
            string body = p.Body;
            var temps = new List<string>();
            bool savedNoCount = noCount;
            try
            {
                // A default is passed on as text with its quotes trimmed, so @n int = 5 arrives as
                // the string "5", where SQL Server converts it to the parameter's type.
                foreach (var pp in p.Params)
                {
                    if (pp.IsTable)
                    {
                        string temp = "__tvp_" + pp.Name;
                        FillTableParameter(temp, pp, given.TryGetValue(pp.Name, out var tv) ? tv as TvpValue : null);
                        temps.Add(temp);
                        body = Regex.Replace(body, @"@" + pp.Name + @"\b", "temp." + temp, RegexOptions.IgnoreCase);
                    }
                    else if (given.TryGetValue(pp.Name, out var v)) prms[pp.Name] = v;
                    else if (pp.Default != null) prms[pp.Name] = pp.Default.Trim().Equals("NULL", StringComparison.OrdinalIgnoreCase) ? null : pp.Default.Trim().Trim('\'');
                    else throw new SqlError(201, "Procedure or function '" + p.Name + "' expects parameter '@" + pp.Name + "', which was not supplied.");
                }
                foreach (var stmt in Split(body)) RunStatement(stmt, prms, false);
            }
            finally
            {
                noCount = savedNoCount;
                foreach (var t in temps) { using var d = db.CreateCommand(); d.CommandText = "DROP TABLE IF EXISTS temp." + t; d.ExecuteNonQuery(); }
            }
        }

        /// <summary>A READONLY table parameter becomes a temp table of the table type's columns holding the sent rows.</summary>
        void FillTableParameter(string temp, ProcParam pp, TvpValue tvp)
        {
            if (!catalog.TableTypes.TryGetValue(pp.Type, out var cols))
                throw new SqlError(2715, "Column, parameter, or variable @" + pp.Name + ": Cannot find data type " + pp.Type + ".");
            using var tx = db.BeginTransaction();
            using (var c = db.CreateCommand())
            {
                c.CommandText = "DROP TABLE IF EXISTS temp." + temp + "; CREATE TEMP TABLE " + temp + " (" + cols + ")";
                c.ExecuteNonQuery();
            }
            int typeCols = SplitTopLevel(cols, ',').Count;
            if (tvp != null && tvp.ColumnCount != 0 && tvp.ColumnCount != typeCols)
                throw new SqlError(50000, "Trying to pass a table-valued parameter with " + tvp.ColumnCount + " column(s) where the corresponding user-defined table type requires " + typeCols + " column(s).");
            if (tvp != null && tvp.Rows.Count > 0)
            {
                using var ins = db.CreateCommand();
                ins.CommandText = "INSERT INTO temp." + temp + " VALUES (" + string.Join(",", Enumerable.Range(0, typeCols).Select(i => "@c" + i)) + ")";
                var ps = Enumerable.Range(0, typeCols).Select(i => ins.Parameters.Add(new SqliteParameter("@c" + i, null))).ToArray();
                foreach (var row in tvp.Rows)
                {
                    for (int i = 0; i < typeCols; i++) ps[i].Value = ToSqlite(row[i]);
                    try { ins.ExecuteNonQuery(); } catch (SqliteException e) { throw Map(e); }
                }
            }
            tx.Commit();
        }

        // ---------- translation ----------

        /// <summary>Column list of CREATE TABLE / CREATE TYPE in SQLite form.</summary>
        static string Columns(string cols)
        {
            cols = Regex.Replace(cols, @"\b\w+(?:\s*\([^)]*\))?\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(?:\s+NOT\s+NULL)?\s+PRIMARY\s+KEY(?:\s+CLUSTERED)?", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase);
            // SQLite's NOCASE folds only ASCII letters, so 'É' and 'é' still differ here, while
            // SQL Server's case-insensitive collations also ignore case beyond ASCII.
            return Regex.Replace(cols, @"\b(n?varchar|n?char|n?text|uniqueidentifier)\b(\s*\(\s*(?:\d+|max)\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase);
        }

        static string TranslateTable(string stmt, bool schemaLoad)
        {
            var m = Regex.Match(Translate(stmt), @"^CREATE\s+TABLE\s+([\w\.\[\]]+)\s*\((.*)\)$", I);
            if (!m.Success) throw new SqlError(102, "Incorrect syntax near 'TABLE'.");
            // On schema load an existing table is kept silently, where SQL Server fails CREATE
            // TABLE for an existing name.
            return "CREATE TABLE " + (schemaLoad ? "IF NOT EXISTS " : "") + m.Groups[1].Value + " (" + Columns(m.Groups[2].Value) + ")";
        }

        /// <summary>Rewrites outside string literals: dbo. prefix, N'..', SCOPE_IDENTITY(), geometry::Point.</summary>
        static string Translate(string sql)
        {
            var parts = Regex.Split(sql, "('(?:[^']|'')*')");
            for (int i = 0; i < parts.Length; i += 2)
            {
                var s = parts[i];
                if (i + 1 < parts.Length) s = Regex.Replace(s, @"(?<![\w@#$])N$", "", RegexOptions.IgnoreCase);
                s = Regex.Replace(s, @"(\[dbo\]|\bdbo)\.", "", RegexOptions.IgnoreCase);
                s = Regex.Replace(s, @"\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RegexOptions.IgnoreCase);
                s = Regex.Replace(s, @"\bgeometry::Point\s*\(", "geometry_point(", RegexOptions.IgnoreCase);
                parts[i] = s;
            }
            return string.Concat(parts);
        }

        /// <summary>Statements of a batch (comments already stripped), split at ';' outside literals and brackets.</summary>
        static List<string> Split(string sql)
        {
            // Only ';' separates statements here, so two statements without a semicolon between
            // them reach SQLite as one, though T-SQL does not require the semicolon.
            return SplitTopLevel(sql, ';').Select(s => s.Trim()).Where(s => s.Length > 0).ToList();
        }

        static string StripComments(string s) =>
            Regex.Replace(s, @"'(?:[^']|'')*'|--[^\n]*|/\*.*?\*/", m => m.Value.StartsWith("'") ? m.Value : " ", RegexOptions.Singleline);

        /// <summary>Splits at sep when outside quotes, brackets, parentheses and comments.</summary>
        static List<string> SplitTopLevel(string s, char sep)
        {
            var list = new List<string>();
            var cur = new StringBuilder();
            int depth = 0;
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\'' || c == '"' || c == '[')
                {
                    char close = c == '[' ? ']' : c;
                    int j = i + 1;
                    for (; j < s.Length; j++)
                    {
                        if (s[j] != close) continue;
                        if (j + 1 < s.Length && s[j + 1] == close) { j++; continue; }   // '' or ]] inside
                        break;
                    }
                    j = Math.Min(j, s.Length - 1);
                    cur.Append(s, i, j - i + 1); i = j; continue;
                }
                if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { int j = s.IndexOf('\n', i); if (j < 0) j = s.Length - 1; cur.Append(s, i, j - i + 1); i = j; continue; }
                if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int j = s.IndexOf("*/", i + 2, StringComparison.Ordinal); j = j < 0 ? s.Length - 1 : j + 1; cur.Append(s, i, j - i + 1); i = j; continue; }
                if (c == '(') depth++;
                if (c == ')') depth--;
                if (c == sep && depth == 0) { list.Add(cur.ToString()); cur.Clear(); continue; }
                cur.Append(c);
            }
            list.Add(cur.ToString());
            return list;
        }
    }
}
