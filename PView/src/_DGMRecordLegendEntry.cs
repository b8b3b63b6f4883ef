/*
 * A record legend entry, extending the base legend entry interface. It adds a display scale range
 * handled as a pair, plus Copy, LoadData and ValidateSource. Unlike the plain legend entry
 * interface, LoadData here takes no argument and Copy is the only copy call.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("69103C08-34E8-11D1-980C-0060972D9DB7"), ComImport]
    public interface _DGMRecordLegendEntry : _DGMBaseLegendEntry
    {
        /// <summary>
        /// Minimum and Maximum are written by the COM object into the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((System.Int16) 0x40), DispId(0x60020016)]
        void GetDisplayScaleRange(out double Minimum, out double Maximum);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020017), TypeLibFunc((System.Int16) 0x40)]
        void SetDisplayScaleRange([In] double Minimum, [In] double Maximum);
        /// <summary>
        /// Copy returns the new entry as an IDispatch pointer, so callers must cast it to the
        /// interface they need.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020018), TypeLibFunc((System.Int16) 0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Copy();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020019), TypeLibFunc((System.Int16) 0x40)]
        void LoadData();
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc((System.Int16) 0x40), DispId(0x6002001a)]
        bool ValidateSource();
    }
}
