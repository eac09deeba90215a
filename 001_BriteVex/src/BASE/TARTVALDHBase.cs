using System;

namespace BriteVex.BASE
{
    /// <summary>
    /// Base of the article validation header record.
    /// </summary>
    [Serializable()]
    public class TARTVALDHBase
    {
    }
}
