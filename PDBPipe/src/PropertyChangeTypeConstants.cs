/*
 * Lists four property change kinds numbered from 1, so the default value 0 matches no member.
 */
namespace PDBPipe
{
    public enum PropertyChangeTypeConstants
    {
        gmpctName = 1,
        gmpctValue = 2,
        gmpctAppended = 3,
        gmpctRemoved = 4,
    }
}
