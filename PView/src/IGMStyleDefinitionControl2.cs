/*
 * Adds a hidden bool IsForChildStyle on its own GUID, so its DispId 1 stays separate.
 */
using System;
using System.Runtime.InteropServices;

namespace PView
{
	[ComImport]
	[TypeLibType(4304)]
	[Guid("C89E5733-B3BA-4597-9CDB-98F11001AF63")]
	public interface IGMStyleDefinitionControl2
	{
		[DispId(1)]
		bool IsForChildStyle
		{
			[DispId(1)]
			[TypeLibFunc(64)]
			get;
			[DispId(1)]
			[TypeLibFunc(64)]
			[param: In]
			set;
		}
	}
}
