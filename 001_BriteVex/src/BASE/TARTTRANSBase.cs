using System;
using System.ComponentModel;

namespace BriteVex.BASE
{
    /// <summary>
    /// Article code translation record (a brand as another system names it): type, state, code,
    /// short code, internal company code and alter flag, and the key of the brand it stands for.
    /// </summary>
    [Serializable()]
    public class TARTTRANSBase : INotifyPropertyChanged
    {
        private string pvfldType;
        private short pvfldStateCd;
        private string pvfldCode;
        private string pvfldShortCode;
        private string pvfldIntCompCode;
        private string pvfldIsAlter;
        private string pvfldARTUid;

        [field: NonSerialized()]
        public event PropertyChangedEventHandler PropertyChanged;

        public string fldType
        {
            get { return pvfldType; }
            set { pvfldType = value; NotifyPropertyChanged("fldType"); }
        }

        public short fldStateCd
        {
            get { return pvfldStateCd; }
            set { pvfldStateCd = value; NotifyPropertyChanged("fldStateCd"); }
        }

        public string fldCode
        {
            get { return pvfldCode; }
            set { pvfldCode = value; NotifyPropertyChanged("fldCode"); }
        }

        public string fldShortCode
        {
            get { return pvfldShortCode; }
            set { pvfldShortCode = value; NotifyPropertyChanged("fldShortCode"); }
        }

        public string fldIntCompCode
        {
            get { return pvfldIntCompCode; }
            set { pvfldIntCompCode = value; NotifyPropertyChanged("fldIntCompCode"); }
        }

        public string fldIsAlter
        {
            get { return pvfldIsAlter; }
            set { pvfldIsAlter = value; NotifyPropertyChanged("fldIsAlter"); }
        }

        /// <summary>
        /// The brand this record stands for. The structure carries no other key of the brand than
        /// its short code, so that is the key.
        /// </summary>
        public string fldARTUid
        {
            get { return pvfldARTUid; }
            set { pvfldARTUid = value; NotifyPropertyChanged("fldARTUid"); }
        }

        /// <summary>
        /// Reads the fields of a TARTTRANSStruct (passed as Object).
        /// </summary>
        public void FillTypeThrift(object pTARTTRANSStruct)
        {
            TARTTRANSStruct lStruct = (TARTTRANSStruct)pTARTTRANSStruct;
            fldType = lStruct.FldType;
            fldStateCd = lStruct.FldStateCd;
            fldCode = lStruct.FldCode;
            fldShortCode = lStruct.FldShortCode;
            fldIntCompCode = lStruct.FldIntCompCode;
            fldIsAlter = lStruct.FldIsAlter;
            fldARTUid = lStruct.FldShortCode;
        }

        protected void NotifyPropertyChanged(string pPropertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(pPropertyName));
        }
    }
}
