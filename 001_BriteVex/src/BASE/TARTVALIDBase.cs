using System;
using System.ComponentModel;

namespace BriteVex.BASE
{
    /// <summary>
    /// Article validation record: the id of the record and the ids of the original and the
    /// replacement article, with change notification for bound screens.
    /// </summary>
    [Serializable()]
    public class TARTVALIDBase : INotifyPropertyChanged
    {
        private long pvfldId;
        private long pvfldOriginalARTId;
        private long pvfldReplaARTId;

        [field: NonSerialized()]
        public event PropertyChangedEventHandler PropertyChanged;

        public long fldId
        {
            get { return pvfldId; }
            set
            {
                pvfldId = value;
                NotifyPropertyChanged("fldId");
            }
        }

        public long fldOriginalARTId
        {
            get { return pvfldOriginalARTId; }
            set
            {
                pvfldOriginalARTId = value;
                NotifyPropertyChanged("fldOriginalARTId");
            }
        }

        public long fldReplaARTId
        {
            get { return pvfldReplaARTId; }
            set
            {
                pvfldReplaARTId = value;
                NotifyPropertyChanged("fldReplaARTId");
            }
        }

        /// <summary>
        /// Resets the ids through their setters, so bound screens are told about the reset too.
        /// </summary>
        public virtual void Clear()
        {
            fldId = 0;
            fldOriginalARTId = 0;
            fldReplaARTId = 0;
        }

        public void FillType(BriteVex.STRUCT.TARTVALIDStruct pTARTVALIDStruct)
        {
            fldId = pTARTVALIDStruct.fldId;
            fldOriginalARTId = pTARTVALIDStruct.fldOriginalARTId;
            fldReplaARTId = pTARTVALIDStruct.fldReplaARTId;
        }

        protected void NotifyPropertyChanged(string pPropertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(pPropertyName));
        }
    }
}
