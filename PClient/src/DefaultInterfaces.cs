/*
 * Declares memberless base interfaces that five PClient coclass interfaces extend.
 */
namespace PClient
{
    public interface _GMCollection { }
    public interface _GMCollectionReadOnly { }
    public interface DGMSpatialFilters { }
    public interface _DGMStatisticsService { }
    public interface _DGMSaveAsFileDialog { }
}
