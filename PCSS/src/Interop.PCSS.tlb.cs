/*
 * Enumerations and blittable structures that mirror a COM type library's coordinate-system
 * definitions, so each value crosses the interop boundary as its numeric code rather than its
 * name. The StructLayout attributes fix the field order and packing of the structures to match the
 * native side. The TypeLibType and TypeLibVar flags mark items as hidden in type-library browsers
 * without removing them. CSSedge embeds CSStransDesc, whose point-type fields use
 * CSPointConstants, so changing any value or field order here changes what native code receives.
 */
using System.Runtime.InteropServices;

namespace PCSS
{
	/// <summary>
	/// Members are listed alphabetically, not by value, so reordering them is harmless, but editing
	/// a number changes which model native code selects; the values run from 0 to 98.
	/// </summary>
	public enum CSMultipleRegressionModelConstants
	{
		csmrmAdindanDatumEthiopiaSudan = 9,
		csmrmAdindanDatumMali = 54,
		csmrmAdindanDatumSenegal = 55,
		csmrmAfgooyeDatumSomalia = 56,
		csmrmAinElAbd1970Bahrain = 57,
		csmrmAnna1Astro1965CocosIslands = 58,
		csmrmArcDatum1950SouthCentralAfrica = 10,
		csmrmArcDatum1960KenyaTanzania = 11,
		csmrmAscensionIsland1958 = 59,
		csmrmAstroB4SorolAtollTernIsland = 61,
		csmrmAstroBeaconEIwoJimaIsland = 60,
		csmrmAstroDos71_4StHelenaIsland = 62,
		csmrmAstronomicStation1952MarcusIsland = 63,
		csmrmAustralianGeodeticDatum1966 = 6,
		csmrmAustralianGeodeticDatum1984 = 7,
		csmrmBellevueDatumEfateErromangaIs = 12,
		csmrmBermudaDatum1957 = 13,
		csmrmBogotaObservatoryDatumColombia = 14,
		csmrmCampoInchauspeDatumArgentina = 15,
		csmrmCantonAstroDatum1966PhoenixIs = 16,
		csmrmCapeCanaveralDatumFloridaBahamas = 18,
		csmrmCapeDatumSouthAfrica = 17,
		csmrmCarthageDatumTunisia = 19,
		csmrmChathamDatum1971ChathamIs = 20,
		csmrmChuaAstroDatumParaguay = 21,
		csmrmCorregoAlegreDatumBrazil = 22,
		csmrmDjakartaDatumSumatra = 23,
		csmrmDOS1968GizoIsland = 64,
		csmrmEasterIsland1967 = 65,
		csmrmEuropean1950Cyprus = 24,
		csmrmEuropean1950Egypt = 25,
		csmrmEuropean1950Iran = 26,
		csmrmEuropean1950UKIreland = 39,
		csmrmEuropean1950UnitedKingdomOnly = 40,
		csmrmEuropeanDatum1950Sardinia = 66,
		csmrmEuropeanDatum1950Sicily = 67,
		csmrmEuropeanDatum1950Western = 8,
		csmrmGUX1AstroGuadalcanal = 69,
		csmrmGandajikaBaseRepublicOfMaldives = 68,
		csmrmGeodeticDatum1949NewZealand = 27,
		csmrmGuamDatum1963 = 28,
		csmrmHjorseyDatum1955Iceland = 29,
		csmrmHongKong1963 = 70,
		csmrmISTS073Astro1969DiegoGarcia = 72,
		csmrmIndianDatumBangladeshIndiaNepal = 71,
		csmrmIndianDatumThailandVietnam = 30,
		csmrmIrelandDatum1965 = 31,
		csmrmJohnstonIsland1961 = 73,
		csmrmKandawalaDatumSriLanka = 32,
		csmrmKerguelenIsland = 74,
		csmrmKertauDatum1948WestMalaysiaSing = 33,
		csmrmLC5AstroCaymanBrac = 75,
		csmrmLiberiaDatum1964 = 34,
		csmrmLuzonMindanaoIsland = 76,
		csmrmLuzonDatumPhilippines = 35,
		csmrmMahe1971MaheIsland = 77,
		csmrmMarcoAstroSalvageIslands = 78,
		csmrmMassawaEritreaEthiopia = 79,
		csmrmMerchichDatumMorocco = 36,
		csmrmMidwayAstro1961MidwayIsland = 80,
		csmrmMinnaDatumNigeria = 37,
		csmrmNahrwanSaudiaArabia = 81,
		csmrmNahrwanDatumMasirahUnitedArabEm = 38,
		csmrmNaparimaBWITrinidadAndTobago = 82,
		csmrmNorthAmerican1927Greenland = 83,
		csmrmNorthAmericanDatum1927Alaska = 2,
		csmrmNorthAmericanDatum1927Canada = 3,
		csmrmNorthAmericanDatum1927Caribbean = 41,
		csmrmNorthAmericanDatum1927MexCAm = 42,
		csmrmNorthAmericanDatum1927lower48 = 1,
		csmrmObservatorio1966CorvoFloresIslands = 84,
		csmrmOldEgyptianDatum = 43,
		csmrmOldHawaiianDatum = 44,
		csmrmOmanDatum = 45,
		csmrmOrdnanceSurveyOfGreatBritain1936 = 46,
		csmrmPicoDeLasNievesCanaryIslands = 85,
		csmrmPitcairnAstro1967PitcairnIsland = 86,
		csmrmProvisionalSouthAmericanDatum = 4,
		csmrmProvisionalSouthChilean1963 = 87,
		csmrmPuertoRicoDatumWithVirginIs = 48,
		csmrmQatarNationalDatum = 49,
		csmrmQornoqSouthGreenland = 88,
		csmrmReunionMascareneIslands = 89,
		csmrmRome1940SardiniaIsland = 90,
		csmrmSantoDOSEspiritoSantoIsland = 91,
		csmrmSaoBrazSaoMiguelSantaMariaIs = 92,
		csmrmSapperHill1943EastFalklandIsland = 93,
		csmrmSchwarzeckNamibia = 94,
		csmrmSouthAmericanDatum1969 = 5,
		csmrmSouthAsiaSingapore = 95,
		csmrmSoutheastBasePortoSantoMadeiraIs = 96,
		csmrmSouthwestBaseDatumAzores = 50,
		csmrmTimbalaiDatum1948Brunei = 51,
		csmrmTokyoDatum = 47,
		csmrmTristanAstro1968TristanDaCunha = 97,
		csmrmVitiLevu1916VitiLevuFiji = 98,
		csmrmWakeEniwetokDatum1960KwajaleinIs = 52,
		csmrmZanderijDatumSuriname = 53,
		/// <summary>
		/// Zero is what default(CSMultipleRegressionModelConstants) and an unassigned field of this
		/// type hold, so an uninitialised value reads as undefined.
		/// </summary>
		csmrmUndefined = 0
	}

	/// <summary>
	/// FHidden only hides the type from type-library browsers; managed code can still use it. In
	/// both suppression enums, 0 keeps the minus sign and 1 drops it, so a default value preserves
	/// it.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public enum CSNegativeSuppressionHeightConstants
	{
		csnsPreserveHeightMinus = 0,
		csnsDropHeightMinus = 1
	}

	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public enum CSNegativeSuppressionLongitudeConstants
	{
		csnsPreserveLongitudeMinus = 0,
		csnsDropLongitudeMinus = 1
	}

	/// <summary>
	/// The first twelve codes come in groups of three consecutive values sharing a prefix
	/// (ENU/ENO/ENG at 0 to 2, LL at 3 to 5, PAP at 6 to 8, XYZ at 9 to 11), and cspUOR at 12
	/// stands alone.
	/// </summary>
	public enum CSPointConstants
	{
		cspENU = 0,
		cspENO = 1,
		cspENG = 2,
		cspLLU = 3,
		cspLLO = 4,
		cspLLG = 5,
		cspPAPU = 6,
		cspPAPO = 7,
		cspPAPG = 8,
		cspXYZU = 9,
		cspXYZO = 10,
		cspXYZG = 11,
		cspUOR = 12
	}

	public enum CSPointStringConstants
	{
		cspsGeographic = 0,
		cspsProjectionPoint = 1,
		cspsGeocentric = 2,
		cspsPaper = 3,
		cspsLocalSpaceRectangular = 4
	}

	/// <summary>
	/// Several names share one value, so Enum.ToString on such a value may return either name, and
	/// a switch cannot list both names as cases. Codes 7, 16 to 18, 34 and 54 have no name, so
	/// casting those numbers gives an unnamed value for which Enum.IsDefined returns false.
	/// </summary>
	public enum CSProjectionAlgorithmConstants
	{
		cspaUndefined = 0,
		cspaMercator = 1,
		cspaLambert = 2,
		cspaNorthPolar = 3,
		cspaSouthPolar = 4,
		/// <summary>
		/// Hidden alias; it shares value 5 with cspaSimpleCylindrical, and native code cannot tell
		/// the two apart.
		/// </summary>
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaLinearElastic = 5,
		cspaSimpleCylindrical = 5,
		cspaTransverseMercator = 6,
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaUniveralTransverseMercator = 8,
		cspaUniversalTransverseMercator = 8,
		cspaIndonesianPoly = 9,
		cspaSPCS27 = 10,
		cspaPolyconic = 11,
		cspaAlbers = 12,
		cspaObliqueMercator = 13,
		cspaNewZealand = 14,
		cspaVanDerGrinten = 15,
		cspaAzimuthalEquidistant = 19,
		cspaOrthographic = 20,
		cspaSPCS83 = 21,
		cspaStereographic = 22,
		cspaGnomonic = 23,
		cspaRobinson = 24,
		cspaCassini = 25,
		cspaSinusoidal = 26,
		cspaLambertAzimuthalEqArea = 27,
		cspaMillerCyl = 28,
		cspaBonne = 29,
		cspaBritNGrid = 30,
		cspaMollweide = 31,
		cspaLocalSpaceRect = 32,
		cspaUniversalPolarStereo = 33,
		cspaRectifiedSkewOrthomorphic = 35,
		cspaIMWModPolycon = 36,
		cspaObliqueLambert = 37,
		cspaChamberlinTrimetric = 38,
		cspaCylEquirect = 39,
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaGeneralPespective = 40,
		cspaGeneralPerspective = 40,
		cspaConic = 41,
		cspaStereo3Step = 42,
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaGaussKruger = 43,
		cspaGaussKruger3Deg = 43,
		cspaBIPOCC = 44,
		cspaLaborde = 45,
		cspaEckertIV = 46,
		cspaSpaceObliqueMercator = 47,
		cspaSpaceObliqueMercatorPS = 48,
		cspaKrovak = 49,
		cspaSwitzerlandLV03 = 50,
		cspaSwitzerlandLV95 = 51,
		cspaGaussConformalSA = 52,
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaGaussKrugerEC = 53,
		cspaGaussKruger6Deg = 53,
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		cspaTokyoStatePlaneCS = 55,
		cspaJapanPlaneRectangularTokyo = 55,
		cspaNewBrunswickStereoATS77 = 56,
		cspaNewBrunswickStereoNAD83 = 57
	}

	/// <summary>
	/// The eight values 0 to 7 are consecutive with no aliases, so any cast outside that range
	/// gives an unnamed value.
	/// </summary>
	public enum CSProjectionQuadrantConstants
	{
		cspqXYPositiveEastNorth = 0,
		cspqXYPositiveEastSouth = 1,
		cspqXYPositiveSouthWest = 2,
		cspqXYPositiveSouthEast = 3,
		cspqXYPositiveWestNorth = 4,
		cspqXYPositiveWestSouth = 5,
		cspqXYPositiveNorthEast = 6,
		cspqXYPositiveNorthWest = 7
	}

	public enum CSSReferenceSpaceConstants
	{
		gmcssGeographic = 0,
		gmcssProjection = 1,
		gmcssPaper = 2
	}

	/// <summary>
	/// With Pack = 8, the 16-byte TransDesc occupies offsets 0 to 15 and Cost starts at offset 16,
	/// so the structure is 24 bytes; inserting a field shifts every offset the native side expects.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack = 8), TypeLibType(TypeLibTypeFlags.FHidden)]
	public struct CSSedge
	{
		/// <summary>
		/// Identifies the transformation that this edge stands for.
		/// </summary>
		public CSStransDesc TransDesc;
		public double Cost;
	}

	/// <summary>
	/// The three doubles sit at offsets 0, 8 and 16, giving 24 bytes; the X, Y, Z order must stay
	/// as it is to match the native layout.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack = 8), TypeLibType(TypeLibTypeFlags.FHidden)]
	public struct CSSpoint
	{
		public double X;
		public double Y;
		public double Z;
	}

	/// <summary>
	/// A CSSTransDesc structure uniquely identifies a transformation in a transformation graph.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack = 4), TypeLibType(TypeLibTypeFlags.FHidden)]
	public struct CSStransDesc
	{
		/// <summary>
		/// Point Type of the input space of the transformation.
		/// </summary>
		public CSPointConstants InputPointType;

		/// <summary>
		/// Space ID of the input space of the transformation.
		/// </summary>
		public int InputSpaceID;

		/// <summary>
		/// Point Type of the output space of the transformation.
		/// </summary>
		public CSPointConstants OutputPointType;

		/// <summary>
		/// Space ID of the output space of the transformation.
		/// </summary>
		public int OutputSpaceID;
	}

	/// <summary>
	/// cstdIgnored is a third state beside the two directions, so code that maps this value to a
	/// bool loses it.
	/// </summary>
	public enum CSTransDirectionConstants
	{
		cstdForward = 0,
		cstdInverse = 1,
		cstdIgnored = 2
	}

	public enum CSTransformLinkConstants
	{
		cstlCoordinateSystem = 0,
		cstlReferenceSpaceMgr = 1,
		cstlDatumTransformation = 2,
		cstlLeastSquares = 3
	}

	/// <summary>
	/// The names from csuHeight onward appear in CSValueStringConstants in the same order, but
	/// their values there are 5 higher (csuHeight is 4, csvsHeight is 9; csuBearing is 16,
	/// csvsBearing is 21). Converting between the two enums by casting therefore picks the wrong
	/// member.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public enum CSUnitConstants
	{
		csuProjectionCoordinate = 0,
		csuGeographicCoordinate = 1,
		csuGeocentricCoordinate = 2,
		csuPaperCoordinate = 3,
		csuHeight = 4,
		csuPaperHeight = 5,
		csuZHeight = 6,
		csuDistance = 7,
		csuPaperDistance = 8,
		csuAngle = 9,
		csuAzimuth = 10,
		csuArea = 11,
		csuPaperArea = 12,
		csuVolume = 13,
		csuPaperVolume = 14,
		csuTime = 15,
		csuBearing = 16
	}

	/// <summary>
	/// Each coordinate kind is split into its components here (projection X and Y at 0 to 1,
	/// longitude and latitude at 2 to 3, geocentric X, Y and Z at 4 to 6, paper X and Y at 7 to 8),
	/// which accounts for the offset of 5 against CSUnitConstants.
	/// </summary>
	public enum CSValueStringConstants
	{
		csvsProjectionXCoordinate = 0,
		csvsProjectionYCoordinate = 1,
		csvsLongitude = 2,
		csvsLatitude = 3,
		csvsGeocentricXCoordinate = 4,
		csvsGeocentricYCoordinate = 5,
		csvsGeocentricZCoordinate = 6,
		csvsPaperXCoordinate = 7,
		csvsPaperYCoordinate = 8,
		csvsHeight = 9,
		csvsPaperHeight = 10,
		csvsZHeight = 11,
		csvsDistance = 12,
		csvsPaperDistance = 13,
		csvsAngle = 14,
		csvsAzimuth = 15,
		csvsArea = 16,
		csvsPaperArea = 17,
		csvsVolume = 18,
		csvsPaperVolume = 19,
		csvsTime = 20,
		csvsBearing = 21
	}

	/// <summary>
	/// The values run consecutively from 0 to 14, then jump to 100 to 103, so a range check such as
	/// value &lt;= 14 wrongly rejects the members from 100 up.
	/// </summary>
	public enum CSVerticalDatumConstants
	{
		csvdUserDefined = 0,
		csvdNGVD29 = 1,
		csvdNAVD88 = 2,
		csvdAHD71 = 3,
		csvdIGLD55 = 4,
		csvdONTGL = 5,
		csvdTsingtao = 6,
		csvdUELN55 = 7,
		csvdUELN73 = 8,
		csvdUELN7381 = 9,
		csvdCVR28 = 10,
		csvdUELN9598 = 11,
		csvdIGLD85 = 12,
		/// <summary>
		/// Hidden from browsers but still a valid code that native code may return, so code that
		/// reads these values must accept 13.
		/// </summary>
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		csvdNAD83 = 13,
		csvdUnspecified = 14,
		/// <summary>
		/// The visible members csvdEllipsoid, csvdEGM and csvdNGSGravimetric follow this hidden
		/// value at 101 to 103.
		/// </summary>
		[TypeLibVar(TypeLibVarFlags.FHidden)]
		csvdGeoid = 100,
		csvdEllipsoid = 101,
		csvdEGM = 102,
		csvdNGSGravimetric = 103
	}
}
