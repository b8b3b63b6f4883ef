/*
 * Implicit values: cslsoCheckPoint is 0 and cslsoControlPoint is 1.
 */
namespace PCSS {
public enum LeastSquaresObservationConstants {
        
        cslsoCheckPoint,
        
        cslsoControlPoint,
    }

}
