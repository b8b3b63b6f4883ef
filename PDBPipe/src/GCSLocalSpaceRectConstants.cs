namespace PDBPipe
{
	/// <summary>
	/// Constants for definition of local space rectangular axis.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibType(
		 System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public abstract class GCSLocalSpaceRectConstants
	{
		/// <summary>
		/// X-Axis Azimuth is defined by direction.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdblsrXAxisAzDefinedByDirect = 0;
		/// <summary>
		/// X-Axis Azimuth is defined by two points.
		/// </summary>
		[System.Runtime.InteropServices.TypeLibVar(System.Runtime.InteropServices.TypeLibVarFlags.FHidden)]
		public const short gdblsrXAxisAzDefinedByTwoPoints = 1;
	}
}
