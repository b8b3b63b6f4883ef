/*
 * Gives the number 1 a name; only the number crosses to COM, so renumbering changes what the COM
 * side reads.
 */
namespace PView
{
    public enum UniqueValueClassificationTechniqueConstants
    {
        gmtcsClassifyByDataValues = 1
    }
}
