using System;

namespace BriteVex.STRUCT.EXT
{
    /// <summary>
    /// TARTVALIDStructExt, article validation structure with the names of the original and the
    /// replacement article
    /// </summary>
    [Serializable()]
    public struct TARTVALIDStructExt
    {
        public TARTVALIDStruct TARTVALIDStruct;

        public string OriginalArticleName { get; set; }

        public string ReplaArticleName { get; set; }
    }
}
