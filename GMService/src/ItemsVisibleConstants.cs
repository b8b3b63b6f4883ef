/*
 * Five values, 1, 2, 4, 8 and 0x10 (16), are each a separate bit, so any mix combines with OR
 * without collisions.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), Guid("DCAFDB4C-5870-45AD-ABCC-1386AD380F12")]
    public enum ItemsVisibleConstants
    {
        gmitCategories = 4,
        gmitConnections = 2,
        gmitReferenceFeatures = 8,
        gmitSelectSet = 0x10,
        gmitQueries = 1
    }
}
