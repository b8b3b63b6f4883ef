/*
 * Legend entry states, numbered implicitly 1 to 5.
 */
namespace PView
{
	public enum LegendEntryStatusConstants
	{
		gmlEntryDataLoaded = 1,
		gmlEntryDataNotLoaded,
		gmlEntryRecordsetClosed,
		gmlEntryInvalid,
		gmlEntryValid
	}
}
