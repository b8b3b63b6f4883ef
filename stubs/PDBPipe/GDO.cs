// Stand-in for GeoMedia's GDO data access (GDatabase, GRecordset, GFields, GField) and custom data pipe, over the DAO stand-in's SQLite engine.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Mono.Data.Sqlite;

namespace GDO
{
    /// <summary>
    /// Apart from OpenRecordset, Requery and Close, the GDatabase members below throw
    /// NotImplementedException in this stub, whereas GeoMedia's GDatabase implements them,
    /// including transactions and table definitions.
    /// </summary>
    public class GDatabaseStandIn : GDatabase
    {
        internal readonly DAO.Database Db;
        internal readonly List<GRecordsetStandIn> Live = new List<GRecordsetStandIn>();

        public GDatabaseStandIn(DAO.Database db) { Db = db; }

        // A table name or Jet SQL, as a dynaset.
        public GRecordset OpenRecordset(string Name, object Type = null, object options = null, object SpatialOp = null,
            object SpatialGeometryFilter = null, object GeometryFieldName = null) => new GRecordsetStandIn(() => Db.OpenRecordset(Name), Live);

        // Rereads the open recordsets and those made from them (pipes).
        public void Requery() { foreach (var r in Live.ToList()) r.Requery(); }

        public void Close() => Db.Close();

        static Exception NI() => new NotImplementedException();
        int GDatabase.CollatingOrder => throw NI();
        string GDatabase.Connect => throw NI();
        string GDatabase.GAliasTable => throw NI();
        GErrors GDatabase.GErrors => throw NI();
        GRecordsets GDatabase.GRecordsets => throw NI();
        GTableDefs GDatabase.GTableDefs => throw NI();
        string GDatabase.Name => throw NI();
        bool GDatabase.SchemaUpdatable => throw NI();
        int GDatabase.SQLConformance => throw NI();
        bool GDatabase.Transactions => throw NI();
        bool GDatabase.Updatable => throw NI();
        string GDatabase.Version => throw NI();
        void GDatabase.BeginTrans() => throw NI();
        void GDatabase.ClearModificationLog(object Entry) => throw NI();
        void GDatabase.CommitTrans() => throw NI();
        void GDatabase.CreateDatabase(string Name, string locale) => throw NI();
        GTableDef GDatabase.CreateTableDef(object Name) => throw NI();
        object GDatabase.GetExtension(string Name) => throw NI();
        void GDatabase.OpenDatabase(string Name, object exclusive, object @readonly, object ModTrack, object Source) => throw NI();
        void GDatabase.Rollback() => throw NI();
    }

    // A GDO recordset over a DAO stand-in dynaset; the bookmark is the row's position. In-memory recordsets (custom data
    // and pipe outputs) are tables of one SQLite database in memory.
    public class GRecordsetStandIn : GRecordset
    {
        static DAO.Database mem;
        static int tables;
        readonly Func<DAO.Recordset> open;
        readonly List<GRecordsetStandIn> owner, dependents = new List<GRecordsetStandIn>();
        readonly GFieldsStandIn fields = new GFieldsStandIn();
        internal DAO.Recordset Rs;

        internal GRecordsetStandIn(Func<DAO.Recordset> open, List<GRecordsetStandIn> owner)
        {
            this.open = open;
            Rs = open();
            (this.owner = owner)?.Add(this);
            for (int i = 0; i < Rs.Fields.Count; i++) fields.Append(new GFieldStandIn(this, i));
        }

        static DAO.Database Mem
        {
            get
            {
                if (mem != null) return mem;
                var c = new SqliteConnection("Data Source=:memory:");
                c.Open();
                return mem = new DAO.Database(c);
            }
        }

        static string NewTable(IList<string> names, IList<short> types)
        {
            var t = "m" + ++tables;
            var decl = "BLOB,YESNO,BYTE,SHORT,LONG,CURRENCY,SINGLE,DOUBLE,DATETIME,BLOB,TEXT,BLOB,LONGTEXT".Split(',');
            Mem.Execute("CREATE TABLE [" + t + "] (" + string.Join(",", names.Select((n, i) => "[" + n + "] " + decl[types[i] > 0 && types[i] < 13 ? types[i] : 0])) + ")");
            return t;
        }

        // An empty in-memory recordset with these fields (types as GDO's: 10 text, 4 long, 32 geometry, ...).
        public static GRecordset InMemory(IList<string> names, IList<short> types)
        {
            var t = NewTable(names, types);
            return new GRecordsetStandIn(() => Mem.OpenRecordset(t), null);
        }

        // An in-memory recordset of input's fields and the extra ones: at each input row, a row for each array of extra
        // values that rows() gives. It is made again when the input is requeried.
        public static GRecordset Derived(GRecordset input, IList<string> names, IList<short> types, Func<IEnumerable<object[]>> rows)
        {
            var src = (GRecordsetStandIn)input;
            string table = null;
            return new GRecordsetStandIn(() =>
            {
                var s = src.Rs;
                var all = Enumerable.Range(0, s.Fields.Count).Select(i => s.Fields[i]).ToList();
                if (table != null) Mem.Execute("DROP TABLE [" + table + "]");
                table = NewTable(all.Select(f => f.Name).Concat(names).ToList(), all.Select(f => f.Type).Concat(types).ToList());
                var ins = "INSERT INTO [" + table + "] VALUES (" + string.Join(",", Enumerable.Repeat("?", all.Count + names.Count)) + ")";
                if (!s.BOF)
                {
                    int p = s.Position;
                    for (s.MoveFirst(); !s.EOF; s.MoveNext())
                        foreach (var x in rows())
                            using (var c = Mem.Cmd(ins, all.Select(f => f.Value).Concat(x).ToArray())) c.ExecuteNonQuery();
                    s.Position = p;
                }
                return Mem.OpenRecordset(table);
            }, src.dependents);
        }

        public void Requery()
        {
            var old = Rs;
            Rs = open();
            old.Close();
            foreach (var d in dependents.ToList()) d.Requery();
        }

        public GFields GFields => fields;
        public bool BOF => Rs.BOF;
        public bool EOF => Rs.EOF;
        public int RecordCount => Rs.RecordCount;
        /// <summary>
        /// In this stub a bookmark is a one-element array holding the row's position, so it stays
        /// valid only until the recordset is requeried or rows are deleted.
        /// </summary>
        public Array Bookmark { get => new[] { Rs.Position }; set => Rs.Position = (int)value.GetValue(0); }
        public void MoveFirst() => Rs.MoveFirst();
        public void MoveLast() => Rs.MoveLast();
        public void MoveNext() => Rs.MoveNext();
        public void AddNew() => Rs.AddNew();
        public void Edit() => Rs.Edit();
        public void Update() => Rs.Update();
        public void CancelUpdate() => Rs.CancelUpdate();
        public void Delete() => Rs.Delete();
        public void Close() { Rs.Close(); owner?.Remove(this); }

        // Up to Rows rows from the current one on, as values[field, row]; the current row moves past them.
        public object GetRows(object Rows)
        {
            var l = new List<object[]>();
            for (int n = Convert.ToInt32(Rows); l.Count < n && !Rs.EOF; Rs.MoveNext())
                l.Add(Enumerable.Range(0, Rs.Fields.Count).Select(i => Rs.Fields[i].Value).ToArray());
            var a = new object[Rs.Fields.Count, l.Count];
            for (int r = 0; r < l.Count; r++) for (int f = 0; f < l[r].Length; f++) a[f, r] = l[r][f];
            return a;
        }

        /// <summary>
        /// Move, MovePrevious and the other members below throw here, while GeoMedia's GDO
        /// recordsets support them; in this stub only MoveFirst, MoveLast, MoveNext and bookmarks
        /// change the current row.
        /// </summary>
        static Exception NI() => new NotImplementedException();
        Array GRecordset.get_Bookmark() => Bookmark;
        void GRecordset.set_Bookmark(ref Array b) => Bookmark = b;
        bool GRecordset.Bookmarkable => throw NI();
        short GRecordset.EditMode => throw NI();
        Array GRecordset.LastModified => throw NI();
        string GRecordset.Name => throw NI();
        short GRecordset.Type => throw NI();
        bool GRecordset.Updatable => throw NI();
        object GRecordset.GetExtension(string Name) => throw NI();
        void GRecordset.Move(int Rows, object StartBookmark) => throw NI();
        void GRecordset.MovePrevious() => throw NI();
    }

    public class GFieldsStandIn : GFields
    {
        readonly List<GField> list = new List<GField>();
        public short Count => (short)list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
        public void Append(object Object) => list.Add((GField)Object);
        // By name (any case) or by 0-based index.
        public GField this[object index] => index is string s
            ? list.FirstOrDefault(f => string.Equals(f.Name, s, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Item not found in this collection.")
            : list[Convert.ToInt32(index)];
        /// <summary>
        /// Deleting a field by name throws in this stub, unlike GeoMedia's field collection, which
        /// removes it.
        /// </summary>
        void PDBPipe._IGDynaCollection.Delete(string Name) => throw new NotImplementedException();
        void GFields.Delete(string Name) => throw new NotImplementedException();
    }

    // A recordset's field, or a field definition made by CreateField (Name, Type, SubType, Size).
    public class GFieldStandIn : GField
    {
        readonly GRecordsetStandIn rs;
        readonly int i;
        string name;
        short type;

        public GFieldStandIn() { }
        internal GFieldStandIn(GRecordsetStandIn r, int c) { rs = r; i = c; }

        DAO.Field F => rs.Rs.Fields[i];
        public object Value { get => F.Value; set => F.Value = value; }
        public string Name { get => rs == null ? name : F.Name; set => name = value; }
        public short Type { get => rs == null ? type : F.Type; set => type = value; }
        public int SubType { get; set; }
        public int Size { get; set; }

        /// <summary>
        /// The field properties and chunk methods below throw here, whereas GeoMedia's GField
        /// implements them.
        /// </summary>
        static Exception NI() => new NotImplementedException();
        bool GField.AllowZeroLength { get => throw NI(); set => throw NI(); }
        int GField.Attributes { get => throw NI(); set => throw NI(); }
        int GField.CollatingOrder => throw NI();
        object GField.CoordSystemGUID { get => throw NI(); set => throw NI(); }
        bool GField.DataUpdatable => throw NI();
        string GField.DefaultValue { get => throw NI(); set => throw NI(); }
        bool GField.Required { get => throw NI(); set => throw NI(); }
        string GField.SourceDatabase => throw NI();
        string GField.SourceField => throw NI();
        string GField.SourceTable => throw NI();
        void GField.AppendChunk(object Val) => throw NI();
        int GField.FieldSize() => throw NI();
        object GField.GetChunk(int Offset, int Bytes) => throw NI();
        object GField.GetExtension(string Name) => throw NI();
    }
}

namespace PDBPipe
{
    // Rows are added to OutputRecordset, whose fields are those appended to GFields before it is first read.
    public class CustomDataPipeStandIn : CustomDataPipe
    {
        readonly GFieldsStandIn fields = new GFieldsStandIn();
        GRecordset output;

        public GFields GFields => fields;
        /// <summary>
        /// Name, Type and Size are ignored here, so the field has no name and type 0 until they are
        /// set through its properties, unlike GeoMedia's CreateField, which uses the arguments.
        /// </summary>
        public GField CreateField(object Name = null, object Type = null, object Size = null) => new GFieldStandIn();
        public GRecordset OutputRecordset => output ?? (output = GRecordsetStandIn.InMemory(
            fields.Cast<GField>().Select(f => f.Name).ToList(), fields.Cast<GField>().Select(f => f.Type).ToList()));

        /// <summary>
        /// Import, ClearData, ClearAll and SetFieldExtension throw in this stub, whereas GeoMedia's
        /// custom data pipe implements them.
        /// </summary>
        static Exception NI() => new NotImplementedException();
        object DGMCustomDataPipe.GetExtension(string Name) => throw NI();
        void DGMCustomDataPipe.Import(object vInput, object vRows) => throw NI();
        void DGMCustomDataPipe.ClearData() => throw NI();
        void DGMCustomDataPipe.ClearAll() => throw NI();
        void DGMCustomDataPipe.SetFieldExtension(GField pAddedField, string bstrName, object pExtension) => throw NI();
    }
}
