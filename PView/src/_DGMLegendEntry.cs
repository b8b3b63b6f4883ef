/*
 * Gives managed code direct access to a COM legend entry object. Properties cover its geometry
 * field, input recordset, style, locatable flag, display mode and a read-only property set.
 * Methods read or write a display scale range as a pair, return copies, validate the source and
 * load data. No member has a managed body, so each call goes straight to the COM object. Members
 * fill vtable slots in declaration order, so adding or moving one shifts every later call.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("A11A41D3-2689-449C-941F-D6751B4538FC"), ComImport]
    public interface _DGMLegendEntry
    {
        /// <summary>
        /// Each read-write property takes two vtable slots (get, then set) ahead of the methods.
        /// PropertySet has only a getter, so it takes one.
        /// </summary>
        string GeometryFieldName { get; set; }
        GRecordset InputRecordset { get; set; }
        object Style { get; set; }
        bool Locatable { get; set; }
        DisplayModeConstants DisplayMode { get; set; }
        object PropertySet { get; }
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6002001f)]
        void GetDisplayScaleRange(out double Minimum, out double Maximum);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020020)]
        void SetDisplayScaleRange([In] double Minimum, [In] double Maximum);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020021)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020022)]
        [return: MarshalAs(UnmanagedType.Interface)]
        LegendEntry DisplayCopy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020023)]
        [return: MarshalAs(UnmanagedType.Interface)]
        LegendEntry GroupCopy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020024), TypeLibFunc((System.Int16) 0x40)]
        bool ValidateSource();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020025)]
        void LoadData([In, Optional, MarshalAs(UnmanagedType.Struct)] object vbForceLoad);
    }
}
