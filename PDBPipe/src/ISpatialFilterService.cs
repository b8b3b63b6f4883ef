/*
 * Declares the COM-imported ISpatialFilterService interface, derived from IGMCustomFilterService,
 * whose calls go to a native object rather than to managed code. It declares seven filter members,
 * and SpatialFilterServiceClass implements them with the same DispIds, so early-bound calls
 * through this interface and late-bound dispatch calls reach the same native member.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    /// <summary>
    /// ComImport together with the Guid binds this type to the native interface carrying that
    /// identifier, so no managed class is expected to supply the bodies.
    /// </summary>
    [ComImport()]
    [Guid("41D0AC04-9F81-11D4-97CA-006097382AF3")]
    [TypeLibType(4304)]
    public interface ISpatialFilterService : IGMCustomFilterService
    {
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743809)]
    	bool OnSave([In][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743810)]
    	void OnLoad([In][MarshalAs(UnmanagedType.Interface)] ExtendedPropertySet pIExtendedPropertySet);
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743811)]
    	void OnClose();
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743812)]
    	void OnBeginCompletePass();
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743813)]
    	void OnEndCompletePass();
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743814)]
    	void ValidateInputs([In][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    	[MethodImpl(MethodImplOptions.InternalCall)]
    	[DispId(1610743815)]
    	bool EvaluateRecord([In][MarshalAs(UnmanagedType.Interface)] GRecordset pInputGRecordset);
    }
}
#pragma warning restore 1591
