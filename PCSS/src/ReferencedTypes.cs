/*
 * Declares memberless interfaces and enums so that other PCSS declarations can name these types.
 * None of the interfaces can be called through, since they have no members.
 */
namespace PCSS
{
    public interface BursaWolf { }
    public interface ComplexPolynomial { }
    public interface MultipleRegression { }
    public interface SecondDegreePolynomial { }
    public interface StandardMolodensky { }
    public interface EllipsoidStrings { }
    public interface GeodeticDatumStrings { }
    public interface Observation { }
    public interface ProjSpace { }
    public interface SingleParameterConstraint { }
    public interface UnitAndFormatSpec { }

    /// <summary>
    /// These enums define no named values, so a value exists only through a cast or the default of
    /// 0.
    /// </summary>
    public enum CSBaseStorageConstants { }
    public enum CSHeightStorageConstants { }
    public enum CSLongitudeNormalizationConstants { }
    public enum CSGeographicHemisphereSelectionConstants { }
    public enum CSDescriptionConstants { }
    public enum CSEllipsoidConstants { }
    public enum CSGeodeticDatumConstants { }
    public enum CSDatumTransformationModelConstants { }
    public enum CSDatumTransformationDirectionConstants { }
}
