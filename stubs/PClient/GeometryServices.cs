// Stand-in for GeoMedia's geometry storage (the PBasic blob) and measurement (planar, through NetTopologySuite) services.
using System;
using NetTopologySuite.Geometries;
using PBasic;

namespace PClient
{
    public class GeometryStorageServiceStandIn : GeometryStorageService
    {
        /// <summary>
        /// Writes the GeometryBlob format rather than GeoMedia's own storage format.
        /// </summary>
        public void SetGeometry(GField field, object Geometry) => field.Value = GeometryBlob.ToBytes(Geometry);
        public void GetGeometry(GField field, out object Geometry) => Geometry = GeometryBlob.FromBytes(field.Value as byte[]);
        public void StorageToGeometry(object chunk, out object Geometry) => Geometry = GeometryBlob.FromBytes(chunk as byte[]);
        public void GeometryToStorage(object Geometry, out object chunk) => chunk = GeometryBlob.ToBytes(Geometry);
    }

    // Length is that of a line (0 for an area), Perimeter that of an area's rings (0 for a line).
    public class MeasurementServiceStandIn : MeasurementService
    {
        object geometry;
        Geometry g;

        /// <summary>
        /// CoordSystem and ReferenceSpace are kept but unused, so every result is planar in the
        /// geometry's own coordinates.
        /// </summary>
        public PCSS.CoordSystem CoordSystem { get; set; }
        public PCSS.CSSReferenceSpaceConstants ReferenceSpace { get; set; }
        public object Geometry { get => geometry; set => g = NtsGeometry.ToNts(geometry = value); }
        public double Area => g.Area;
        public double Length => g.Dimension == Dimension.Curve ? g.Length : 0;
        public double Perimeter => g.Dimension == Dimension.Surface ? g.Length : 0;

        static Exception NI() => new NotImplementedException();
        double DGMMeasurementService.ForwardAzimuth => throw NI();
        double DGMMeasurementService.BackAzimuth => throw NI();
        void DGMMeasurementService.ComputePartialLength(PBasic.point Point1, PBasic.point Point2, out double PartialLength) => throw NI();
        void DGMMeasurementService2.ComputePartialLength(PBasic.point Point1, PBasic.point Point2, out double PartialLength) => throw NI();
        void DGMMeasurementService.PointFromDistanceAndAzimuth(double Distance, double Azimuth, out PBasic.point GeneratedPoint) => throw NI();
        void DGMMeasurementService2.PointFromDistanceAndAzimuth(double Distance, double Azimuth, out PBasic.point GeneratedPoint) => throw NI();
    }
}
