/*
 * Looks up a symbol by name through COM: GetSymbol sends the name as a BSTR and gets the result
 * back as an IDispatch pointer, wrapped for managed use.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("F5709DD3-1420-11D1-B319-08003604E802"), TypeLibType((System.Int16) 4304)]
    public interface _DGMSymbolFileService
    {
        /// <summary>
        /// The returned object is untyped on the managed side; callers cast it to whatever symbol
        /// interface they expect.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSymbol([MarshalAs(UnmanagedType.BStr), In] string bstrName);
    }
}
