namespace PDBPipe
{
	/// <summary>
	/// Constants indicating the general definition of height measurement.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(
		 System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public abstract class GCSHeightConstants
	{
		/// <summary>
		/// Value of Orthometric height.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbhOrthometric = 0;
		/// <summary>
		/// Value of Geometric height.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbhGeometric = 1;
		/// <summary>
		/// Value of Unspecified height.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbhUnspecified = 2;
	}
}
