/*
 * Holds string names for legend entry properties and three property values as compile-time
 * constants. The abstract class is never instantiated, only read through its type name. Because C#
 * inlines const strings into each caller, changing a value requires rebuilding every caller. Text
 * is matched exactly, so spacing differs between keys such as "Class Type" and "LegendEntryType".
 */
using System;
using System.Runtime.InteropServices;

namespace PView
{
	[Guid("F1E87489-D655-4404-82F6-C1EE9E868A7B")]
	public abstract class LegendEntryPropertyConstants
	{
		/// <summary>
		/// The first twelve constants carry TypeLibVar(64), which hides them in the type library;
		/// the last three, whose names contain Value, do not.
		/// </summary>
		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyTitle = "Title";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyClassType = "Class Type";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyLegendEntryType = "LegendEntryType";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyAttributeField = "Thematic Attribute Field";

		[MarshalAs(UnmanagedType.BStr)]
		[TypeLibVar(64)]
		public const string gmlePropertyColorSchemeName = "ColorSchemeName";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyMinimumWeight = "Minimum Weight";

		[MarshalAs(UnmanagedType.BStr)]
		[TypeLibVar(64)]
		public const string gmlePropertyMaximumWeight = "Maximum Weight";

		[MarshalAs(UnmanagedType.BStr)]
		[TypeLibVar(64)]
		public const string gmlePropertyClass = "Class";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyDisplayVisible = "DisplayVisible";

		[MarshalAs(UnmanagedType.BStr)]
		[TypeLibVar(64)]
		public const string gmlePropertyGroupVisible = "GroupVisible";

		[MarshalAs(UnmanagedType.BStr)]
		[TypeLibVar(64)]
		public const string gmlePropertyAssignColors = "AssignColors";

		[TypeLibVar(64)]
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyAssignSizeOrWidth = "AssignSizeOrWidth";

		/// <summary>
		/// Unlike the names above, these three hold values, such as "Range Thematic", rather than
		/// property names.
		/// </summary>
		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyValueStandard = "Standard";

		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyValueRange = "Range Thematic";

		[MarshalAs(UnmanagedType.BStr)]
		public const string gmlePropertyValueUniqueValue = "Unique Value Thematic";
	}
}
