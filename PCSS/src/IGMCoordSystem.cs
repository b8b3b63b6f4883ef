/*
 * Declares the managed view of a native COM coordinate-system object, so .NET code calls it
 * through a runtime-generated wrapper instead of a managed implementation. Callers set storage
 * options, resolutions and an approximate data center through property accessors and paired
 * Set/Get methods. They then convert coordinates between point types and spaces with
 * TransformPoint or TransformPoints. Other methods persist the object to files or table rows,
 * clone or copy it, and compare it with another instance, and a failing native result reaches the
 * caller as an exception.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PCSS
{
	/// <summary>
	/// The GUID is the interface identifier the runtime uses when querying the native object, so it
	/// must match the native definition; members map to native slots in declaration order, so
	/// reordering, adding or removing members would send calls to the wrong native function.
	/// </summary>
	[Guid("A94CD060-33DF-11CE-9CB5-08003601C1AF")]
	[InterfaceType(1)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FOleAutomation)]
	[ComImport]
	public interface IGMCoordSystem
	{
		/// <summary>
		/// Read-only and marshaled as an interface pointer, so the runtime wraps whatever native
		/// object the getter returns.
		/// </summary>
		[DispId(3)]
		RefSpaceMgr RefSpaceMgr
		{
			// As on every accessor and method here, InternalCall with the Runtime code type means
			// there is no managed body; the runtime forwards the call to the native object.
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		/// <summary>
		/// The enum crosses to native code as its underlying integer, so the managed side does not
		/// reject values outside the declared constants.
		/// </summary>
		[DispId(4)]
		CSBaseStorageConstants BaseStorageType
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}

		[DispId(5)]
		CSHeightStorageConstants HeightStorageType
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[TypeLibFunc(64)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[TypeLibFunc(64)]
			[param: In]
			set;
		}

		[DispId(6)]
		CSLongitudeNormalizationConstants LonNormStorageOpt
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}

		[DispId(7)]
		double ApproxVertDataCenterAsHeightVal
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}

		/// <summary>
		/// StorageToProjectionScale and StorageToPaperScale declare only getters, so managed code
		/// can read them but cannot assign them directly.
		/// </summary>
		[DispId(8)]
		double StorageToProjectionScale
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
		}

		[DispId(9)]
		double StorageToPaperScale
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
		}

		/// <summary>
		/// A System.Array here is marshaled as a SAFEARRAY whose element type and dimensions come
		/// from the native side, so check its rank and lengths before indexing.
		/// </summary>
		[DispId(10)]
		Array StorageToCompMatrix
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}

		/// <summary>
		/// An object marshaled as Struct travels as a VARIANT, so the value may hold whatever type
		/// the native object stores; GUIDType is a separate integer property.
		/// </summary>
		[DispId(11)]
		object GUID
		{
			[return: MarshalAs(UnmanagedType.Struct)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			[param: MarshalAs(UnmanagedType.Struct)]
			set;
		}

		[DispId(12)]
		int GUIDType
		{
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}

		/// <summary>
		/// Each resolution setter takes a magnitude and a unit name marshaled as a BSTR. Its Get
		/// counterpart returns the same two parts through out parameters, and both are needed to
		/// read the number.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetHorizResByGroundDistVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetHorizResByGroundDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetHorizResByAngAlongGroundVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetHorizResByAngAlongGroundVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetHorizResByPaperDistVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetHorizResByPaperDistVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetVertResByHeightVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetVertResByHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetVertResByPaperHeightVal([In] double MagnitudeVal, [In] [MarshalAs(UnmanagedType.BStr)] string UnitStr);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetVertResByPaperHeightVal(out double MagnitudeVal, [MarshalAs(UnmanagedType.BStr)] out string UnitStr);

		/// <summary>
		/// The approximate horizontal data center can be set in four forms: geographic, projection,
		/// geocentric with three values, or paper. Each Set has a Get with the same parameters as
		/// out values.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetApproxHorizDataCenterAsGeogPntVal([In] double Longitude, [In] double Latitude);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetApproxHorizDataCenterAsGeogPntVal(out double Longitude, out double Latitude);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetApproxHorizDataCenterAsProjPntVal([In] double ProjectionX, [In] double ProjectionY);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetApproxHorizDataCenterAsProjPntVal(out double ProjectionX, out double ProjectionY);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetApproxHorizDataCenterAsGeocPntVal([In] double GeocentricX, [In] double GeocentricY, [In] double GeocentricZ);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetApproxHorizDataCenterAsGeocPntVal(out double GeocentricX, out double GeocentricY, out double GeocentricZ);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SetApproxHorizDataCenterAsPaperPntVal([In] double PaperX, [In] double PaperY);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetApproxHorizDataCenterAsPaperPntVal(out double PaperX, out double PaperY);

		/// <summary>
		/// Points is marshaled in and out, so converted coordinates are written back into the
		/// caller's array; Count tells the native side how many points to process.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void TransformPoints([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In] int Count, [In][Out] Array Points);

		/// <summary>
		/// X, Y and Z are ref, so the input coordinates are overwritten with the output; keep
		/// copies if the originals are still needed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void TransformPoint([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, [In][Out] ref double X, [In][Out] ref double Y, [In][Out] ref double Z);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[TypeLibFunc(64)]
		void LoadUsingPrimaryFromMGEfile([In] [MarshalAs(UnmanagedType.BStr)] string MGEfileName);

		/// <summary>
		/// Loading and formatting use the same Array row representation in opposite directions;
		/// FormatGCoordSystemTableRow fills the caller's array in place because it is In/Out.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void LoadFromGCoordSystemTableRowFormat([In] Array RowFormat);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void FormatGCoordSystemTableRow([In][Out] Array RowFormat);

		/// <summary>
		/// The answer arrives through the out bool, not a return value; the other object is passed
		/// as IDispatch, so the compiler accepts any object here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void IsEssentiallyIdentical([In][MarshalAs(UnmanagedType.IDispatch)] object CoordSystem, out bool IsEssentiallyIdentical);

		/// <summary>
		/// The clone comes back as an IDispatch-marshaled object; casting it to IGMCoordSystem
		/// makes the runtime query it for the GUID above.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void Clone([MarshalAs(UnmanagedType.IDispatch)] out object CoordSystemClone);

		/// <summary>
		/// Unlike Clone, this writes into a destination object the caller already holds.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void CopyTo([In] [MarshalAs(UnmanagedType.IDispatch)] object CoordSystemDest);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void GetStorageMeridianConvergence([In] double Longitude, [In] double Latitude, [In] double Height, out double StorageMeridianConvergence);

		/// <summary>
		/// Takes the same four type-and-space arguments as TransformPoint and TransformPoints, so a
		/// conversion can be checked before it runs; the result comes back in IsValid.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void IsTransformationValid([In] CSPointConstants InputPointType, [In] int InputSpaceID, [In] CSPointConstants OutputPointType, [In] int OutputSpaceID, out bool IsValid);

		/// <summary>
		/// Has no parameters; read GUID afterwards to get the value the object now holds.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void ChangeGUID();

		/// <summary>
		/// SaveToFile and LoadFromFile take a path marshaled as a BSTR, and any failure the native
		/// call reports is thrown as an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void SaveToFile([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		void LoadFromFile([In] [MarshalAs(UnmanagedType.BStr)] string FileName);
	}
}
