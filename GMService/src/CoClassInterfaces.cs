/*
 * Declares the COM-creatable service interfaces. Each one pairs a Guid with a CoClass attribute,
 * so C# code can write new AutoPanService() and get an instance of the named class, typed as this
 * interface. AutoPanService also inherits __AutoPanService_Event, so the same reference is used
 * for both calls and event subscription.
 */
namespace GMService
{
    using System.Runtime.InteropServices;

    [ComImport, CoClass(typeof(ApplySpatialFilterServiceClass)), Guid("BE92A763-4F35-4A77-87C5-5731632A92BE")]
    public interface ApplySpatialFilterService : _ApplySpatialFilterService { }

    [ComImport, CoClass(typeof(AttachTableServiceClass)), Guid("11FA0230-F351-11D2-800E-00104B62BC40")]
    public interface AttachTableService : _AttachTableService { }

    [ComImport, CoClass(typeof(AutoPanServiceClass)), Guid("74389327-A25F-11D1-B8AA-00609738317A")]
    public interface AutoPanService : _AutoPanService, __AutoPanService_Event { }

    [ComImport, CoClass(typeof(CoordGeocodePipeClass)), Guid("A6948F29-E6BA-11D2-A077-0800368EFF02")]
    public interface CoordGeocodePipe : _CoordGeocodePipe { }

    [ComImport, CoClass(typeof(FeatureTreeviewServiceClass)), Guid("A64EE0E2-380D-4530-A468-E6E6EE33B9ED")]
    public interface FeatureTreeviewService : _FeatureTreeviewService { }

    [ComImport, CoClass(typeof(FieldPropertyClass)), Guid("7438931B-A25F-11D1-B8AA-00609738317A")]
    public interface FieldProperty : _FieldProperty { }
}
