/*
 * Codes 1, 2 and 3 stand for gdbInsert, gdbUpdate and gdbDelete. No member has 0, so a
 * default-valued variable matches no named member.
 */
using System.Runtime.InteropServices;

namespace PDBPipe
{
	[TypeLibType(16)]
	public enum GModificationTypeConstants
	{
		[TypeLibVar(64)]
		gdbInsert = 1,
		[TypeLibVar(64)]
		gdbUpdate,
		[TypeLibVar(64)]
		gdbDelete
	}
}
