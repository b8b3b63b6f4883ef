/*
 * Four values, 1, 2, 4 and 8, are each a distinct bit, so they combine with OR; for example, 1 | 2
 * gives 3.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("A6948F27-E6BA-11D2-A077-0800368EFF02"), TypeLibType(TypeLibTypeFlags.FHidden)]
    public enum GeomInfoPipeConstants
    {
        GIPOutputAreaPerimSqrdRatio = 8,
        GIPOutputGeometricArea = 2,
        GIPOutputGeometricLength = 1,
        GIPOutputGeometricPerimeter = 4
    }
}
