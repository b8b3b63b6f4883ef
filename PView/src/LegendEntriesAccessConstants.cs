/*
 * Legend entry access levels, numbered implicitly 1 to 3.
 */
namespace PView
{
	public enum LegendEntriesAccessConstants
	{
		gmlesaReadWrite = 1,
		gmlesaReadOnly,
		gmlesaRestricted
	}
}
