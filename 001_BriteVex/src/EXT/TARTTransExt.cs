using System;
using System.Collections.ObjectModel;

namespace BriteVex.EXT
{
    /// <summary>
    /// A brand of the customer, as a code translation record.
    /// </summary>
    [Serializable()]
    public class TARTTransExt : BASE.TARTTRANSBase
    {
        public TARTTransExt()
        {
        }
    }

    /// <summary>
    /// Observable list of brands.
    /// </summary>
    [Serializable()]
    public class TARTTransCollobsExt : ObservableCollection<TARTTransExt>
    {
    }

    /// <summary>
    /// A code translation record as the search screens use it: Code and ShortCode, and the name
    /// and search name of the brand, both the code the other system uses for it.
    /// </summary>
    [Serializable()]
    public class TARTTransType : BASE.TARTTRANSBase
    {
        public string Code
        {
            get { return fldCode; }
        }

        public string ShortCode
        {
            get { return fldShortCode; }
        }

        public string fldName
        {
            get { return fldCode; }
        }

        public string fldARTSearchName1
        {
            get { return fldCode; }
        }
    }

    /// <summary>
    /// Observable list of code translation records, filled from the structure collection.
    /// </summary>
    [Serializable()]
    public class TARTTRANSCollObsType : ObservableCollection<TARTTransType>
    {
        /// <summary>
        /// Adds one record per structure, in the order received.
        /// </summary>
        public void FillType(TARTTRANSStructColl pTARTTRANSStructColl)
        {
            foreach (TARTTRANSStruct lTARTTRANSStruct in pTARTTRANSStructColl.TARTTRANSStructColl_)
            {
                TARTTransType lTARTTransType = new TARTTransType();
                lTARTTransType.FillTypeThrift(lTARTTRANSStruct);
                Add(lTARTTransType);
            }
        }
    }
}
