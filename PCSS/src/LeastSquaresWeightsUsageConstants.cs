/*
 * Implicit values run in declared order, from cslswNone at 0 through cslswSystem1AndSystem2 at 3.
 */
namespace PCSS {
public enum LeastSquaresWeightsUsageConstants {
        
        cslswNone,
        
        cslswSystem1Only,
        
        cslswSystem2Only,
        
        cslswSystem1AndSystem2,
    }

}
