// Stand-in for GeoMedia's GCHELPERSLib type library: only the two types the GMService interop declarations name.
namespace GCHELPERSLib
{
    public interface AddressTransformation { }
    public interface AddressDefinition { }
}
