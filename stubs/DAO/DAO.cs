// Stand-in for DAO (Access/Jet data access), backed by SQLite.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Mono.Data.Sqlite;

[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Interop.PDBPipe")]

namespace DAO
{
    public enum RecordsetTypeEnum { dbOpenDynaset = 2, dbDynaset = 2 }

    public enum UpdateTypeEnum { dbUpdateRegular = 1 }

    public enum DataTypeEnum
    {
        dbBoolean = 1, dbByte = 2, dbInteger = 3, dbLong = 4, dbCurrency = 5, dbSingle = 6, dbDouble = 7, dbDate = 8,
        dbText = 10, dbLongBinary = 11, dbMemo = 12
    }

    public class DBEngine
    {
        static DBEngine()
        {
            SqliteFunction.RegisterFunction(typeof(JetNoCase));
            SqliteFunction.RegisterFunction(typeof(JetLike));
            SqliteFunction.RegisterFunction(typeof(JetCat));
        }

        static string Local(string path) => Path.DirectorySeparatorChar == '/' ? path.Replace('\\', '/') : path;

        // The SQLite connection to a database file, with Jet's text comparison, Like and &. The caller closes it.
        public static SqliteConnection Connect(string path)
        {
            path = Local(path);
            if (!File.Exists(path)) throw new FileNotFoundException("Could not find file '" + path + "'.", path);
            var c = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = path }.ToString());
            c.Open();
            return c;
        }

        /// <summary>
        /// Options and ReadOnly are ignored here, so every database opens read-write; DAO opens it
        /// read-only when ReadOnly is true and then refuses writes.
        /// </summary>
        public Database OpenDatabase(string Name, bool Options = false, bool ReadOnly = false) => new Database(Connect(Name));

        public void CompactDatabase(string SrcName, string DstName)
        {
            using (var c = Connect(SrcName))
            using (var cmd = new SqliteCommand("VACUUM INTO ?", c))
            {
                cmd.Parameters.Add(new SqliteParameter { Value = Local(DstName) });
                cmd.ExecuteNonQuery();
            }
        }
    }

    public class Database
    {
        internal SqliteConnection cn;
        internal readonly List<Recordset> open = new List<Recordset>();

        internal Database(SqliteConnection c) { cn = c; }

        /// <summary>
        /// Type is ignored here, so every recordset acts as a dynaset over the query's rows. DAO
        /// opens a table-type, dynaset or snapshot recordset according to Type.
        /// </summary>
        public Recordset OpenRecordset(string Name, RecordsetTypeEnum Type = RecordsetTypeEnum.dbOpenDynaset)
        {
            var sql = JetSql.Select(Name, out var table);
            return Track(new Recordset(this, sql, table));
        }

        public void Execute(string Query)
        {
            using (var c = Cmd(JetSql.Translate(Query))) c.ExecuteNonQuery();
        }

        // Closing the database closes its recordsets; later calls on either throw.
        public void Close()
        {
            if (cn == null) return;
            foreach (var r in open) r.closed = true;
            open.Clear();
            cn.Close();
            cn = null;
        }

        internal Recordset Track(Recordset r) { open.Add(r); return r; }

        internal SqliteCommand Cmd(string sql, params object[] args)
        {
            if (cn == null) throw new InvalidOperationException("Object invalid or no longer set.");
            var c = new SqliteCommand(sql, cn);
            foreach (var a in args) c.Parameters.Add(new SqliteParameter { Value = Jet.ToDb(a) });
            return c;
        }

        internal object Scalar(string sql, params object[] args) { using (var c = Cmd(sql, args)) return c.ExecuteScalar(); }
    }

    // A dynaset: the query's rows held in order; edits, additions and deletions go to its one table by rowid.
    // Position is the bookmark (row index).
    public class Recordset
    {
        readonly Database db;
        readonly string sql, table;
        internal readonly int off; // 1 when column 0 is the table's rowid
        internal string[] names;
        internal short[] types;
        List<object[]> rows;
        int pos;
        bool gone, adding;
        object[] buf;
        bool[] dirty;
        internal bool closed;

        internal Recordset(Database d, string s, string t)
        {
            db = d; sql = s; table = t; off = t == null ? 0 : 1;
            // Rows are read once here and cached. A change made through another recordset or
            // connection shows only after Requery, whereas a DAO dynaset shows other users' edits
            // to its existing rows when it reads them again.
            Load();
            Fields = new Fields(this);
        }

        void Load()
        {
            rows = new List<object[]>(); pos = 0; gone = false; buf = null;
            using (var c = db.Cmd(sql))
            using (var r = c.ExecuteReader())
            {
                int n = r.FieldCount;
                names = new string[n]; types = new short[n];
                for (int i = 0; i < n; i++) { names[i] = r.GetName(i); types[i] = Jet.TypeOf(r.GetDataTypeName(i)); }
                while (r.Read()) { var row = new object[n]; r.GetValues(row); rows.Add(row); }
            }
            for (int i = off; i < names.Length; i++)
            {
                if (types[i] == 0) types[i] = Jet.TypeOfValue(rows.Select(x => x[i]).FirstOrDefault(v => !(v is DBNull)));
                foreach (var row in rows) row[i] = Jet.ToJet(row[i], types[i]);
            }
        }

        void Check() { if (closed || db.cn == null) throw new InvalidOperationException("Object invalid or no longer set."); }
        void Current() { Check(); if (gone || pos >= rows.Count) throw new InvalidOperationException("No current record."); }
        void Table() { Check(); if (table == null) throw new NotSupportedException("Operation is not supported for this type of object."); }

        public Fields Fields { get; }
        public bool EOF { get { Check(); return pos >= rows.Count; } }
        public bool BOF { get { Check(); return rows.Count == 0; } }
        /// <summary>
        /// This gives the full row count as soon as the recordset opens. For a dynaset, DAO counts
        /// only the records accessed so far, until MoveLast has been called.
        /// </summary>
        public int RecordCount { get { Check(); return rows.Count; } }
        public bool NoMatch { get; private set; }
        public string Filter { get; set; }
        public int Position { get { Check(); return pos; } set { Check(); pos = value; gone = false; buf = null; } }

        internal object Get(int i)
        {
            Check();
            if (buf != null) return buf[i];
            Current();
            return rows[pos][i];
        }

        internal void Set(int i, object v)
        {
            Check();
            if (buf == null) throw new InvalidOperationException("Update or CancelUpdate without AddNew or Edit.");
            buf[i] = Jet.ToJet(v, types[i]);
            dirty[i] = true;
        }

        public void MoveFirst() => Go(0);
        public void MoveLast(int Options = 0) => Go(rows.Count - 1);

        void Go(int p)
        {
            Check();
            if (rows.Count == 0) throw new InvalidOperationException("No current record.");
            pos = p; gone = false; buf = null;
        }

        public void MoveNext()
        {
            Check();
            if (gone) gone = false;
            else if (pos >= rows.Count) throw new InvalidOperationException("No current record.");
            else pos++;
            buf = null;
        }

        public void FindFirst(string Criteria)
        {
            Table();
            var hits = new HashSet<long>();
            using (var c = db.Cmd("SELECT rowid FROM [" + table + "] WHERE (" + JetSql.Translate(Criteria) + ")"))
            using (var r = c.ExecuteReader())
                while (r.Read()) hits.Add(r.GetInt64(0));
            int i = rows.FindIndex(x => x[0] is long id && hits.Contains(id));
            NoMatch = i < 0;
            if (i >= 0) { pos = i; gone = false; buf = null; }
        }

        // A new recordset of this one's rows that meet Filter.
        public Recordset OpenRecordset(RecordsetTypeEnum Type = RecordsetTypeEnum.dbOpenDynaset)
        {
            Check();
            var s = string.IsNullOrEmpty(Filter) ? sql : "SELECT * FROM (" + sql + ") WHERE (" + JetSql.Translate(Filter) + ")";
            return db.Track(new Recordset(db, s, table));
        }

        public void Requery() { Check(); Load(); }

        public void Close() { closed = true; db.open.Remove(this); }

        // The new AutoNumber (the table's INTEGER PRIMARY KEY) is given here, readable before Update.
        public void AddNew()
        {
            Table();
            buf = names.Select((n, i) => i < off ? DBNull.Value : Jet.ToJet(null, types[i])).ToArray();
            dirty = new bool[names.Length];
            var key = db.Scalar("SELECT name FROM pragma_table_info(?) WHERE pk = 1 AND upper(type) = 'INTEGER'", table) as string;
            int k = Array.FindIndex(names, n => string.Equals(n, key, StringComparison.OrdinalIgnoreCase));
            if (k >= off)
            {
                buf[k] = Jet.ToJet(db.Scalar("SELECT max(ifnull((SELECT seq FROM sqlite_sequence WHERE upper(name) = upper(?)), 0), " +
                    "ifnull((SELECT max(rowid) FROM [" + table + "]), 0)) + 1", table), types[k]);
                dirty[k] = true;
            }
            adding = true;
        }

        public void Edit()
        {
            Current(); Table();
            buf = (object[])rows[pos].Clone();
            dirty = new bool[names.Length];
            adding = false;
        }

        // After Update the record current before AddNew stays current; an added row joins the end of the recordset.
        public void Update(UpdateTypeEnum UpdateType = UpdateTypeEnum.dbUpdateRegular, bool Force = false)
        {
            Check();
            if (buf == null) throw new InvalidOperationException("Update or CancelUpdate without AddNew or Edit.");
            var cols = Enumerable.Range(off, names.Length - off).Where(i => dirty[i]).ToList();
            var vals = cols.Select(i => buf[i]).ToList();
            if (adding)
            {
                db.Scalar(cols.Count == 0 ? "INSERT INTO [" + table + "] DEFAULT VALUES" : "INSERT INTO [" + table + "] (" +
                    string.Join(",", cols.Select(i => "[" + names[i] + "]")) + ") VALUES (" + string.Join(",", cols.Select(i => "?")) + ")", vals.ToArray());
                buf[0] = db.Scalar("SELECT last_insert_rowid()");
                bool eof = pos >= rows.Count;
                rows.Add(buf);
                if (eof) pos = rows.Count;
            }
            else if (cols.Count > 0)
            {
                vals.Add(buf[0]);
                db.Scalar("UPDATE [" + table + "] SET " + string.Join(",", cols.Select(i => "[" + names[i] + "]=?")) + " WHERE rowid=?", vals.ToArray());
                rows[pos] = buf;
            }
            buf = null;
        }

        public void CancelUpdate(UpdateTypeEnum UpdateType = UpdateTypeEnum.dbUpdateRegular) { Check(); buf = null; }

        // The deleted row stays current (unreadable) until the next move.
        public void Delete()
        {
            Current(); Table();
            db.Scalar("DELETE FROM [" + table + "] WHERE rowid=?", rows[pos][0]);
            rows.RemoveAt(pos);
            gone = true;
        }
    }

    public class Fields
    {
        readonly Field[] all;

        internal Fields(Recordset r) { all = Enumerable.Range(r.off, r.names.Length - r.off).Select(i => new Field(r, i)).ToArray(); }

        public int Count => all.Length;

        // By name (any case) or by 0-based index.
        public Field this[object Item] => Item is string s
            ? all.FirstOrDefault(f => string.Equals(f.Name, s, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Item not found in this collection.")
            : all[Convert.ToInt32(Item)];
    }

    public class Field
    {
        readonly Recordset rs;
        readonly int i;

        internal Field(Recordset r, int c) { rs = r; i = c; }

        public string Name => rs.names[i];
        public short Type => rs.types[i];
        public object Value { get => rs.Get(i); set => rs.Set(i, value); }
    }
}
