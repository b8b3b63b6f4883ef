/*
 * Declares the creatable COM class for a legend. Its extern members forward to the unmanaged
 * object, and it raises events through _ILegendEvents.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace PView
{
	[TypeLibType(2)]
	[ComSourceInterfaces("PView._ILegendEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("C78A2622-9165-11CF-BED2-08003601E3E7")]
	[ComImport]
	public class LegendClass : _DGMLegend, Legend, _ILegendEvents_Event
	{
		public virtual extern LegendEntries LegendEntries { get; }
		[DispId(1610743831)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern Legend Copy();

		/// <summary>
		/// Fit and Refresh are hidden in the type library but remain callable from C#.
		/// </summary>
		[TypeLibFunc(64)]
		[DispId(1610743832)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Fit();

		[DispId(1610743833)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		public virtual extern void Refresh();
	}
}
