using System;

namespace BriteVex.EXT
{
    /// <summary>
    /// Article with the address of its image, copied to the article transfer structures.
    /// </summary>
    [Serializable()]
    public class TARTArticExt : BASE.TARTARTICBase
    {
        private Uri pvImageUri;

        public TARTArticExt()
        {
        }

        /// <summary>
        /// Nothing when the article has no image.
        /// </summary>
        public Uri ImageUri
        {
            get { return pvImageUri; }
            set
            {
                pvImageUri = value;
                NotifyPropertyChanged("ImageUri");
            }
        }

        /// <summary>
        /// Copies the article to a new structure.
        /// </summary>
        public STRUCT.TARTARTICStruct FillStruct()
        {
            STRUCT.TARTARTICStruct lTARTARTICStruct = new STRUCT.TARTARTICStruct();
            lTARTARTICStruct.fldId = fldId;
            lTARTARTICStruct.fldName = fldName;
            lTARTARTICStruct.fldDescription1 = fldDescription1;
            return lTARTARTICStruct;
        }

        /// <summary>
        /// Copies the article to a new V1 structure.
        /// </summary>
        public STRUCT.TARTARTICStruct_V1 FillStruct_V1()
        {
            STRUCT.TARTARTICStruct_V1 lTARTARTICStruct = new STRUCT.TARTARTICStruct_V1();
            lTARTARTICStruct.fldId = fldId;
            lTARTARTICStruct.fldName = fldName;
            lTARTARTICStruct.fldDescription1 = fldDescription1;
            return lTARTARTICStruct;
        }
    }
}
