namespace PDBPipe
{
	/// <summary>
	/// Constants for the geodetic datum associated with a geodetic 
	/// coordinate system.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(
		System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public abstract class GCSGeodeticDatumConstants
	{
		/// <summary>
		/// Value of a named geodetic datum object.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNamed = -2;
		/// <summary>
		/// Value of a user-defined geodetic datum object.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdUserDefined = 0;
		/// <summary>
		/// Value of Afgooye.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAFG = 1;
		/// <summary>
		/// Value of Australian Geodetic datum 1966.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAustralian1966 = 2;
		/// <summary>
		/// Value of Australian Geodetic datum 1984.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAustralian1984 = 3;
		/// <summary>
		/// Value of European 1950.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdEuropean1950 = 4;
		/// <summary>
		/// Value of European 1979.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdEuropean1979 = 5;
		/// <summary>
		/// Value of Geodetic Datum 1949.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGeodDatum1949 = 6;
		/// <summary>
		/// Value of Indian.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndian = 7;
		/// <summary>
		/// Value of Ireland 1965.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIreland1965 = 8;
		/// <summary>
		/// Value of North American Datum of 1927.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNAD27 = 9;
		/// <summary>
		/// Value of North American Datum of 1983.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNAD83 = 10;
		/// <summary>
		/// Value of Ordnance Survey of Great Britain.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOrdnanceSurveyGreatBritain = 11;
		/// <summary>
		/// Value of Pulkovo 1942.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPulkovo1942 = 12;
		/// <summary>
		/// Value of Qornoq.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdQornoq = 13;
		/// <summary>
		/// Value of Tokyo.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTokyo = 14;
		/// <summary>
		/// Value of World Geodetic System 1966.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWGS66 = 15;
		/// <summary>
		/// Value of World Geodetic System 1972.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWGS72 = 16;
		/// <summary>
		/// Value of World Geodetic System 1984.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWGS84 = 17;
		/// <summary>
		/// Value of South American Datum 1956.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSAD1956 = 18;
		/// <summary>
		/// Value of South American Datum 1969.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSAD1969 = 19;
		/// <summary>
		/// Value of Indonesian 1974.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndonesian1974 = 20;
		/// <summary>
		/// Value of World Geodetic System 1960.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWGS60 = 21;
		/// <summary>
		/// Value of Tanan Observatory 1925.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTananObservatory1925 = 22;
		/// <summary>
		/// Value of Kertau 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKertau1948 = 23;
		/// <summary>
		/// Value of Potsdam.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPotsdam = 24;
		/// <summary>
		/// Value of U.S. Standard.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdUSStandard = 25;
		/// <summary>
		/// Value of MGI.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMGICS = 26;
		/// <summary>
		/// Value of Geoc Datum of Australia 1994.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGeocDatumOfAustralia94 = 27;
		/// <summary>
		/// Value of Agadez.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAgadez = 28;
		/// <summary>
		/// Value of Amersfoort.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAmersfoort = 29;
		/// <summary>
		/// Value of Ancienne Triang Francaise.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAncienneTriangFrancaise = 30;
		/// <summary>
		/// Value of Aratu.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAratu = 31;
		/// <summary>
		/// Value of Avg Terrestrial System 1977.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAvgTerrestrialSystem1977 = 32;
		/// <summary>
		/// Value of Barbados.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBarbados = 33;
		/// <summary>
		/// Value of Batavia.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBatavia = 34;
		/// <summary>
		/// Value of Beduaram.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBeduaram = 35;
		/// <summary>
		/// Value of Beijing 1954.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBeijing1954 = 36;
		/// <summary>
		/// Value of Bern 1898.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBern1898 = 37;
		/// <summary>
		/// Value of Bern 1938.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBern1938 = 38;
		/// <summary>
		/// Value of Camacupa.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCamacupa = 39;
		/// <summary>
		/// Value of Conakry 1905.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdConakry1905 = 40;
		/// <summary>
		/// Value of Cote d Ivoire.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCotedIvoire = 41;
		/// <summary>
		/// Value of Datum 73.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDatum73 = 42;
		/// <summary>
		/// Value of Dealul Piscului 1933.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDealulPiscului1933 = 43;
		/// <summary>
		/// Value of Dealul Piscului 1970.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDealulPiscului1970 = 44;
		/// <summary>
		/// Value of Deir ez Zor.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDeirezZor = 45;
		/// <summary>
		/// Value of Deutsche Hauptdreiecksnetz.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDeutscheHauptdreiecksnetz = 46;
		/// <summary>
		/// Value of Douala.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDouala = 47;
		/// <summary>
		/// Value of European 1987.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdEuropean1987 = 48;
		/// <summary>
		/// Value of ETRS 89.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdETRS89 = 49;
		/// <summary>
		/// Value of Fahud.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdFahud = 50;
		/// <summary>
		/// Value of Garoua.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGaroua = 51;
		/// <summary>
		/// Value of Greek.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGreek = 52;
		/// <summary>
		/// Value of Greek Grs 87.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGreekGRS1987 = 53;
		/// <summary>
		/// Value of Guyane Francaise.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGuyaneFrancaise = 54;
		/// <summary>
		/// Value of Hito Xviii 1963.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHitoXVIII1963 = 55;
		/// <summary>
		/// Value of Hungarian Datum 1972.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHungarianDatum1972 = 56;
		/// <summary>
		/// Value of Jamaica 1875.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdJamaica1875 = 57;
		/// <summary>
		/// Value of Jamaica 1969.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdJamaica1969 = 58;
		/// <summary>
		/// Value of Kalianpur.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKalianpur = 59;
		/// <summary>
		/// Value of Kalianpur 1880.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKalianpur1880 = 59;
		/// <summary>
		/// Value of KKJ.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKKJ = 60;
		/// <summary>
		/// Value of Kuwait Oil Company.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKuwaitOilCompany = 61;
		/// <summary>
		/// Value of Kuwait Utility.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKuwaitUtility = 62;
		/// <summary>
		/// Value of La Canoa.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLaCanoa = 63;
		/// <summary>
		/// Value of Lake.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLake = 64;
		/// <summary>
		/// Value of Lisbon.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLisbon = 65;
		/// <summary>
		/// Value of Loma Quintana.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLomaQuintana = 66;
		/// <summary>
		/// Value of Lome.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLome = 67;
		/// <summary>
		/// Value of Makassar.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMakassar = 68;
		/// <summary>
		/// Value of Malongo 1987.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMalongo1987 = 69;
		/// <summary>
		/// Value of Manoca.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdManoca = 70;
		/// <summary>
		/// Value of Mhast.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMhast = 71;
		/// <summary>
		/// Value of Militar Geog Institut.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMilitarGeogInstitut = 72;
		/// <summary>
		/// Value of Monte Mario.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMonteMario = 73;
		/// <summary>
		/// Value of National Geodetic Network.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNationalGeodeticNetwork = 74;
		/// <summary>
		/// Value of Ngo 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNGO1948 = 75;
		/// <summary>
		/// Value of Ndg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNorddeGuerre = 76;
		/// <summary>
		/// Value of Nouvelle Triang Francaise.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNouvelleTriangFrancaise = 77;
		/// <summary>
		/// Value of NSWc9Z 2.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNSWC9Z2 = 78;
		/// <summary>
		/// Value of Ossn 1980.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOSSN1980 = 79;
		/// <summary>
		/// Value of OSGB 1970.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOSGB1970SN = 80;
		/// <summary>
		/// Value of Padang 1884.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPadang1884 = 81;
		/// <summary>
		/// Value of Palestine 1923.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPalestine1923 = 82;
		/// <summary>
		/// Value of Pulkovo 1995.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPulkovo1995 = 83;
		/// <summary>
		/// Value of Qatar 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdQatar1948 = 84;
		/// <summary>
		/// Value of Reseau National Belge 1950.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdReseauNationalBelge1950 = 85;
		/// <summary>
		/// Value of Reseau National Belge 1972.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdReseauNationalBelge1972 = 86;
		/// <summary>
		/// Value of Segora.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSegora = 87;
		/// <summary>
		/// Value of Serindung.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSerindung = 88;
		/// <summary>
		/// Value of Stockholm 1938.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdStockholm1938 = 89;
		/// <summary>
		/// Value of Swedish RT38.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSwedishRT38 = 89;
		/// <summary>
		/// Value of Sudan.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSudan = 90;
		/// <summary>
		/// Value of TM 65.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTM65 = 91;
		/// <summary>
		/// Value of TM 75.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTM75 = 92;
		/// <summary>
		/// Value of Trinidad 1903.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTrinidad1903 = 93;
		/// <summary>
		/// Value of Trucial Coast 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTrucialCoast1948 = 94;
		/// <summary>
		/// Value of Voirol 1875 Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1875EPSG = 95;
		/// <summary>
		/// Value of WGS 72 Transit Be.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWGS72TransitBE = 96;
		/// <summary>
		/// Value of Yoff.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdYoff = 97;
		/// <summary>
		/// Value of Adindan.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAdindan = 100;
		/// <summary>
		/// Value of Ain el Abd 1970.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAinelAbd1970 = 102;
		/// <summary>
		/// Value of American Samoa 1962.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAmericanSamoaDatum1962 = 103;
		/// <summary>
		/// Value of Anna 1 Astro 1965.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAnna1Astro1965 = 104;
		/// <summary>
		/// Value of Antigua Island 1943.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAntiguaIslandAstro1943 = 105;
		/// <summary>
		/// Value of arc 1950 NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdArc1950NIMA = 106;
		/// <summary>
		/// Value of arc 1950 NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdArc1950NGA = 106;
		/// <summary>
		/// Value of arc 1960.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdArc1960 = 107;
		/// <summary>
		/// Value of Ascension Island 1958.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAscensionIsland1958 = 108;
		/// <summary>
		/// Value of Astro Beacon E 1945.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAstroBeaconE1945 = 109;
		/// <summary>
		/// Value of Dos 71 4.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAstroDOS71s4 = 110;
		/// <summary>
		/// Value of Tern Island 1961.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAstroTernIsland1961 = 111;
		/// <summary>
		/// Value of Astro Station 1952.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAstronomicalStation1952 = 112;
		/// <summary>
		/// Value of Ayabelle Lighthouse.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdAyabelleLighthouse = 115;
		/// <summary>
		/// Value of Bellevue IGN.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBellevueIGN = 116;
		/// <summary>
		/// Value of Bermuda 1957.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBermuda1957 = 117;
		/// <summary>
		/// Value of Bissau.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBissau = 118;
		/// <summary>
		/// Value of Bogota.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBogotaObservatory = 119;
		/// <summary>
		/// Value of Bukit Rimpah.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdBukitRimpah = 120;
		/// <summary>
		/// Value of Camp Area Astro.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCampAreaAstro = 121;
		/// <summary>
		/// Value of Campo Inchauspe.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCampoInchauspe = 122;
		/// <summary>
		/// Value of Canton Astro 1966.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCantonAstro1966 = 123;
		/// <summary>
		/// Value of Cape NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCapeNIMA = 124;
		/// <summary>
		/// Value of Cape NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCapeNGA = 124;
		/// <summary>
		/// Value of Cape Canaveral.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCapeCanaveral = 125;
		/// <summary>
		/// Value of Carthage NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCarthageNIMA = 126;
		/// <summary>
		/// Value of Carthage NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCarthageNGA = 126;
		/// <summary>
		/// Value of Chatham Island Astro 1971.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdChathamIslandAstro1971 = 127;
		/// <summary>
		/// Value of Chua Astro.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdChuaAstro = 128;
		/// <summary>
		/// Value of Corrego Alegre.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCorregoAlegre = 129;
		/// <summary>
		/// Value of Dabola.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDabola = 130;
		/// <summary>
		/// Value of Deception Island Antarctica.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDeceptionIslandAntarctica = 131;
		/// <summary>
		/// Value of Djakarta (Batavia).
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDjakartaBatavia = 132;
		/// <summary>
		/// Value of Dos 1968.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdDOS1968 = 133;
		/// <summary>
		/// Value of Easter Island Astro 1967.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdEasterIsland1967 = 134;
		/// <summary>
		/// Value of Fort Thomas 1955.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdFortThomas1955 = 137;
		/// <summary>
		/// Value of Gan 1970.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGan1970 = 138;
		/// <summary>
		/// Value of Graciosa Base Sw 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGraciosaBaseSW1948 = 140;
		/// <summary>
		/// Value of Guam 1963.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGuam1963 = 141;
		/// <summary>
		/// Value of Gunung Segara.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGunungSegara = 142;
		/// <summary>
		/// Value of Gux 1 Astro.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdGUX1Astro = 143;
		/// <summary>
		/// Value of Herat North.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHeratNorth = 144;
		/// <summary>
		/// Value of Hjorsey 1955.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHjorsey1955 = 145;
		/// <summary>
		/// Value of Hong Kong 1963.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHongKong1963 = 146;
		/// <summary>
		/// Value of Hu Tzu Shan.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHuTzuShan = 147;
		/// <summary>
		/// Value of Indian 1954.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndian1954 = 149;
		/// <summary>
		/// Value of Indian 1960.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndian1960 = 150;
		/// <summary>
		/// Value of Indian 1975.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndian1975 = 151;
		/// <summary>
		/// Value of Ists 061 Astro 1968.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdISTS061Astro1968 = 154;
		/// <summary>
		/// Value of Ists 073 Astro 1969.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdISTS073Astro1969 = 155;
		/// <summary>
		/// Value of Johnston Island 1961.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdJohnstonIsland1961 = 156;
		/// <summary>
		/// Value of Kandawala.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKandawala = 157;
		/// <summary>
		/// Value of Kerguelen Island 1949.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKerguelenIsland1949 = 158;
		/// <summary>
		/// Value of Kusaie Astro 1951.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKusaieAstro1951 = 160;
		/// <summary>
		/// Value of LC5 Astro 1961.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLC5Astro1961 = 161;
		/// <summary>
		/// Value of Leigon.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLeigon = 162;
		/// <summary>
		/// Value of Liberia 1964.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLiberia1964 = 163;
		/// <summary>
		/// Value of Luzon.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLuzon = 164;
		/// <summary>
		/// Value of M poralok NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMPoralokoNIMA = 165;
		/// <summary>
		/// Value of M poralok NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMPoralokoNGA = 165;
		/// <summary>
		/// Value of Mahe 1971.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMahe1971 = 166;
		/// <summary>
		/// Value of Massawa.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMassawa = 167;
		/// <summary>
		/// Value of Merchich NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMerchichNIMA = 168;
		/// <summary>
		/// Value of Merchich NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMerchichNGA = 168;
		/// <summary>
		/// Value of Midway Astro 1961.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMidwayAstro1961 = 169;
		/// <summary>
		/// Value of Minna.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMinna = 170;
		/// <summary>
		/// Value of Montserrat Island Astro 1958.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMontserratIslandAstro1958 = 171;
		/// <summary>
		/// Value of Nahrwan.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNahrwan = 172;
		/// <summary>
		/// Value of Naparima Bwi.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNaparimaBWI = 173;
		/// <summary>
		/// Value of North Sahara 1959 NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNorthSahara1959NIMA = 176;
		/// <summary>
		/// Value of North Sahara 1959 NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNorthSahara1959NGA = 176;
		/// <summary>
		/// Value of Obs Met Azores 1939.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdObservatorioMeteorologico1939 = 177;
		/// <summary>
		/// Value of Old Egyptian 1907.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOldEgyptian1907 = 178;
		/// <summary>
		/// Value of Old Hawaiian.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOldHawaiian = 179;
		/// <summary>
		/// Value of Oman.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdOman = 180;
		/// <summary>
		/// Value of Pico de las Nieves.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPicodelasNieves = 182;
		/// <summary>
		/// Value of Pitcairn Astro 1967.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPitcairnAstro1967 = 183;
		/// <summary>
		/// Value of Point 58.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPoint58 = 184;
		/// <summary>
		/// Value of Pointe Noire 1948 NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPointeNoire1948NIMA = 185;
		/// <summary>
		/// Value of Pointe Noire 1948 NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPointeNoire1948NGA = 185;
		/// <summary>
		/// Value of Porto Santo 1936.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPortoSanto1936 = 186;
		/// <summary>
		/// Value of Provisional South Chilean 1963.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdProvisionalSouthChilean1963 = 188;
		/// <summary>
		/// Value of Puerto Rico.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPuertoRico = 189;
		/// <summary>
		/// Value of Qatar National.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdQatarNational = 191;
		/// <summary>
		/// Value of Reunion.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdReunion = 193;
		/// <summary>
		/// Value of Rome 1940.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdRome1940 = 194;
		/// <summary>
		/// Value of S 42 Pulkovo 1942.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdS42Pulkovo1942 = 195;
		/// <summary>
		/// Value of Sjtsk.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSJTSK = 196;
		/// <summary>
		/// Value of Santo (Dos) 1965.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSantoDOS1965 = 197;
		/// <summary>
		/// Value of Sao Braz.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSaoBraz = 198;
		/// <summary>
		/// Value of Sapper Hill 1943.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSapperHill1943 = 199;
		/// <summary>
		/// Value of Schwarzeck.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSchwarzeck = 200;
		/// <summary>
		/// Value of Selvagem Grande 1938.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSelvagemGrande1938 = 201;
		/// <summary>
		/// Value of South Asia.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSouthAsia = 203;
		/// <summary>
		/// Value of Timbalai 1948.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTimbalai1948 = 205;
		/// <summary>
		/// Value of Tristan Astro 1968.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTristanAstro1968 = 207;
		/// <summary>
		/// Value of Viti Levu 1916.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVitiLevu1916 = 208;
		/// <summary>
		/// Value of Voirol 1960 NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1960NIMA = 209;
		/// <summary>
		/// Value of Voirol 1960 NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1960NGA = 209;
		/// <summary>
		/// Value of Wake Island Astro 1952.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWakeIslandAstro1952 = 210;
		/// <summary>
		/// Value of Wake Eniwetok 1960.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdWakeEniwetok1960 = 211;
		/// <summary>
		/// Value of Yacare.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdYacare = 214;
		/// <summary>
		/// Value of Zanderij.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdZanderij = 215;
		/// <summary>
		/// Value of Indian India and Nepal.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndianIndiaAndNepal = 301;
		/// <summary>
		/// Value of Indian Pakistan.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIndianPakistan = 302;
		/// <summary>
		/// Value of Coord Sys 1937 Estonia.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCoordSys1937Estonia = 303;
		/// <summary>
		/// Value of Sierra Leone 1960.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSierraLeone1960 = 304;
		/// <summary>
		/// Value of Hermannskogel.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHermannskogel = 305;
		/// <summary>
		/// Value of Rt 90.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdRiketskoordinatsystem1990 = 306;
		/// <summary>
		/// Value of Swedish Rt 90.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSwedishRT90 = 306;
		/// <summary>
		/// Value of Samboja.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdSamboja = 307;
		/// <summary>
		/// Value of Lithuania 1994 Etrs 89.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdLithuania1994ETRS89 = 308;
		/// <summary>
		/// Value of North American Datum of 1983 HARN.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNAD83HARN = 309;
		/// <summary>
		/// Value of Arc 1950 Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdArc1950EPSG = 310;
		/// <summary>
		/// Value of Cape Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCapeEPSG = 311;
		/// <summary>
		/// Value of Carthage Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCarthageEPSG = 312;
		/// <summary>
		/// Value of M poralok Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMPoralokoEPSG = 313;
		/// <summary>
		/// Value of Merchich Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdMerchichEPSG = 314;
		/// <summary>
		/// Value of North Sahara 1959 Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNorthSahara1959EPSG = 315;
		/// <summary>
		/// Value of Pointe Noire 1948 Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdPointeNoire1948EPSG = 316;
		/// <summary>
		/// Value of Voirol 1960 Epsg.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1960EPSG = 317;
		/// <summary>
		/// Value of Voirol 1874 NIMA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1874NIMA = 318;
		/// <summary>
		/// Value of Voirol 1874 NGA.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdVoirol1874NGA = 318;
		/// <summary>
		/// Value of Rgf 93.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdReseauGeodFrancais1993 = 319;
		/// <summary>
		/// Value of Hartebeesthoek 94.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHartebeesthoek94 = 320;
		/// <summary>
		/// Value of CH 1903.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCH1903 = 321;
		/// <summary>
		/// Value of CH 1903 Plus.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCH1903Plus = 322;
		/// <summary>
		/// Value of CHTRF 95.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdCHTRF95 = 323;
		/// <summary>
		/// Value of Japan Geodetic Datum 2000.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdJapanGeodDatum2000 = 324;
		/// <summary>
		/// Value of New Zealand Geodetic Datum 2000.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdNZGeodDatum2000 = 325;
		/// <summary>
		/// Value of Korean Datum 1995.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKoreanDatum1995 = 326;
		/// <summary>
		/// Value of Hong Kong 1980.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHongKong1980 = 327;
		/// <summary>
		/// Value of Taiwan Geodetic Datum 1967.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTWD67 = 328;
		/// <summary>
		/// Value of Taiwan Geodetic Datum 1997.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdTWD97 = 329;
		/// <summary>
		/// Value of Kalianpur 1937.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKalianpur1937 = 330;
		/// <summary>
		/// Value of Kalianpur 1962.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKalianpur1962 = 331;
		/// <summary>
		/// Value of Kalianpur 1975.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdKalianpur1975 = 332;
		/// <summary>
		/// Value of Hungarian Stereo 1863.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHungarianStereo1863 = 333;
		/// <summary>
		/// Value of Hungarian Fasching 1909.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdHungarianFasching1909 = 334;
		/// <summary>
		/// Value of IRENET 95.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdIRENET95 = 335;
		/// <summary>
		/// Value of EUREF FIN.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdEUREFFIN = 336;
		/// <summary>
		/// Value of International Terrestrial Reference Frame 2000.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgdITRF2000 = 337;
	}
}
