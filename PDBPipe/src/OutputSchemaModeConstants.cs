/*
 * Lists three output schema modes whose explicit values 0, 1 and 2 are the integers that cross the
 * COM boundary.
 */
using System;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace PDBPipe
{
    [Guid("097133FB-9D72-11D5-9283-0000E22B9EF0")]
    public enum OutputSchemaModeConstants
    {
        gmosmFirstRecordset = 0,
        gmosmUnionAllRecordsets = 1,
        gmosmIntersectAllRecordsets = 2,
    }
}

#pragma warning restore 1591
