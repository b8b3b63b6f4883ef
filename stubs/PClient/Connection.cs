// Stand-in for GeoMedia's data server connection ("Access.GDatabase") and originating pipe, over the DAO stand-in's SQLite file.
using System;
using System.Linq;
using Mono.Data.Sqlite;
using PBasic;

namespace PClient
{
    public class ConnectionStandIn : Connection
    {
        static ConnectionStandIn() { SqliteFunction.RegisterFunction(typeof(SpatialOperatorFunction)); }

        GDatabaseStandIn db;

        public string Location { get; set; }
        public string Type { get; set; }
        public string Name { get; set; }
        public int Mode { get; set; }
        public string Description { get; set; }
        public int Status => db == null ? 0 : 1;
        public GDatabase Database => db;

        // Opens Location; a missing file or one that is not a database fails.
        public void Connect()
        {
            Disconnect();
            var d = new DAO.DBEngine().OpenDatabase(Location);
            try { d.Execute("SELECT count(*) FROM sqlite_master"); }
            catch { d.Close(); throw; }
            db = new GDatabaseStandIn(d);
        }

        public void Disconnect() { db?.Close(); db = null; }
        public void ReloadDatabase() => db.Requery();
        public void BroadcastDatabaseChanges(object bLocalOnly = null) => db.Requery();
        public void CreateOriginatingPipe(out OriginatingPipe OriginatingPipe) => OriginatingPipe = new OriginatingPipeStandIn(db);

        void DGMConnection.PostLoadInit() => throw new NotImplementedException();
        GMCollectionReadOnly DGMConnection.GetOriginatingPipes() => throw new NotImplementedException();
    }

    public class OriginatingPipeStandIn : OriginatingPipe
    {
        readonly GDatabaseStandIn db;
        GRecordset output;

        internal OriginatingPipeStandIn(GDatabaseStandIn d) { db = d; }

        public string Table { get; set; }
        public string Filter { get; set; }
        public string GeometryFieldName { get; set; }
        public object SpatialFilter { get; set; }
        public int SpatialOperator { get; set; }

        // The rows of Table that meet Filter (Jet SQL) and, given a SpatialFilter blob, the spatial operator.
        public GRecordset OutputRecordset => output ?? (output = db.OpenRecordset("SELECT * FROM [" + Table + "]" + Where()));

        string Where()
        {
            var w = new[]
            {
                string.IsNullOrEmpty(Filter) ? null : "(" + Filter + ")",
                SpatialFilter is byte[] b ? "gmspatial(" + SpatialOperator + ", [" + GeometryFieldName + "], X'" + BitConverter.ToString(b).Replace("-", "") + "')" : null
            }.Where(x => x != null).ToList();
            return w.Count == 0 ? "" : " WHERE " + string.Join(" AND ", w);
        }
    }

    // gmspatial(operator, geometry, filter): 1 when the row's geometry blob meets the operator with the filter blob.
    // Touches (3): the two share any point, on the boundary or inside (a road zone overlapping a parcel touches it).
    [SqliteFunction(Name = "gmspatial", Arguments = 3, FuncType = FunctionType.Scalar)]
    class SpatialOperatorFunction : SqliteFunction
    {
        static byte[] last;
        static NetTopologySuite.Geometries.Prepared.IPreparedGeometry filter;

        public override object Invoke(object[] a)
        {
            if (!(a[1] is byte[] g)) return 0L;
            var f = (byte[])a[2];
            if (last == null || !f.SequenceEqual(last))
                filter = NetTopologySuite.Geometries.Prepared.PreparedGeometryFactory.Prepare(NtsGeometry.FromBlob(last = f));
            if (Convert.ToInt32(a[0]) != 3) throw new NotSupportedException("Spatial operator " + a[0]);
            return filter.Intersects(NtsGeometry.FromBlob(g)) ? 1L : 0L;
        }
    }
}
