namespace PDBPipe
{
	/// <summary>
	/// Constants concerning hemisphere in which geod is located.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(
		 System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public abstract class GCSHemisphereConstants
	{
		/// <summary>
		/// Value of Northern hemisphere.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbhNorthern = 0;
		/// <summary>
		/// Value of Southern hemisphere.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbhSouthern = 1;
	}
}
