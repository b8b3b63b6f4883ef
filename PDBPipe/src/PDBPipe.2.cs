/*
 * Defines named numeric and string codes for a geographic data library, grouped into abstract
 * holder classes of Int16 constants plus one Int32 enum. The groups cover longitude normalization,
 * two oblique projection setups, projection algorithms, satellites, spherical models and vertical
 * datums, plus a general set of table names, query and spatial operators, open and sharing modes,
 * field attributes, data types, language strings and sort orders. No type here holds state or has
 * methods, so callers simply read the values. Because the members are const, each value is fixed
 * into calling code when that code is built, so changing a value means rebuilding every project
 * that reads it.
 */
namespace PDBPipe
{
    /// <summary>
    /// The class is abstract and has only const members, so it cannot be instantiated directly and
    /// serves only as a named group. Its seven Int16 codes run 0 through 6 with no gaps, so a
    /// caller can validate input with 0 &lt;= v &amp;&amp; v &lt;= 6. The fields are plain Int16
    /// rather than an enum, so the compiler accepts any short where one of these codes is expected,
    /// and range checks are left to the caller.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSLongitudeNormalizationConstants
    {
        /// <summary>
        /// TypeLibVarAttribute with the value 64 appears on every constant and enum member in this
        /// file. It only adds metadata for COM type-library tools and does not change the value a
        /// C# caller reads.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnZeroTo360LeftInclude = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnZeroTo360BothInclude = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnMinus180ToPlus180LeftInclude = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnMinus180ToPlus180BothInclude = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnMinus360To0RightInclude = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnMinus360To0BothInclude = 5;
        /// <summary>
        /// Value 6 is the top of this group, so a caller's range check such as v &lt;= 6 must be
        /// widened if a code is ever added after it.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdblnNoLongitudeNormalization = 6;
    }
    /// <summary>
    /// This group has just two codes, 0 and 1. GCSObliqueMercatorConstants below reuses the same
    /// pair, so a raw 1 does not say which group it came from; the declared purpose of the variable
    /// holding it has to carry that.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSObliqueLambertConfConicConstants
    {
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbolccByRotatedNorthPole = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbolccByAzimuthOfCentralMeridian = 1;
    }
    /// <summary>
    /// These codes are also 0 and 1, and they are plain shorts. Passing a
    /// GCSObliqueLambertConfConicConstants value where one of these is expected therefore compiles
    /// with no error or warning.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSObliqueMercatorConstants
    {
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbomByOnePointAndAzimuth = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbomByTwoPoints = 1;
    }
    /// <summary>
    /// This is the largest group, with codes from 0 up to 57 but with gaps: 7, 16 through 18, 34
    /// and 54 have no name. A lookup keyed on these codes must handle a miss rather than assume
    /// every number in the range is defined, and an array indexed by code would need unused slots.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSProjectionAlgorithmConstants
    {
        /// <summary>
        /// Zero is named gdbpaUndefined, so a short field that C# zero-initialises by default reads
        /// as this code rather than as a real projection.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaUndefined = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaMercator = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaLambert = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaNorthPolar = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSouthPolar = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaLinearElastic = 5;
        /// <summary>
        /// This constant shares the value 5 with gdbpaLinearElastic, so the two names are the same
        /// at run time. A switch cannot list both as case labels, because duplicate case values do
        /// not compile, and turning a 5 back into a name yields only one of them.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSimpleCylindrical = 5;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaTransverseMercator = 6;
        /// <summary>
        /// The codes jump from 6 to 8 here; no constant in this group has the value 7.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaUniversalTransverseMercator = 8;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaIndonesianPoly = 9;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSPCS27 = 10;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaPolyconic = 11;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaAlbers = 12;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaObliqueMercator = 13;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaNewZealand = 14;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaVanDerGrinten = 15;
        /// <summary>
        /// The values 16, 17 and 18 are skipped between gdbpaVanDerGrinten (15) and this constant
        /// (19).
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaAzimuthalEquidistant = 19;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaOrthographic = 20;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSPCS83 = 21;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaStereographic = 22;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGnomonic = 23;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaRobinson = 24;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaCassini = 25;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSinusoidal = 26;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaLambertAzimuthalEqArea = 27;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaMillerCyl = 28;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaBonne = 29;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaBritNGrid = 30;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaMollweide = 31;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaLocalSpaceRect = 32;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaUniversalPolarStereo = 33;
        /// <summary>
        /// The value 34 is skipped between gdbpaUniversalPolarStereo (33) and this constant (35).
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaRectifiedSkewOrthomorphic = 35;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaIMWModPolycon = 36;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaObliqueLambert = 37;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaChamberlinTrimetric = 38;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaCylEquirect = 39;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGeneralPerspective = 40;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaConic = 41;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaStereo3Step = 42;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGaussKruger = 43;
        /// <summary>
        /// This constant has the same value 43 as gdbpaGaussKruger, the same kind of aliasing as
        /// the pair at 5 above. gdbpaGaussKruger6Deg further down has a value of its own, 53, so of
        /// the three Gauss-Kruger names only two share a value.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGaussKruger3Deg = 43;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaBIPOCC = 44;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaLaborde = 45;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaEckertIV = 46;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSpaceObliqueMercator = 47;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSpaceObliqueMercatorPS = 48;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaKrovak = 49;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSwitzerlandLV03 = 50;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaSwitzerlandLV95 = 51;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGaussConformalSA = 52;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaGaussKruger6Deg = 53;
        /// <summary>
        /// The value 54 is skipped between gdbpaGaussKruger6Deg (53) and this constant (55).
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaJapanPlaneRectangularTokyo = 55;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaNewBrunswickStereoATS77 = 56;
        /// <summary>
        /// At 57 this is the highest projection code, and the whole range fits well inside Int16,
        /// whose maximum is 32767.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbpaNewBrunswickStereoNAD83 = 57;
    }
    /// <summary>
    /// The five codes run consecutively from 0 to 4, each one lower than the digit in its name:
    /// gdbsLandsat1 is 0 and gdbsLandsat5 is 4. Turning a number taken from a name into a code
    /// therefore needs a minus one.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSSatelliteConstants
    {
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsLandsat1 = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsLandsat2 = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsLandsat3 = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsLandsat4 = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsLandsat5 = 4;
    }
    /// <summary>
    /// The codes run consecutively from 0 to 4, with gdbsmUserSpecified last at 4. Code 0,
    /// gdbsmEquatorial, is the value an unassigned short field starts with.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GCSSphericalModelConstants
    {
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsmEquatorial = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsmEqualSurface = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsmEqualVolume = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsmGaussian = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbsmUserSpecified = 4;
    }
    /// <summary>
    /// Unlike the groups above, this is a real enum with an Int32 base, so a parameter of this type
    /// rejects a plain short unless it is cast. A cast such as (GCSVerticalDatumConstants)50 still
    /// compiles and yields an unnamed value, so Enum.IsDefined or a switch default is needed to
    /// catch such values. The members fall into two blocks, 0 through 14 and 100 through 103.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public enum GCSVerticalDatumConstants : System.Int32
    {
        /// <summary>
        /// As the member with value 0, this is what default(GCSVerticalDatumConstants) returns and
        /// what a new field of this enum type holds before it is assigned.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUserDefined = 0,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdNGVD29 = 1,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdNAVD88 = 2,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdAHD71 = 3,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdIGLD55 = 4,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdONTGL = 5,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdTsingtao = 6,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUELN55 = 7,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUELN73 = 8,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUELN7381 = 9,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdCVR28 = 10,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUELN9598 = 11,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdIGLD85 = 12,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdNAD83 = 13,
        /// <summary>
        /// The value 14 ends the first block, and the next member starts at 100, so 15 through 99
        /// have no name. A range check such as v &lt;= 14 therefore covers only the lower block.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdUnspecified = 14,
        /// <summary>
        /// The second block spans 100 to 103, so a test such as (int)v &gt;= 100 separates these
        /// four members from the fifteen in the first block.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdGeoid = 100,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdEllipsoid = 101,
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdEGM = 102,
        /// <summary>
        /// C# allows the trailing comma after the last enum member, so a new member can be appended
        /// without editing this line.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        gdbvdNGSGravimetric = 103,
    }
    /// <summary>
    /// This class mixes strings and shorts from many unrelated groups, and the numeric values
    /// overlap between groups. For example, gdbBasicQuery, gdbEntirelyContains, gdbLinear,
    /// gdbEditInProgress, gdbDenyWrite, gdbFixedField, gdbDescending and gdbBoolean are all 1. The
    /// meaning of a number therefore comes only from where it is passed or stored, not from the
    /// value itself.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType((System.Int16)(16))]
    public abstract class GConstants
    {
        /// <summary>
        /// The string constants carry MarshalAs(LPStr), the interop marker for an ANSI C string; C#
        /// code that reads the const gets an ordinary .NET string.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbCoordSystem = "GCoordSystemTable";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbModifications = "GModifications";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbModifiedTables = "GModifiedTables";
        /// <summary>
        /// The three query codes run from 1 to 3 with no 0, so a zero-initialised short matches
        /// none of them and can stand for "not set" only by the caller's own convention.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbBasicQuery = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbPatternQuery = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbFullQuery = 3;
        /// <summary>
        /// These six codes run from 1 (gdbEntirelyContains) to 6 (gdbContains) and reuse the values
        /// of the query codes above. Storing values from both groups in one short loses which group
        /// was meant.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbEntirelyContains = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbEntirelyContainedBy = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbTouches = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbNotTouches = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbIndexIntersect = 5;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbContains = 6;
        /// <summary>
        /// gdbPoint stands alone at 10, while the constants that follow it, gdbLinear through
        /// gdbGraphicsText, run from 1 to 5, so 10 does not collide with any of those five.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbPoint = 10;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbLinear = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbAreal = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbAnySpatial = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbCoverage = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbGraphicsText = 5;
        /// <summary>
        /// Only 2 and 4 are named in this pair; no constant here uses 0, 1 or 3.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbOpenDynaset = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbOpenSnapshot = 4;
        /// <summary>
        /// The three edit codes are consecutive from 0 to 2, so gdbEditNone is what a short holds
        /// before it is assigned.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbEditNone = 0;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbEditInProgress = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbEditAdd = 2;
        /// <summary>
        /// From gdbDenyWrite to gdbSeeChanges every value is a distinct power of two (1, 2, 4, 8,
        /// 256 and 512), so they can be combined with | and tested with &amp;. For example,
        /// gdbDenyWrite | gdbReadOnly is 5, and (mode &amp; gdbReadOnly) != 0 checks the 4 bit. In
        /// C#, OR-ing two Int16 values gives an int, so storing the result in a short variable
        /// needs a cast unless the whole expression is a constant that fits.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbDenyWrite = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbDenyRead = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbReadOnly = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbAppendOnly = 8;
        /// <summary>
        /// The values 16, 32, 64 and 128 are not named in this set, leaving a gap between
        /// gdbAppendOnly (8) and gdbForwardOnly (256).
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbForwardOnly = 256;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSeeChanges = 512;
        /// <summary>
        /// This is another set of distinct powers of two (1, 2, 16 and 32), so gdbFixedField |
        /// gdbUpdatableField is 33. That is also the value of gdbGraphic below, so a combined field
        /// flag and a type code cannot be told apart if both are kept in the same variable.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbFixedField = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbVariableField = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbAutoIncrField = 16;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbUpdatableField = 32;
        /// <summary>
        /// Only the value 1 is named here, and no constant exists for 0, the value without this
        /// bit.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbDescending = 1;
        /// <summary>
        /// The type codes run 1 through 8, then 10, 11, 12, 15, 32 and 33, so 9, 13 and 14 have no
        /// name. A mapping from code to type must treat those three, and anything above 33, as
        /// unknown.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbBoolean = 1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbByte = 2;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbInteger = 3;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbLong = 4;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbCurrency = 5;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSingle = 6;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbDouble = 7;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbDate = 8;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbText = 10;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbLongBinary = 11;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbMemo = 12;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbGuid = 15;
        /// <summary>
        /// The value 32 is also used by gdbUpdatableField above, another of the cross-group
        /// overlaps in this class.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSpatial = 32;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbGraphic = 33;
        /// <summary>
        /// Each gdbLang string starts with a semicolon and holds three key=value pairs in a fixed
        /// order: LANGID in hex, CP in decimal and COUNTRY. Parsing one means splitting on ';' and
        /// then on '='. The first split yields an empty piece before the leading semicolon, and
        /// LANGID needs hex parsing while CP needs decimal parsing.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangArabic = ";LANGID=0x0401;CP=1256;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangCzech = ";LANGID=0x0405;CP=1250;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangDutch = ";LANGID=0x0413;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangGeneral = ";LANGID=0x0409;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangGreek = ";LANGID=0x0408;CP=1253;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangHebrew = ";LANGID=0x040D;CP=1255;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangHungarian = ";LANGID=0x040E;CP=1250;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangIcelandic = ";LANGID=0x040F;CP=1252;COUNTRY=0";
        /// <summary>
        /// No gdbSort constant carries the Nordic name. This string's LANGID, 0x041D, is 1053 in
        /// decimal, the same number as gdbSortPDXSwe and gdbSortSwedFin.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangNordic = ";LANGID=0x041D;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangNorwDan = ";LANGID=0x0414;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangPolish = ";LANGID=0x0415;CP=1250;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangCyrillic = ";LANGID=0x0419;CP=1251;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangSpanish = ";LANGID=0x040A;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangSwedFin = ";LANGID=0x040B;CP=1252;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangTurkish = ";LANGID=0x041F;CP=1254;COUNTRY=0";
        /// <summary>
        /// Code pages in this and the following strings run to three digits. A parser should read
        /// CP as a whole decimal number rather than assume a fixed width.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangJapanese = ";LANGID=0x0411;CP=932;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangChineseSimplified = ";LANGID=0x0804;CP=936;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangChineseTraditional = ";LANGID=0x0404;CP=950;COUNTRY=0";
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangKorean = ";LANGID=0x040C;CP=494;COUNTRY=0";
        /// <summary>
        /// 0x101E is 16×256 + 30 = 4126, the largest LANGID in the list and the same number as
        /// gdbSortThai below.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)]
        public const string gdbLangThai = ";LANGID=0x101E;CP=874;COUNTRY=0";
        /// <summary>
        /// For most languages the gdbSort value equals the LANGID from the matching gdbLang string
        /// read as hex. For example, 0x0401 is 4×256 + 1 = 1025, which is gdbSortArabic, and 0x0804
        /// gives 2052 for Chinese Simplified. gdbSortNorwdan (1030, against 0x0414 = 1044) and
        /// gdbSortSwedFin (1053, against 0x040B = 1035) do not follow this, so look values up by
        /// name instead of converting one list into the other.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortNeutral = 1024;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortArabic = 1025;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortCyrillic = 1049;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortCzech = 1029;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortDutch = 1043;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortGeneral = 1033;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortGreek = 1032;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortHebrew = 1037;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortHungarian = 1038;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortIcelandic = 1039;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortNorwdan = 1030;
        /// <summary>
        /// This constant has the same value as gdbSortGeneral. Likewise gdbSortPDXNor equals
        /// gdbSortNorwdan (1030) and gdbSortPDXSwe equals gdbSortSwedFin (1053), so a reverse
        /// lookup from number to name has several answers for these three values.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortPDXIntl = 1033;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortPDXNor = 1030;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortPDXSwe = 1053;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortPolish = 1045;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortSpanish = 1034;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortSwedFin = 1053;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortTurkish = 1055;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortJapanese = 1041;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortChineseSimplified = 2052;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortChineseTraditional = 1028;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortKorean = 1036;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortThai = 4126;
        /// <summary>
        /// Every other sort value is positive, so -1 can be told apart with a simple &lt; 0 test.
        /// gdbUnknown below also has the value -1, so comparing against either name gives the same
        /// result.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbSortUndefined = -1;
        [System.Runtime.InteropServices.TypeLibVarAttribute((System.Int16)(64))]
        public const System.Int16 gdbUnknown = -1;
    }
}
