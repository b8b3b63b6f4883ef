/*
 * Lists 15 model choices, numbered implicitly from cslsmUndefined at 0 to cslsmBursaWolf at 14.
 * The ints cross to COM, so inserting or reordering members would shift every later value.
 */
namespace PCSS {
public enum LeastSquaresModelConstants {
        
        cslsmUndefined,
        
        cslsmAffine,
        
        cslsmGeometricallyInterpretedAffine,
        
        cslsmHelmert,
        
        cslsmLinearProjective,
        
        cslsmProjective,

        cslsmLinear2Dim2ndDegPolynomial,

        cslsmLinear2DimNDegPolynomial,

        cslsmLinear2DimNDegConformalPolynomial,

        cslsm2DimNDegPolynomial,

        cslsm2DimNDegConformalPolynomial,

        cslsmLinear3DimNDegPolynomial,

        cslsm3DimNDegPolynomial,

        cslsm7ParameterConformal,

        cslsmBursaWolf,
    }

}
