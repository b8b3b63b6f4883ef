/*
 * A COM drawing service for styles. Draw renders a geometry in a style, and the DrawSample calls
 * render a point, line, area, any spatial shape or text sample of a style. GetRenderOffset and
 * AdjustScaleAndSize also take a style and optional text. BeginDraw and EndDraw are separate
 * calls, and nothing in this interface checks their order against the drawing methods; that is
 * left to the COM object.
 */
namespace PView
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("69103C0B-34E8-11D1-980C-0060972D9DB7"), TypeLibType((System.Int16) 4304), ComImport]
    public interface _DGMRenderStyleService
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020010), TypeLibFunc((System.Int16) 0x40)]
        void BeginDraw();
        /// <summary>
        /// Both the geometry and the style pass as IDispatch pointers; neither is typed on the
        /// managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020011), TypeLibFunc((System.Int16) 0x40)]
        void Draw([In, MarshalAs(UnmanagedType.IDispatch)] object pGeometry, [In, MarshalAs(UnmanagedType.IDispatch)] object pStyle);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020012), TypeLibFunc((System.Int16) 0x40)]
        void DrawSamplePoint([In, MarshalAs(UnmanagedType.IDispatch)] object pStyle);
        /// <summary>
        /// enumLinearShape is an optional VARIANT; when a caller leaves it out, C# passes
        /// Type.Missing and the COM side sees a missing argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020013), TypeLibFunc((System.Int16) 0x40)]
        void DrawSampleLine([In, MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In, Optional, MarshalAs(UnmanagedType.Struct)] object enumLinearShape);
        [TypeLibFunc((System.Int16) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020014)]
        void DrawSampleArea([In, MarshalAs(UnmanagedType.IDispatch)] object pStyle, [Optional, MarshalAs(UnmanagedType.Struct), In] object enumAreaShape);
        /// <summary>
        /// The area and linear shape arguments are independent optional VARIANTs, so a caller may
        /// supply either, both or neither.
        /// </summary>
        [TypeLibFunc((System.Int16) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020015)]
        void DrawSampleAnySpatial([MarshalAs(UnmanagedType.IDispatch), In] object pStyle, [Optional, MarshalAs(UnmanagedType.Struct), In] object enumAreaShape, [Optional, MarshalAs(UnmanagedType.Struct), In] object enumLinearShape);
        /// <summary>
        /// The sample text also travels as an optional VARIANT rather than a string, so it can be
        /// left out like the shape arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020016), TypeLibFunc((System.Int16) 0x40)]
        void DrawSampleText([In, MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In, Optional, MarshalAs(UnmanagedType.Struct)] object bstrText);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020017), TypeLibFunc((System.Int16) 0x40)]
        void EndDraw();
        /// <summary>
        /// The offset comes back as a VARIANT, so its managed type depends on what the COM object
        /// stores in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(21), TypeLibFunc((System.Int16) 0x40)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetRenderOffset([In, MarshalAs(UnmanagedType.IDispatch)] object pStyle, [In, Optional, MarshalAs(UnmanagedType.Struct)] object bstrText);
        /// <summary>
        /// enumPointMode is a required enum passed by value, unlike the optional VARIANT text after
        /// it.
        /// </summary>
        [TypeLibFunc((System.Int16) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(22)]
        void AdjustScaleAndSize([MarshalAs(UnmanagedType.IDispatch), In] object pStyle, [In] PointModeConstants enumPointMode, [In, Optional, MarshalAs(UnmanagedType.Struct)] object bstrText);
    }
}
