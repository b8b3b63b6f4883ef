/*
 * Implicit values are passed to COM as ints: cslshmRightHanded is 0, cslshmLeftHanded is 1.
 */
namespace PCSS {
public enum LeastSquaresHomogeneousMatrixConstants {
        
        cslshmRightHanded,
        
        cslshmLeftHanded,
    }

}
