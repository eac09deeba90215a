using System;
using System.Collections.ObjectModel;

namespace BriteVex.BASE
{
    /// <summary>
    /// Plain collection of article validation records.
    /// </summary>
    [Serializable()]
    public class TARTVALIDCollBase : Collection<BriteVex.EXT.TARTVALIDExt>
    {
    }

    /// <summary>
    /// Observable collection of article validation records.
    /// </summary>
    [Serializable()]
    public class TARTVALIDCollObsBase : ObservableCollection<BriteVex.EXT.TARTVALIDExt>
    {
    }

    /// <summary>
    /// Observable collection of article validation header records.
    /// </summary>
    [Serializable()]
    public class TARTVALDHCollObsBase : ObservableCollection<BriteVex.EXT.TARTVALDHExt>
    {
    }
}
