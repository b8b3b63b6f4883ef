/*
 * Declares a COM event interface whose only member is a Change notification, plus a no-argument
 * delegate type for handling that notification in managed code.
 */
using System;

namespace PCSS {
	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.TypeLibType((short)4224)]
	[System.Runtime.InteropServices.Guid("B666885E-05DD-433A-AB83-35F27CE53590")]
	[System.Reflection.DefaultMember("Change")]
	public interface UnitAndFormatSpecEvents
	{
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		void Change();
	}
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void UnitAndFormatSpecEvents_ChangeEventHandler();
}
