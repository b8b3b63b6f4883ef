/*
 * Reads and writes the settings of a COM line style object. These cover a line style, color and
 * width, separate foreground and background style, color and width, a mode and a units value.
 * StyleClass and Type are read-only, and Copy duplicates the style. Each property call goes
 * directly to the COM object under its own dispatch id, and declaration order fixes the vtable
 * slot order.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((System.Int16) 4304), Guid("A3745389-E404-11CF-99AF-08003601E42C"), ComImport]
    public interface _DGMLinearStyle : _DGMStyleBase
    {
        /// <summary>
        /// Being get-only, StyleClass takes a single slot ahead of Copy.
        /// </summary>
        [DispId(0x60020000)]
        short StyleClass { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020000)] get; }
        /// <summary>
        /// Copy repeats the base interface's member because a COM-imported interface's vtable comes
        /// only from the members it declares itself; dropping it would shift every later slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020001)]
        void Copy([Out, In, MarshalAs(UnmanagedType.IDispatch)] ref object pNewStyle);
        /// <summary>
        /// A property's getter and setter share one dispatch id, the get and put forms of the same
        /// COM property.
        /// </summary>
        [DispId(0x60030000)]
        short LineStyle { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000)] set; }
        /// <summary>
        /// Colors cross as 32-bit ints and widths as doubles, all by value; nothing in this
        /// interface says how a color is packed into the int.
        /// </summary>
        [DispId(0x60030002)]
        int Color { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)] set; }
        [DispId(0x60030004)]
        double Width { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)] set; }
        [DispId(0x60030006)]
        short ForeStyle { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)] set; }
        [DispId(0x60030008)]
        short BackStyle { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)] set; }
        [DispId(0x6003000a)]
        int ForeColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)] set; }
        [DispId(0x6003000c)]
        int BackColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)] set; }
        [DispId(0x6003000e)]
        double ForeWidth { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)] set; }
        [DispId(0x60030010)]
        double BackWidth { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)] set; }
        [DispId(0x60030012)]
        short Mode { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)] set; }
        [DispId(0x60030014)]
        short StyleUnits { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)] set; }
        /// <summary>
        /// Type is read-only and comes back as a BSTR, which the runtime turns into a managed
        /// string.
        /// </summary>
        [DispId(0x60030016)]
        string Type { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030016)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }
}
