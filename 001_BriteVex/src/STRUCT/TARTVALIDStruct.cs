/*
 * Value-type copy of an article validation record's three ids, read by TARTVALIDBase.FillType.
 */
using System;

namespace BriteVex.STRUCT
{
    /// <summary>
    /// TARTVALIDStruct, article validation structure
    /// </summary>
    [Serializable()]
    public struct TARTVALIDStruct
    {
        public long fldId { get; set; }

        public long fldOriginalARTId { get; set; }

        public long fldReplaARTId { get; set; }
    }
}
