/*
 * Gives each PCSS COM interface its GUID and, through ComImport with CoClass, the class that C#
 * constructs when code writes new on that interface. None of these interfaces adds members; each
 * one inherits its whole surface from the DGM-prefixed interface it extends.
 */
namespace PCSS
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// CoordSystem, at DispId 0 on DGMCoordSystemsMgr, is the default member reached by late-bound
    /// calls.
    /// </summary>
    [ComImport, Guid("535f6210-2996-11ce-9bc7-08003622ff01"), CoClass(typeof(CoordSystemsMgrStandIn))]
    public interface CoordSystemsMgr : DGMCoordSystemsMgr { }

    [ComImport, Guid("75692B94-F328-11D0-BC0C-080036EA3003"), CoClass(typeof(LeastSquaresClass))]
    public interface LeastSquares : DGMLeastSquares { }

    [ComImport, Guid("CCA27FFC-08FC-11D1-BC0F-080036EA3003"), CoClass(typeof(ObservationsClass))]
    public interface Observations : DGMObservations { }

    [ComImport, Guid("0FDDA0F9-F967-11D0-BC0C-080036EA3003"), CoClass(typeof(SingleParameterConstraintsClass))]
    public interface SingleParameterConstraints : DGMSingleParameterConstraints { }

    [ComImport, Guid("BB814580-C2DD-11CE-AF4F-08003601E529"), CoClass(typeof(UnitsOfMeasureClass))]
    public interface UnitsOfMeasure : DGMUnitsOfMeasure { }
}
