/*
 * Reads and writes a Thrift struct with 25 numbered fields: a required long (ID 1), a required
 * double (ID 19), a required TGLBReturnStruct (ID 25) and 22 optional strings in between. Each
 * optional string has a backing field and a matching flag in __isset; its setter raises the flag,
 * and Write and ToString include the string only when the flag is up and the value is non-null.
 * Read loops over the incoming fields until the stop marker, routes each one by ID and wire type
 * to its property, skips anything else, and throws once the loop ends if any of the three required
 * values never arrived. Write emits the fields in ascending ID order, the required ones
 * unconditionally.
 */
using System;
using System.Text;
using Thrift.Protocol;

    [Serializable]
    public class TRELCOMPAStruct : TBase
    {
        /// <summary>
        /// Backing fields for the 22 optional strings; each is null until its setter or Read
        /// assigns it, and each has a same-named flag in Isset.
        /// </summary>
        private string _fldStateCd;
        private string _fldLanguageCd;
        private string _fldOwnInd;
        private string _fldName;
        private string _fldDescription;
        private string _fldComment;
        private string _fldCountryIsoCd;
        private string _fldState;
        private string _fldPostalCode;
        private string _fldCityName;
        private string _fldPostBox;
        private string _fldAddressLine1;
        private string _fldAddressLine2;
        private string _fldAddressLine3;
        private string _fldRELUid;
        private string _fldVatCountryCd;
        private string _fldVatNr;
        private string _fldLegalForm;
        private string _fldIban;
        private string _fldBicSwift;
        private string _fldDomiciliationNr;
        /// <summary>
        /// Optional like the other strings; read and written under field ID 24.
        /// </summary>
        private string _fldDummy200;

        /// <summary>
        /// Required field 1 has no isset flag: it is always written, and after the parameterless
        /// constructor it holds 0 until set.
        /// </summary>
        public long FldId { get; set; }

        /// <summary>
        /// Every optional string property repeats this shape: the getter returns the backing field
        /// and the setter raises the matching flag before storing the value.
        /// </summary>
        public string FldStateCd
        {
            get
            {
                return _fldStateCd;
            }
            set
            {
                // The flag goes up even when value is null; Write then still omits the field
                // because it also requires a non-null value.
                __isset.fldStateCd = true;
                this._fldStateCd = value;
            }
        }

        public string FldLanguageCd
        {
            get
            {
                return _fldLanguageCd;
            }
            set
            {
                __isset.fldLanguageCd = true;
                this._fldLanguageCd = value;
            }
        }

        public string FldOwnInd
        {
            get
            {
                return _fldOwnInd;
            }
            set
            {
                __isset.fldOwnInd = true;
                this._fldOwnInd = value;
            }
        }

        public string FldName
        {
            get
            {
                return _fldName;
            }
            set
            {
                __isset.fldName = true;
                this._fldName = value;
            }
        }

        public string FldDescription
        {
            get
            {
                return _fldDescription;
            }
            set
            {
                __isset.fldDescription = true;
                this._fldDescription = value;
            }
        }

        public string FldComment
        {
            get
            {
                return _fldComment;
            }
            set
            {
                __isset.fldComment = true;
                this._fldComment = value;
            }
        }

        public string FldCountryIsoCd
        {
            get
            {
                return _fldCountryIsoCd;
            }
            set
            {
                __isset.fldCountryIsoCd = true;
                this._fldCountryIsoCd = value;
            }
        }

        public string FldState
        {
            get
            {
                return _fldState;
            }
            set
            {
                __isset.fldState = true;
                this._fldState = value;
            }
        }

        public string FldPostalCode
        {
            get
            {
                return _fldPostalCode;
            }
            set
            {
                __isset.fldPostalCode = true;
                this._fldPostalCode = value;
            }
        }

        public string FldCityName
        {
            get
            {
                return _fldCityName;
            }
            set
            {
                __isset.fldCityName = true;
                this._fldCityName = value;
            }
        }

        public string FldPostBox
        {
            get
            {
                return _fldPostBox;
            }
            set
            {
                __isset.fldPostBox = true;
                this._fldPostBox = value;
            }
        }

        public string FldAddressLine1
        {
            get
            {
                return _fldAddressLine1;
            }
            set
            {
                __isset.fldAddressLine1 = true;
                this._fldAddressLine1 = value;
            }
        }

        public string FldAddressLine2
        {
            get
            {
                return _fldAddressLine2;
            }
            set
            {
                __isset.fldAddressLine2 = true;
                this._fldAddressLine2 = value;
            }
        }

        public string FldAddressLine3
        {
            get
            {
                return _fldAddressLine3;
            }
            set
            {
                __isset.fldAddressLine3 = true;
                this._fldAddressLine3 = value;
            }
        }

        public string FldRELUid
        {
            get
            {
                return _fldRELUid;
            }
            set
            {
                __isset.fldRELUid = true;
                this._fldRELUid = value;
            }
        }

        public string FldVatCountryCd
        {
            get
            {
                return _fldVatCountryCd;
            }
            set
            {
                __isset.fldVatCountryCd = true;
                this._fldVatCountryCd = value;
            }
        }

        public string FldVatNr
        {
            get
            {
                return _fldVatNr;
            }
            set
            {
                __isset.fldVatNr = true;
                this._fldVatNr = value;
            }
        }

        /// <summary>
        /// Required field 19, always written with no flag; it sits in wire order between the
        /// optional strings with IDs 18 and 20.
        /// </summary>
        public double FldVatLastValidate { get; set; }

        public string FldLegalForm
        {
            get
            {
                return _fldLegalForm;
            }
            set
            {
                __isset.fldLegalForm = true;
                this._fldLegalForm = value;
            }
        }

        public string FldIban
        {
            get
            {
                return _fldIban;
            }
            set
            {
                __isset.fldIban = true;
                this._fldIban = value;
            }
        }

        public string FldBicSwift
        {
            get
            {
                return _fldBicSwift;
            }
            set
            {
                __isset.fldBicSwift = true;
                this._fldBicSwift = value;
            }
        }

        public string FldDomiciliationNr
        {
            get
            {
                return _fldDomiciliationNr;
            }
            set
            {
                __isset.fldDomiciliationNr = true;
                this._fldDomiciliationNr = value;
            }
        }

        public string FldDummy200
        {
            get
            {
                return _fldDummy200;
            }
            set
            {
                __isset.fldDummy200 = true;
                this._fldDummy200 = value;
            }
        }

        /// <summary>
        /// Required field 25; Write calls its Write method without a null check, so it must be
        /// assigned before writing.
        /// </summary>
        public TGLBReturnStruct TGLBReturn { get; set; }


        /// <summary>
        /// Public and mutable, so callers can clear a flag to leave a string out of Write and
        /// ToString without discarding the value.
        /// </summary>
        public Isset __isset;
        [Serializable]
        public struct Isset
        {
            /// <summary>
            /// One flag per optional string property, 22 in all; the three required members have
            /// none.
            /// </summary>
            public bool fldStateCd;
            public bool fldLanguageCd;
            public bool fldOwnInd;
            public bool fldName;
            public bool fldDescription;
            public bool fldComment;
            public bool fldCountryIsoCd;
            public bool fldState;
            public bool fldPostalCode;
            public bool fldCityName;
            public bool fldPostBox;
            public bool fldAddressLine1;
            public bool fldAddressLine2;
            public bool fldAddressLine3;
            public bool fldRELUid;
            public bool fldVatCountryCd;
            public bool fldVatNr;
            public bool fldLegalForm;
            public bool fldIban;
            public bool fldBicSwift;
            public bool fldDomiciliationNr;
            public bool fldDummy200;
        }

        /// <summary>
        /// Leaves FldId at 0, FldVatLastValidate at 0.0 and TGLBReturn null, so TGLBReturn must be
        /// set before Write can run.
        /// </summary>
        public TRELCOMPAStruct()
        {
        }

        /// <summary>
        /// Sets the three required members only; every optional string stays null with its flag
        /// down.
        /// </summary>
        public TRELCOMPAStruct(long fldId, double fldVatLastValidate, TGLBReturnStruct TGLBReturn) : this()
        {
            this.FldId = fldId;
            this.FldVatLastValidate = fldVatLastValidate;
            this.TGLBReturn = TGLBReturn;
        }

        public void Read(TProtocol iprot)
        {
            // Increments the protocol's nesting depth for this struct; the finally block
            // decrements it even if a read or the required-field check throws.
            iprot.IncrementRecursionDepth();
            try
            {
                // One local flag per required member; they are tested only after the stop marker,
                // so order of arrival on the wire does not matter.
                bool isset_fldId = false;
                bool isset_fldVatLastValidate = false;
                bool isset_TGLBReturn = false;
                TField field;
                iprot.ReadStructBegin();
                while (true)
                {
                    // Each iteration reads one field header; the stop type ends the loop before
                    // any ID is looked at.
                    field = iprot.ReadFieldBegin();
                    if (field.Type == TType.Stop)
                    {
                        break;
                    }
                    // Routes by field ID: 1 is FldId, 2 to 18 are strings from FldStateCd to
                    // FldVatNr, 19 is FldVatLastValidate, 20 to 24 are strings from FldLegalForm
                    // to FldDummy200, and 25 is TGLBReturn.
                    switch (field.ID)
                    {
                        case 1:
                            // A matching ID is only accepted with the expected wire type; any
                            // other type falls to Skip and the value is dropped.
                            if (field.Type == TType.I64)
                            {
                                // Only this branch marks field 1 as seen, so an ID 1 sent with a
                                // wrong type ends in the INVALID_DATA exception below.
                                FldId = iprot.ReadI64();
                                isset_fldId = true;
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 2:
                            if (field.Type == TType.String)
                            {
                                // Assigning through the property raises fldStateCd in __isset, so
                                // a string read here is written back by Write; strings absent from
                                // the input keep whatever the instance already held.
                                FldStateCd = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 3:
                            if (field.Type == TType.String)
                            {
                                FldLanguageCd = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 4:
                            if (field.Type == TType.String)
                            {
                                FldOwnInd = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 5:
                            if (field.Type == TType.String)
                            {
                                FldName = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 6:
                            if (field.Type == TType.String)
                            {
                                FldDescription = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 7:
                            if (field.Type == TType.String)
                            {
                                FldComment = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 8:
                            if (field.Type == TType.String)
                            {
                                FldCountryIsoCd = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 9:
                            if (field.Type == TType.String)
                            {
                                FldState = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 10:
                            if (field.Type == TType.String)
                            {
                                FldPostalCode = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 11:
                            if (field.Type == TType.String)
                            {
                                FldCityName = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 12:
                            if (field.Type == TType.String)
                            {
                                FldPostBox = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 13:
                            if (field.Type == TType.String)
                            {
                                FldAddressLine1 = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 14:
                            if (field.Type == TType.String)
                            {
                                FldAddressLine2 = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 15:
                            if (field.Type == TType.String)
                            {
                                FldAddressLine3 = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 16:
                            if (field.Type == TType.String)
                            {
                                FldRELUid = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 17:
                            if (field.Type == TType.String)
                            {
                                FldVatCountryCd = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 18:
                            if (field.Type == TType.String)
                            {
                                // A repeated ID overwrites the earlier value; the last occurrence
                                // on the wire wins.
                                FldVatNr = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 19:
                            if (field.Type == TType.Double)
                            {
                                // A double arriving under a different type code is skipped, so
                                // this flag stays false and Read throws afterwards.
                                FldVatLastValidate = iprot.ReadDouble();
                                isset_fldVatLastValidate = true;
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 20:
                            if (field.Type == TType.String)
                            {
                                FldLegalForm = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 21:
                            if (field.Type == TType.String)
                            {
                                FldIban = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 22:
                            if (field.Type == TType.String)
                            {
                                FldBicSwift = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 23:
                            if (field.Type == TType.String)
                            {
                                FldDomiciliationNr = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 24:
                            if (field.Type == TType.String)
                            {
                                // Same string pattern as the cases above; the value lands in
                                // FldDummy200 and raises its flag.
                                FldDummy200 = iprot.ReadString();
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 25:
                            if (field.Type == TType.Struct)
                            {
                                // A new instance is read for each occurrence of ID 25, replacing
                                // any earlier one rather than merging into it.
                                TGLBReturn = new TGLBReturnStruct();
                                TGLBReturn.Read(iprot);
                                isset_TGLBReturn = true;
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        // Unknown IDs are consumed by Skip so the stream stays aligned for the
                        // next field header.
                        default: 
                            TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    // Closes every field, including those that were skipped, keeping begin and end
                    // calls paired for the protocol.
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
                // The three checks throw the same INVALID_DATA code, so the exception does not
                // tell which required field was missing; field 1 is tested first.
                if (!isset_fldId)
                    throw new TProtocolException(TProtocolException.INVALID_DATA);
                if (!isset_fldVatLastValidate)
                    throw new TProtocolException(TProtocolException.INVALID_DATA);
                if (!isset_TGLBReturn)
                    throw new TProtocolException(TProtocolException.INVALID_DATA);
            }
            finally
            {
                iprot.DecrementRecursionDepth();
            }
        }

        public void Write(TProtocol oprot) {
            oprot.IncrementRecursionDepth();
            try
            {
                // The name given here is passed to WriteStructBegin with the field names that
                // follow.
                TStruct struc = new TStruct("TRELCOMPAStruct");
                oprot.WriteStructBegin(struc);
                // One TField object is reused; Name, Type and ID are reassigned before every
                // WriteFieldBegin, so those three assignments must stay together for each field.
                TField field = new TField();
                field.Name = "fldId";
                field.Type = TType.I64;
                field.ID = 1;
                oprot.WriteFieldBegin(field);
                // Written unconditionally; an unset value goes out as 0.
                oprot.WriteI64(FldId);
                oprot.WriteFieldEnd();
                // Each optional string needs both a non-null value and its raised flag. Example:
                // with FldName set to a text, FldCityName set to null and every other string never
                // set, Write emits only IDs 1, 5, 19 and 25.
                if (FldStateCd != null && __isset.fldStateCd)
                {
                    field.Name = "fldStateCd";
                    field.Type = TType.String;
                    field.ID = 2;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldStateCd);
                    oprot.WriteFieldEnd();
                }
                if (FldLanguageCd != null && __isset.fldLanguageCd)
                {
                    field.Name = "fldLanguageCd";
                    field.Type = TType.String;
                    field.ID = 3;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldLanguageCd);
                    oprot.WriteFieldEnd();
                }
                if (FldOwnInd != null && __isset.fldOwnInd)
                {
                    field.Name = "fldOwnInd";
                    field.Type = TType.String;
                    field.ID = 4;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldOwnInd);
                    oprot.WriteFieldEnd();
                }
                if (FldName != null && __isset.fldName)
                {
                    field.Name = "fldName";
                    field.Type = TType.String;
                    field.ID = 5;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldName);
                    oprot.WriteFieldEnd();
                }
                if (FldDescription != null && __isset.fldDescription)
                {
                    field.Name = "fldDescription";
                    field.Type = TType.String;
                    field.ID = 6;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldDescription);
                    oprot.WriteFieldEnd();
                }
                if (FldComment != null && __isset.fldComment)
                {
                    field.Name = "fldComment";
                    field.Type = TType.String;
                    field.ID = 7;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldComment);
                    oprot.WriteFieldEnd();
                }
                if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
                {
                    field.Name = "fldCountryIsoCd";
                    field.Type = TType.String;
                    field.ID = 8;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldCountryIsoCd);
                    oprot.WriteFieldEnd();
                }
                if (FldState != null && __isset.fldState)
                {
                    field.Name = "fldState";
                    field.Type = TType.String;
                    field.ID = 9;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldState);
                    oprot.WriteFieldEnd();
                }
                if (FldPostalCode != null && __isset.fldPostalCode)
                {
                    field.Name = "fldPostalCode";
                    field.Type = TType.String;
                    field.ID = 10;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldPostalCode);
                    oprot.WriteFieldEnd();
                }
                if (FldCityName != null && __isset.fldCityName)
                {
                    field.Name = "fldCityName";
                    field.Type = TType.String;
                    field.ID = 11;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldCityName);
                    oprot.WriteFieldEnd();
                }
                if (FldPostBox != null && __isset.fldPostBox)
                {
                    field.Name = "fldPostBox";
                    field.Type = TType.String;
                    field.ID = 12;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldPostBox);
                    oprot.WriteFieldEnd();
                }
                if (FldAddressLine1 != null && __isset.fldAddressLine1)
                {
                    field.Name = "fldAddressLine1";
                    field.Type = TType.String;
                    field.ID = 13;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldAddressLine1);
                    oprot.WriteFieldEnd();
                }
                if (FldAddressLine2 != null && __isset.fldAddressLine2)
                {
                    field.Name = "fldAddressLine2";
                    field.Type = TType.String;
                    field.ID = 14;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldAddressLine2);
                    oprot.WriteFieldEnd();
                }
                if (FldAddressLine3 != null && __isset.fldAddressLine3)
                {
                    field.Name = "fldAddressLine3";
                    field.Type = TType.String;
                    field.ID = 15;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldAddressLine3);
                    oprot.WriteFieldEnd();
                }
                if (FldRELUid != null && __isset.fldRELUid)
                {
                    field.Name = "fldRELUid";
                    field.Type = TType.String;
                    field.ID = 16;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldRELUid);
                    oprot.WriteFieldEnd();
                }
                if (FldVatCountryCd != null && __isset.fldVatCountryCd)
                {
                    field.Name = "fldVatCountryCd";
                    field.Type = TType.String;
                    field.ID = 17;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldVatCountryCd);
                    oprot.WriteFieldEnd();
                }
                // Field 18 is the last string before the required double, so IDs still leave in
                // ascending order.
                if (FldVatNr != null && __isset.fldVatNr)
                {
                    field.Name = "fldVatNr";
                    field.Type = TType.String;
                    field.ID = 18;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldVatNr);
                    oprot.WriteFieldEnd();
                }
                field.Name = "fldVatLastValidate";
                field.Type = TType.Double;
                field.ID = 19;
                oprot.WriteFieldBegin(field);
                // Always written; after the parameterless constructor it goes out as 0.0.
                oprot.WriteDouble(FldVatLastValidate);
                oprot.WriteFieldEnd();
                if (FldLegalForm != null && __isset.fldLegalForm)
                {
                    field.Name = "fldLegalForm";
                    field.Type = TType.String;
                    field.ID = 20;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldLegalForm);
                    oprot.WriteFieldEnd();
                }
                if (FldIban != null && __isset.fldIban)
                {
                    field.Name = "fldIban";
                    field.Type = TType.String;
                    field.ID = 21;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldIban);
                    oprot.WriteFieldEnd();
                }
                if (FldBicSwift != null && __isset.fldBicSwift)
                {
                    field.Name = "fldBicSwift";
                    field.Type = TType.String;
                    field.ID = 22;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldBicSwift);
                    oprot.WriteFieldEnd();
                }
                if (FldDomiciliationNr != null && __isset.fldDomiciliationNr)
                {
                    field.Name = "fldDomiciliationNr";
                    field.Type = TType.String;
                    field.ID = 23;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldDomiciliationNr);
                    oprot.WriteFieldEnd();
                }
                // Field 24 is the last optional string; only the required struct follows.
                if (FldDummy200 != null && __isset.fldDummy200)
                {
                    field.Name = "fldDummy200";
                    field.Type = TType.String;
                    field.ID = 24;
                    oprot.WriteFieldBegin(field);
                    oprot.WriteString(FldDummy200);
                    oprot.WriteFieldEnd();
                }
                field.Name = "TGLBReturn";
                field.Type = TType.Struct;
                field.ID = 25;
                oprot.WriteFieldBegin(field);
                // Throws if TGLBReturn is null, after the earlier fields have already been written
                // to the protocol.
                TGLBReturn.Write(oprot);
                oprot.WriteFieldEnd();
                // Marks the end of the fields; on the reading side this is what stops the loop in
                // Read.
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally
            {
                oprot.DecrementRecursionDepth();
            }
        }

        public override string ToString() {
            // Builds a one-line debug text in the same order and with the same inclusion rules as
            // Write.
            StringBuilder __sb = new StringBuilder("TRELCOMPAStruct(");
            __sb.Append(", FldId: ");
            // The long is appended even when it was never set, so an unset value shows as 0.
            __sb.Append(FldId);
            // Flag and reference are checked together, matching Write; a flagged null string is
            // left out.
            if (FldStateCd != null && __isset.fldStateCd)
            {
                __sb.Append(", FldStateCd: ");
                __sb.Append(FldStateCd);
            }
            if (FldLanguageCd != null && __isset.fldLanguageCd)
            {
                __sb.Append(", FldLanguageCd: ");
                __sb.Append(FldLanguageCd);
            }
            if (FldOwnInd != null && __isset.fldOwnInd)
            {
                __sb.Append(", FldOwnInd: ");
                __sb.Append(FldOwnInd);
            }
            if (FldName != null && __isset.fldName)
            {
                __sb.Append(", FldName: ");
                __sb.Append(FldName);
            }
            if (FldDescription != null && __isset.fldDescription)
            {
                __sb.Append(", FldDescription: ");
                __sb.Append(FldDescription);
            }
            if (FldComment != null && __isset.fldComment)
            {
                __sb.Append(", FldComment: ");
                __sb.Append(FldComment);
            }
            if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
            {
                __sb.Append(", FldCountryIsoCd: ");
                __sb.Append(FldCountryIsoCd);
            }
            if (FldState != null && __isset.fldState)
            {
                __sb.Append(", FldState: ");
                __sb.Append(FldState);
            }
            if (FldPostalCode != null && __isset.fldPostalCode)
            {
                __sb.Append(", FldPostalCode: ");
                __sb.Append(FldPostalCode);
            }
            if (FldCityName != null && __isset.fldCityName)
            {
                __sb.Append(", FldCityName: ");
                __sb.Append(FldCityName);
            }
            if (FldPostBox != null && __isset.fldPostBox)
            {
                __sb.Append(", FldPostBox: ");
                __sb.Append(FldPostBox);
            }
            if (FldAddressLine1 != null && __isset.fldAddressLine1)
            {
                __sb.Append(", FldAddressLine1: ");
                __sb.Append(FldAddressLine1);
            }
            if (FldAddressLine2 != null && __isset.fldAddressLine2)
            {
                __sb.Append(", FldAddressLine2: ");
                __sb.Append(FldAddressLine2);
            }
            if (FldAddressLine3 != null && __isset.fldAddressLine3)
            {
                __sb.Append(", FldAddressLine3: ");
                __sb.Append(FldAddressLine3);
            }
            if (FldRELUid != null && __isset.fldRELUid)
            {
                __sb.Append(", FldRELUid: ");
                __sb.Append(FldRELUid);
            }
            if (FldVatCountryCd != null && __isset.fldVatCountryCd)
            {
                __sb.Append(", FldVatCountryCd: ");
                __sb.Append(FldVatCountryCd);
            }
            if (FldVatNr != null && __isset.fldVatNr)
            {
                __sb.Append(", FldVatNr: ");
                __sb.Append(FldVatNr);
            }
            __sb.Append(", FldVatLastValidate: ");
            // StringBuilder formats the double with the current culture, so the decimal separator
            // can differ between machines.
            __sb.Append(FldVatLastValidate);
            if (FldLegalForm != null && __isset.fldLegalForm)
            {
                __sb.Append(", FldLegalForm: ");
                __sb.Append(FldLegalForm);
            }
            if (FldIban != null && __isset.fldIban)
            {
                __sb.Append(", FldIban: ");
                __sb.Append(FldIban);
            }
            if (FldBicSwift != null && __isset.fldBicSwift)
            {
                __sb.Append(", FldBicSwift: ");
                __sb.Append(FldBicSwift);
            }
            if (FldDomiciliationNr != null && __isset.fldDomiciliationNr)
            {
                __sb.Append(", FldDomiciliationNr: ");
                __sb.Append(FldDomiciliationNr);
            }
            if (FldDummy200 != null && __isset.fldDummy200)
            {
                __sb.Append(", FldDummy200: ");
                // Last optional string in the output; only TGLBReturn follows before the closing
                // parenthesis.
                __sb.Append(FldDummy200);
            }
            __sb.Append(", TGLBReturn: ");
            // Unlike Write, this tolerates a null TGLBReturn and prints "<null>" in its place.
            __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
            __sb.Append(")");
            return __sb.ToString();
        }
    }
