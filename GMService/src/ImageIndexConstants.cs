/*
 * Twenty-one tree-view image indexes whose values, mixing decimal and hex, use each integer from 1
 * to 21 exactly once, so no two names share an index.
 */
namespace GMService
{
    using System;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), Guid("619CC58D-C819-4790-BCFD-6B239403D8F2")]
    public enum ImageIndexConstants
    {
        gmtvimgArea = 4,
        gmtvimgConnection = 3,
        gmtvimgCoverage = 6,
        gmtvimgDefault = 1,
        gmtvimgGraphicText = 7,
        gmtvimgLine = 8,
        gmtvimgNonGraphic = 9,
        gmtvimgPoint = 10,
        gmtvimgQueries = 12,
        gmtvimgQuery = 11,
        gmtvimgQueryClosed = 15,
        /// <summary>
        /// The hex entries are 0x10 = 16, 0x11 = 17, 0x12 = 18, 0x13 = 19 and 0x15 = 21, and 20 is
        /// written in decimal.
        /// </summary>
        gmtvimgQueue = 0x11,
        gmtvimgReferenceFeatures = 14,
        gmtvimgSelObject = 13,
        gmtvimgSpatialAny = 5,
        gmtvimgStaticQueue = 0x12,
        gmtvimgStaticQueues = 0x10,
        gmtvimgStaticSubQueue = 20,
        gmtvimgSubQueue = 0x13,
        gmtvimgQueues = 0x15,
        gmtvimgCategory = 2
    }
}
