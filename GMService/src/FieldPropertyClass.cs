/*
 * Exposes a COM object that holds a set of field attributes: name, geometry type, coordinate
 * system GUID, primary-geometry, key and displayable flags, format, description, field type and
 * precision. Managed code stores none of them. Each get or set is an extern accessor that the
 * runtime forwards to the native object. A getter and its setter always carry the same DispId, so
 * late-bound callers see them as one property rather than two methods.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// ComImport with this Guid makes `new FieldPropertyClass()` create the native object through
    /// COM. ClassInterfaceType.None means no extra class interface is generated, so callers reach
    /// members only through _FieldProperty and FieldProperty.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("7438931B-A25F-11D1-B8AA-00609738317A"), TypeLibType(TypeLibTypeFlags.FCanCreate), ComImport]
    public class FieldPropertyClass : _FieldProperty, FieldProperty
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime leaves the body empty, and the runtime routes
        /// the call to the COM object. SpecialName marks get_Name and set_Name as property
        /// accessors, not plain methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030009)]
        public virtual extern string get_Name();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030009)]
        public virtual extern void set_Name(ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030008)]
        public virtual extern int get_GeometryType();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030008)]
        public virtual extern void set_GeometryType(ref int p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030007)]
        public virtual extern string get_CoordSystemGUID();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030007)]
        public virtual extern void set_CoordSystemGUID(ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030006)]
        public virtual extern bool get_PrimaryGeometryFlag();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030006)]
        public virtual extern void set_PrimaryGeometryFlag(ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030005), SpecialName]
        public virtual extern bool get_Key();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030005)]
        public virtual extern void set_Key(ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030004), SpecialName]
        public virtual extern bool get_Displayable();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030004)]
        public virtual extern void set_Displayable(ref bool p0);
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030003)]
        public virtual extern string get_Format();
        [DispId(0x68030003), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_Format(ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030002), SpecialName]
        public virtual extern string get_Description();
        [SpecialName, DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_Description(ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030001), SpecialName]
        public virtual extern short get_FieldType();
        [DispId(0x68030001), SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_FieldType(ref short p0);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), SpecialName, DispId(0x68030000)]
        public virtual extern short get_Precision();
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), DispId(0x68030000)]
        public virtual extern void set_Precision(ref short p0);
    }
}
