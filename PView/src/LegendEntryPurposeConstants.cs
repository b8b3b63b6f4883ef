/*
 * Legend entry purposes, numbered implicitly 1 to 3.
 */
namespace PView
{
	public enum LegendEntryPurposeConstants
	{
		gmlePurposeRender = 1,
		gmlePurposeGUI,
		gmlePurposeAll
	}
}
