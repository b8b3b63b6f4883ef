namespace PCSS {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Projection Space - automaticly created when you create an Projection space for a map project
    /// </summary>
    [ComImport]
    [GuidAttribute("803E6BF0-B312-11CE-964D-08003601C1AF")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FOleAutomation | TypeLibTypeFlags.FHidden)]
    public interface IGMProjSpace {
        
        /// <summary>
        /// Projection Algorithm String. The valid values are: None, 
        ///
        /// Azimuthal_Equidistant, Cassini, Equidistant_Conic, 
        /// Lambert_Conformal_Conic, Miller_Cylindrical, Mercator, 
        /// Oblique_Mercator, Orthographic, Polar_Stereographic, 
        /// Polyconic, Robinson, Sinusoidal, Space_Oblique_Mercator, 
        /// Stereographic, Transverse_Mercator, UTM, VanderGrinten. 
        ///
        /// </summary>
        [DispIdAttribute(14)]
        string ProjAlgorithmStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Projection Algorithm Constant. The valid values are: None, 
        ///
        /// Azimuthal_Equidistant, Cassini, Equidistant_Conic, 
        /// Lambert_Conformal_Conic, Miller_Cylindrical, Mercator, 
        /// Oblique_Mercator, Orthographic, Polar_Stereographic, 
        /// Polyconic, Robinson, Sinusoidal, Space_Oblique_Mercator, 
        /// Stereographic, Transverse_Mercator, UTM, VanderGrinten
        ///
        /// </summary>
        [DispIdAttribute(15)]
        CSProjectionAlgorithmConstants ProjAlgorithmVal {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Longitude of Grid Origin. A string, in Packed DMS format with 
        ///
        /// Longitude of grid (map) origin.
        ///
        /// </summary>
        [DispIdAttribute(16)]
        string LonOfOrigStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Longitude of Grid Origin. A number, specifying the longitude 
        ///
        /// of the grid origin, in radians.
        ///
        /// </summary>
        [DispIdAttribute(17)]
        double LonOfOrig {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Latitude of Grid Origin. A string, in Packed DMS format with 
        ///
        /// Latitude of grid (map) origin.
        ///
        /// </summary>
        [DispIdAttribute(18)]
        string LatOfOrigStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Latitude of Grid Origin. A number, specifying the latitude of 
        ///
        /// the grid origin, in radians.
        ///
        /// </summary>
        [DispIdAttribute(19)]
        double LatOfOrig {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// False Offset X. A string, giving False X offset 
        ///
        /// value, denoting real units of this projection space.
        ///
        /// </summary>
        [DispIdAttribute(20)]
        string FalseXStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// False Offset X. A number, giving the False X 
        ///
        /// offset value, denoting real units of this projection space. 
        ///
        /// </summary>
        [DispIdAttribute(21)]
        double FalseX {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// False Offset Y. A string, giving the False Y offset value, 
        ///
        /// denoting real units of this projection space.
        ///
        /// </summary>
        [DispIdAttribute(22)]
        string FalseYStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// False Offset Y. A number, giving the False Y 
        ///
        /// offset value, denoting real units of this projection space. 
        ///
        /// </summary>
        [DispIdAttribute(23)]
        double FalseY {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Scale Reduction Factor. A string, giving the scale factor 
        ///
        /// usually represented by Ko of the Transverse Mercator projection.
        ///
        /// </summary>
        [DispIdAttribute(24)]
        string ScaleReductFactStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Scale Reduction Factor. A number, giving the scale factor 
        ///
        /// usually represented by Ko of the Transverse Mercator projection.
        ///
        /// </summary>
        [DispIdAttribute(25)]
        double ScaleReductFactVal {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Zone of the State Plane Projection. A string, identifying the 
        ///
        /// state plane zone, usually represented by number.
        ///
        /// </summary>
        [DispIdAttribute(26)]
        string ZoneStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Zone of the State Plane Projection. A number, identifying 
        ///
        /// number of the state plane.
        ///
        /// </summary>
        [DispIdAttribute(27)]
        int ZoneVal {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Hemisphere of the UTM Projection. A string, identifying 
        ///
        /// the hemisphere of utm projection, usually denoted as N or S.
        ///
        /// </summary>
        [DispIdAttribute(28)]
        string HemisphereStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Hemisphere of the UTM Projection. A hemisphere constant, identifying 
        ///
        /// the hemisphere of utm projection, usually denoted as N or S,
        /// using constants.
        ///
        /// </summary>
        [DispIdAttribute(29)]
        CSGeographicHemisphereSelectionConstants HemisphereVal {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Standard Parallel 1. A string, in Packed DMS format, with 
        ///
        /// standard parallel number 1.
        ///
        /// </summary>
        [DispIdAttribute(30)]
        string StandPar1Str {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Standard Parallel 1. A number, in radians, with 
        ///
        /// standard parallel number 1.
        ///
        /// </summary>
        [DispIdAttribute(31)]
        double StandPar1 {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Standard Parallel 2. A string, giving the standard parallel 
        ///
        /// number 2.
        ///
        /// </summary>
        [DispIdAttribute(32)]
        string StandPar2Str {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Standard Parallel 2. A number, giving the standard parallel 
        ///
        /// number 2, in Radians.
        ///
        /// </summary>
        [DispIdAttribute(33)]
        double StandPar2 {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Latitude of True Scale. A string, giving the Latitude 
        ///
        /// of true scale.
        ///
        /// </summary>
        [DispIdAttribute(34)]
        string LatOfTrueScaleStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Latitude of True Scale. A number, giving latitude 
        ///
        /// of true scale, in radians.
        ///
        /// </summary>
        [DispIdAttribute(35)]
        double LatOfTrueScale {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Azimuth Angle. A string, giving the azimuth angle, in 
        ///
        /// Packed DMS format.
        ///
        /// </summary>
        [DispIdAttribute(36)]
        string AzimuthAngStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Azimuth Angle. A number, giving the azimuth angle, 
        ///
        /// in radians.
        ///
        /// </summary>
        [DispIdAttribute(37)]
        double AzimuthAng {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// OmerRotation angle of grid north from true north. A string, 
        ///
        /// giving the rotation angle in packed DMS format.
        ///
        /// </summary>
        [DispIdAttribute(38)]
        string ExtendProjRotStr {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// OmerRotation angle of grid north from true north. A number, 
        ///
        /// giving the rotation angle, in radians.
        ///
        /// </summary>
        [DispIdAttribute(39)]
        double ExtendProjRot {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
            [param: In()]
            set;
        }
        
        /// <summary>
        /// Lists the name of the projection used as a string
        ///
        /// </summary>
        [DispIdAttribute(40)]
        ProjAlgorithmStrings ProjAlgorithmStrings {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
}
