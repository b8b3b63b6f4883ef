/*
 * Enum values for the Alignment and PointPlacementMode properties of _GraphicsTextPipe, which
 * cross COM as integers.
 */
namespace GMService
{
    public enum TextAlignConstants
    {
        dgmTextAlign_Centre = 8,
    }

    public enum TextPlacementModeConstants
    {
        dgmTXTTRANSFORM_UseCoordinateAsPivot = 2,
    }
}
