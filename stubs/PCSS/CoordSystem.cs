// Stand-in for GeoMedia's coordinate system manager: its coordinate system is the GCoordSystem row it is loaded from.
using System;
using System.Linq;

namespace PCSS
{
    public class CoordSystemsMgrStandIn : CoordSystemsMgr
    {
        public CoordSystem CoordSystem { get; } = new CoordSystemStandIn();
    }

    public class CoordSystemStandIn : CoordSystem
    {
        object[] row;

        /// <summary>
        /// Keeps the row's values as given and interprets none of them; GeoMedia's coordinate
        /// system reads its definition from the row.
        /// </summary>
        public void LoadFromGCoordSystemTableRowFormat(Array RowFormat) => row = RowFormat.Cast<object>().ToArray();
        /// <summary>
        /// The clone shares this object's row array rather than copying it.
        /// </summary>
        public void Clone(out object CoordSystemClone) => CoordSystemClone = new CoordSystemStandIn { row = row };

        static Exception NI() => new NotImplementedException();
        /// <summary>
        /// This and each DGMCoordSystem member below throw NotImplementedException, so transforming
        /// points, resolutions, file loading and saving, and comparisons all fail, where GeoMedia
        /// carries them out.
        /// </summary>
        void DGMCoordSystem.TransformPoints(CSPointConstants p0, int p1, CSPointConstants p2, int p3, int p4, Array p5) => throw NI();
        void DGMCoordSystem.TransformPoint(CSPointConstants p0, int p1, CSPointConstants p2, int p3, ref double p4, ref double p5, ref double p6) => throw NI();
        void DGMCoordSystem.LoadUsingPrimaryFromMGEfile(string p0) => throw NI();
        void DGMCoordSystem.SetHorizResByGroundDistVal(double p0, string p1) => throw NI();
        void DGMCoordSystem.GetHorizResByGroundDistVal(out double p0, out string p1) => throw NI();
        void DGMCoordSystem.SetHorizResByAngAlongGroundVal(double p0, string p1) => throw NI();
        void DGMCoordSystem.GetHorizResByAngAlongGroundVal(out double p0, out string p1) => throw NI();
        void DGMCoordSystem.SetHorizResByPaperDistVal(double p0, string p1) => throw NI();
        void DGMCoordSystem.GetHorizResByPaperDistVal(out double p0, out string p1) => throw NI();
        void DGMCoordSystem.SetVertResByHeightVal(double p0, string p1) => throw NI();
        void DGMCoordSystem.GetVertResByHeightVal(out double p0, out string p1) => throw NI();
        void DGMCoordSystem.SetVertResByPaperHeightVal(double p0, string p1) => throw NI();
        void DGMCoordSystem.GetVertResByPaperHeightVal(out double p0, out string p1) => throw NI();
        void DGMCoordSystem.SetApproxHorizDataCenterAsGeogPntVal(double p0, double p1) => throw NI();
        void DGMCoordSystem.GetApproxHorizDataCenterAsGeogPntVal(out double p0, out double p1) => throw NI();
        void DGMCoordSystem.SetApproxHorizDataCenterAsProjPntVal(double p0, double p1) => throw NI();
        void DGMCoordSystem.GetApproxHorizDataCenterAsProjPntVal(out double p0, out double p1) => throw NI();
        void DGMCoordSystem.SetApproxHorizDataCenterAsGeocPntVal(double p0, double p1, double p2) => throw NI();
        void DGMCoordSystem.GetApproxHorizDataCenterAsGeocPntVal(out double p0, out double p1, out double p2) => throw NI();
        void DGMCoordSystem.SetApproxHorizDataCenterAsPaperPntVal(double p0, double p1) => throw NI();
        void DGMCoordSystem.GetApproxHorizDataCenterAsPaperPntVal(out double p0, out double p1) => throw NI();
        void DGMCoordSystem.FormatGCoordSystemTableRow(Array p0) => throw NI();
        void DGMCoordSystem.IsEssentiallyIdentical(object p0, out bool p1) => throw NI();
        void DGMCoordSystem.CopyTo(object p0) => throw NI();
        void DGMCoordSystem.GetStorageMeridianConvergence(double p0, double p1, double p2, out double p3) => throw NI();
        void DGMCoordSystem.IsTransformationValid(CSPointConstants p0, int p1, CSPointConstants p2, int p3, out bool p4) => throw NI();
        void DGMCoordSystem.ChangeGUID() => throw NI();
        void DGMCoordSystem.SaveToFile(string p0) => throw NI();
        void DGMCoordSystem.LoadFromFile(string p0) => throw NI();
        void DGMCoordSystem.IsExactlyIdentical(object p0, out bool p1) => throw NI();
        void DGMCoordSystem.LoadFromMGEFileSecondaryCoordSystem(string p0) => throw NI();
    }
}
