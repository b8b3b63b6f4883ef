/*
 * Wraps a creatable COM class whose two calls are passed by the runtime straight to the native
 * object, so no logic runs in .NET.
 */
namespace PClient
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden), Guid("FB53B104-DE64-11CF-A1A2-08003601D502"), ClassInterface(ClassInterfaceType.None)]
    public class ConnectionWizardClass : IGMConnectWiz, PClient.ConnectionWizard
    {
        /// <summary>
        /// PreserveSig hands back the raw HRESULT as an int instead of throwing, so callers must
        /// check the result; index is marshaled as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(7)]
        public virtual extern int EditConnection([MarshalAs(UnmanagedType.Struct)] object index);
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int NewConnection();
    }
}
