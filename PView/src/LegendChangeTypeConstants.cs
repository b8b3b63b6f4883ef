/*
 * Legend change kinds: All=1, PropertySet=2, Name=3, Refresh=4.
 */
namespace PView
{
	public enum LegendChangeTypeConstants
	{
		gmlctAll = 1,
		gmlctPropertySet,
		gmlctName,
		gmlctRefresh
	}
}
