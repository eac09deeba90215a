/*
 * Extends the serializable base record with two article-name strings. Each setter raises a
 * property-change notification after storing its value. Clear and FillType reset or load these
 * names along with the base state, and FillType copies them from a TARTVALDStructExt-style
 * wrapper.
 */
using System;
using BriteVex.STRUCT.EXT;

namespace BriteVex.EXT
{
    [Serializable()]
    public class TARTVALIDExt : BASE.TARTVALIDBase
    {

        private string pvOriginalArticleName;
        private string pvReplaArticleName;

        public string OriginalArticleName
        {
            get
            {
                return pvOriginalArticleName;
            }
            set
            {
                pvOriginalArticleName = value;
                NotifyPropertyChanged("OriginalArticleName");
            }
        }

        public string ReplaArticleName
        {
            get
            {
                return pvReplaArticleName;
            }
            set
            {
                pvReplaArticleName = value;
                NotifyPropertyChanged("ReplaArticleName");
            }
        }

        public override void Clear()
        {
            OriginalArticleName = "";
            ReplaArticleName = "";
            // The two names are reset before the base state, so their change notifications fire
            // first.
            base.Clear();
        }

        public void FillType(TARTVALIDStructExt pTARTVALIDStruct)
        {
            // Base fields come from the struct wrapped inside the argument, and the names come
            // from the wrapper itself. A null argument throws at this first member access.
            base.FillType(pTARTVALIDStruct.TARTVALIDStruct);
            OriginalArticleName = pTARTVALIDStruct.OriginalArticleName;
            ReplaArticleName = pTARTVALIDStruct.ReplaArticleName;
        }

    }
}
