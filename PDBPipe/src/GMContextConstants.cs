/*
 * Names two context choices: gmfadContextDefault is 0 and gmfadContextView is 1.
 */
using System;
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[Guid("0971348D-9D72-11D5-9283-0000E22B9EF0")]
	[TypeLibType(16)]
	public enum GMContextConstants
	{
		gmfadContextDefault,
		gmfadContextView
	}
}
