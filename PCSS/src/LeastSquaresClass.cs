/*
 * Wraps a creatable COM class for least-squares point transformations. Constructing it with new
 * asks COM to create the object named by the class GUID, and each extern method forwards to that
 * object. CalculateTransformation takes no arguments, so it works only from data the object
 * already holds. IsTransformationValid, TransformPoint and TransformPoints each take an input
 * point type and space ID and an output point type and space ID. CopyTo hands another LeastSquares
 * object to this one.
 */
namespace PCSS {
    using System;
    using System.Runtime.InteropServices;

    
    /// <summary>
    /// This GUID is a class identifier used for creation, not an interface identifier. Calls reach
    /// the object through the DGMLeastSquares and LeastSquares interfaces the class implements.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [Guid("75692B94-F328-11D0-BC0C-080036EA3003")]
[System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
[System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
public class LeastSquaresClass : DGMLeastSquares, LeastSquares {
        
        /// <summary>
        /// The destination is typed as the LeastSquares interface rather than this class, so any
        /// object exposing that interface can be passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743852)]
        public virtual extern void CopyTo(
                    [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] PCSS.LeastSquares LeastSquaresDest);
        
        /// <summary>
        /// The answer comes back through the out bool rather than a return value, and it applies to
        /// the given pair of point type and space ID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743853)]
        public virtual extern void IsTransformationValid(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants InputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int InputSpaceID, 
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants OutputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int OutputSpaceID, 
                    out bool IsValid);
        
        /// <summary>
        /// Points is marshaled both in and out, so results come back in the same array. Count is
        /// passed separately from the array's own length.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743854)]
        public virtual extern void TransformPoints(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants InputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int InputSpaceID, 
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants OutputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int OutputSpaceID, 
                    [System.Runtime.InteropServices.InAttribute()] int Count, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] System.Array Points);
        
        /// <summary>
        /// X, Y and Z go in as the input point and come back holding the output point. Each is an
        /// in/out ref, and the method returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743855)]
        public virtual extern void TransformPoint(
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants InputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int InputSpaceID, 
                    [System.Runtime.InteropServices.InAttribute()] PCSS.CSPointConstants OutputPointType, 
                    [System.Runtime.InteropServices.InAttribute()] int OutputSpaceID, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref double X, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref double Y, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref double Z);
        
        /// <summary>
        /// Has no parameters and no result, so it acts only on the object's existing state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610743856)]
        public virtual extern void CalculateTransformation();
    }

}
