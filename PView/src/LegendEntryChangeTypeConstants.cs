/*
 * Legend entry change kinds, numbered implicitly from gmlectAll = 1 to gmlectDisplayScaleRange =
 * 14.
 */
namespace PView
{
	public enum LegendEntryChangeTypeConstants
	{
		gmlectAll = 1,
		gmlectGeometryFieldName,
		gmlectRecordset,
		gmlectStyle,
		gmlectUnitType,
		gmlectRecordsetStatus,
		gmlectRecordsetContent,
		gmlectPropertySet,
		gmlectName,
		gmlectStatus,
		gmlectSelected,
		gmlectLocatable,
		gmlectDisplayMode,
		gmlectDisplayScaleRange
	}
}
