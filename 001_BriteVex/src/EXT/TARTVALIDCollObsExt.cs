/*
 * Declares a serializable type whose members all come from its base class.
 */
using System;

namespace BriteVex.EXT
{
    [Serializable()]
    public class TARTVALIDCollObsExt : BASE.TARTVALIDCollObsBase
    {
    }
}
