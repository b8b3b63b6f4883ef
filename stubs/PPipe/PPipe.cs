// Stand-in for GeoMedia's PPipe pipes (centre points, spatial intersection), computed through NetTopologySuite.
using System.Collections.Generic;
using System.Linq;
using GDO;
using NetTopologySuite.Geometries;
using PBasic;

namespace PPipe
{
    public class CenterPointPipe
    {
        GRecordset output;

        public string InputGeometryFieldName { get; set; }
        public GRecordset InputRecordset { get; set; }
        public string OutputGeometryFieldName { get; set; }

        // The input's fields and a point at the centre of each row's geometry (a point inside an area).
        public GRecordset OutputRecordset => output ?? (output = GRecordsetStandIn.Derived(InputRecordset, new[] { OutputGeometryFieldName }, new short[] { 32 },
            () => new[] { new object[] { GeometryBlob.ToBytes(NtsGeometry.FromNts(Nts(InputRecordset.GFields[InputGeometryFieldName]).InteriorPoint)) } }));

        internal static Geometry Nts(GField f) => NtsGeometry.FromBlob(f.Value as byte[]);
    }

    public class SpatialIntersectionPipe
    {
        GRecordset output;

        public string LeftGeometryFieldName { get; set; }
        public GRecordset LeftRecordset { get; set; }
        public string RightGeometryFieldName { get; set; }
        public GRecordset RightRecordset { get; set; }
        public string OutputGeometryFieldName { get; set; }
        public string OutputStatusFieldName { get; set; }
        public int SpatialOperator { get; set; }

        // With SpatialOperator 2 (overlap): for each left row, a row for each right row whose area overlaps it, with the left
        // row's fields, the overlap area and, as status, the operator met.
        public GRecordset OutputRecordset => output ?? (output = GRecordsetStandIn.Derived(LeftRecordset,
            new[] { OutputGeometryFieldName, OutputStatusFieldName }, new short[] { 32, 4 }, Overlaps));

        IEnumerable<object[]> Overlaps()
        {
            var l = CenterPointPipe.Nts(LeftRecordset.GFields[LeftGeometryFieldName]);
            var r = RightRecordset;
            if (r.EOF && r.BOF) yield break;
            for (r.MoveFirst(); !r.EOF; r.MoveNext())
            {
                var x = l.Intersection(CenterPointPipe.Nts(r.GFields[RightGeometryFieldName]));
                var area = NtsGeometry.Factory.BuildGeometry(Enumerable.Range(0, x.NumGeometries).Select(x.GetGeometryN).Where(p => p is Polygon).ToList());
                if (area.Area > 0) yield return new object[] { GeometryBlob.ToBytes(NtsGeometry.FromNts(area)), SpatialOperator };
            }
        }
    }
}
