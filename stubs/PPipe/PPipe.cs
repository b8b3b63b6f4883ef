// Stand-in for GeoMedia's PPipe pipes (centre points, spatial intersection).
using System;

namespace PPipe
{
    public class CenterPointPipe
    {
        public string InputGeometryFieldName { get; set; }
        public GDO.GRecordset InputRecordset { get; set; }
        public string OutputGeometryFieldName { get; set; }
        public GDO.GRecordset OutputRecordset => throw new NotImplementedException();
    }

    public class SpatialIntersectionPipe
    {
        public string LeftGeometryFieldName { get; set; }
        public GDO.GRecordset LeftRecordset { get; set; }
        public string RightGeometryFieldName { get; set; }
        public GDO.GRecordset RightRecordset { get; set; }
        public string OutputGeometryFieldName { get; set; }
        public string OutputStatusFieldName { get; set; }
        public int SpatialOperator { get; set; }
        public GDO.GRecordset OutputRecordset => throw new NotImplementedException();
    }
}
