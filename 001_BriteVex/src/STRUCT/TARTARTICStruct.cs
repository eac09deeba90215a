using System;

namespace BriteVex.STRUCT
{
    /// <summary>
    /// TARTARTICStruct, article structure carried in the pricing-group structures
    /// </summary>
    [Serializable()]
    public struct TARTARTICStruct
    {
        public long fldId { get; set; }

        public string fldName { get; set; }

        public string fldDescription1 { get; set; }
    }

    /// <summary>
    /// TARTARTICStruct_V1, article structure carried in the price-info structures
    /// </summary>
    [Serializable()]
    public struct TARTARTICStruct_V1
    {
        public long fldId { get; set; }

        public string fldName { get; set; }

        public string fldDescription1 { get; set; }
    }
}
