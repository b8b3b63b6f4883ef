namespace PDBPipe
{
	/// <summary>
	/// GUID (Globally Unique Identifier) constants for GeneralCoordinateSystems
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public abstract class GCSGuidConstants
	{
		/// <summary>
		/// Value of Transient GUID creation method.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgTransient = 1;
		/// <summary>
		///Value of Persistent GUID creation method. 
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdbgPersistent = 2;
	}
}
