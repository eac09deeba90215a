/*
 * Holds an article's id, number and first description, and tells bound screens of each change:
 * every setter raises PropertyChanged with the property's name through NotifyPropertyChanged.
 */
using System;
using System.ComponentModel;

namespace BriteVex.BASE
{
    /// <summary>
    /// Article record: id, number (name) and first description, with change notification for
    /// bound screens.
    /// </summary>
    [Serializable()]
    public class TARTARTICBase : INotifyPropertyChanged
    {
        private long pvfldId;
        private string pvfldName;
        private string pvfldDescription1;

        /// <summary>
        /// Excluded from serialization, so the handlers that screens subscribe are not written out
        /// with the record.
        /// </summary>
        [field: NonSerialized()]
        public event PropertyChangedEventHandler PropertyChanged;

        public long fldId
        {
            get { return pvfldId; }
            // The event is raised on every assignment, even when the new value equals the old one.
            set
            {
                pvfldId = value;
                NotifyPropertyChanged("fldId");
            }
        }

        public string fldName
        {
            get { return pvfldName; }
            set
            {
                pvfldName = value;
                NotifyPropertyChanged("fldName");
            }
        }

        public string fldDescription1
        {
            get { return pvfldDescription1; }
            set
            {
                pvfldDescription1 = value;
                NotifyPropertyChanged("fldDescription1");
            }
        }

        protected void NotifyPropertyChanged(string pPropertyName)
        {
            // With no subscriber the call does nothing.
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(pPropertyName));
        }
    }
}
