/*
 * Style scaling modes: 1 and 3, no member for 2.
 */
namespace PView
{
	public enum LegendEntryStyleScalingConstants
	{
		gmleStyleScalingPaper = 1,
		gmleStyleScalingView = 3
	}
}
