/*
 * Reads and writes a Thrift struct that carries one required TGLBReturnStruct (field 1) and an
 * optional list of TPRPPRPVAStruct values (field 2). Read walks the fields until the stop marker,
 * keeps the fields it recognizes and skips the rest, then throws if field 1 never arrived. Write
 * emits field 1 every time and emits the list only when it is non-null and its flag in __isset is
 * true. The list setter sets that flag, so Read, callers and Write share it through the property.
 * ToString builds a debug text from the same fields.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;

    [Serializable]
    public class TPRPPRPVAStructColl : TBase
    {
        /// <summary>
        /// Backing store for the optional list; it stays null until the setter or Read assigns it.
        /// </summary>
        private List<TPRPPRPVAStruct> _TPRPPRPVAStructColl;

        public TGLBReturnStruct TGLBReturn { get; set; }

        public List<TPRPPRPVAStruct> TPRPPRPVAStructColl_
        {
            get
            {
                return _TPRPPRPVAStructColl;
            }
            set
            {
                // The flag is set even when the assigned value is null; Write and ToString check
                // both the flag and the reference, so a null list is still left out.
                __isset.TPRPPRPVAStructColl = true;
                this._TPRPPRPVAStructColl = value;
            }
        }


        /// <summary>
        /// Public mutable flags; clearing TPRPPRPVAStructColl here stops Write from sending a list
        /// that is still held.
        /// </summary>
        public Isset __isset;
        [Serializable]
        public struct Isset
        {
            public bool TPRPPRPVAStructColl;
        }

        public TPRPPRPVAStructColl()
        {
        }

        /// <summary>
        /// Sets only the required member; the optional list stays null and unflagged.
        /// </summary>
        public TPRPPRPVAStructColl(TGLBReturnStruct TGLBReturn) : this()
        {
            this.TGLBReturn = TGLBReturn;
        }

        public void Read(TProtocol iprot)
        {
            // Each nested Read raises the protocol's depth counter, and the finally block lowers
            // it again even when a read throws part way through.
            iprot.IncrementRecursionDepth();
            try
            {
                // Local record of whether required field 1 was seen; it is checked once the stop
                // marker has ended the loop.
                bool isset_TGLBReturn = false;
                TField field;
                iprot.ReadStructBegin();
                while (true)
                {
                    field = iprot.ReadFieldBegin();
                    if (field.Type == TType.Stop)
                    {
                        break;
                    }
                    switch (field.ID)
                    {
                        case 1:
                            if (field.Type == TType.Struct)
                            {
                                // A fresh instance is created for each occurrence, so a repeated
                                // field 1 replaces the earlier value instead of merging into it.
                                TGLBReturn = new TGLBReturnStruct();
                                TGLBReturn.Read(iprot);
                                isset_TGLBReturn = true;
                            }
                            else
                            {
                                // A field 1 with the wrong wire type is skipped and leaves
                                // isset_TGLBReturn false, so the check after the loop then throws.
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        case 2:
                            if (field.Type == TType.List)
                            {
                                {
                                    // Going through the property sets the isset flag and replaces
                                    // any list read earlier; a count of zero still leaves an
                                    // empty, flagged list, which Write sends back as an empty
                                    // list.
                                    TPRPPRPVAStructColl_ = new List<TPRPPRPVAStruct>();
                                    TList _list69 = iprot.ReadListBegin();
                                    // The loop runs exactly the count given in the list header;
                                    // with a count of 3 it reads three elements in wire order and
                                    // appends them in that order.
                                    for( int _i70 = 0; _i70 < _list69.Count; ++_i70)
                                    {
                                        TPRPPRPVAStruct _elem71 = new TPRPPRPVAStruct();
                                        _elem71.Read(iprot);
                                        TPRPPRPVAStructColl_.Add(_elem71);
                                    }
                                    iprot.ReadListEnd();
                                }
                            }
                            else
                            {
                                TProtocolUtil.Skip(iprot, field.Type);
                            }
                            break;
                        default: 
                            TProtocolUtil.Skip(iprot, field.Type);
                            break;
                    }
                    iprot.ReadFieldEnd();
                }
                iprot.ReadStructEnd();
                // Checked only after ReadStructEnd, so a missing field 1 is reported after the
                // whole struct has been consumed.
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
                TStruct struc = new TStruct("TPRPPRPVAStructColl");
                oprot.WriteStructBegin(struc);
                TField field = new TField();
                field.Name = "TGLBReturn";
                field.Type = TType.Struct;
                field.ID = 1;
                oprot.WriteFieldBegin(field);
                // Dereferenced without a null check, so TGLBReturn must be assigned before Write
                // is called.
                TGLBReturn.Write(oprot);
                oprot.WriteFieldEnd();
                if (TPRPPRPVAStructColl_ != null && __isset.TPRPPRPVAStructColl)
                {
                    field.Name = "TPRPPRPVAStructColl";
                    field.Type = TType.List;
                    field.ID = 2;
                    oprot.WriteFieldBegin(field);
                    {
                        // The header carries the element type and the current Count; the foreach
                        // below must write exactly that many elements.
                        oprot.WriteListBegin(new TList(TType.Struct, TPRPPRPVAStructColl_.Count));
                        foreach (TPRPPRPVAStruct _iter72 in TPRPPRPVAStructColl_)
                        {
                            _iter72.Write(oprot);
                        }
                        oprot.WriteListEnd();
                    }
                    oprot.WriteFieldEnd();
                }
                // The stop marker is what ends the field loop in Read on the receiving side.
                oprot.WriteFieldStop();
                oprot.WriteStructEnd();
            }
            finally
            {
                oprot.DecrementRecursionDepth();
            }
        }

        public override string ToString() {
            StringBuilder __sb = new StringBuilder("TPRPPRPVAStructColl(");
            __sb.Append(", TGLBReturn: ");
            __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
            if (TPRPPRPVAStructColl_ != null && __isset.TPRPPRPVAStructColl)
            {
                __sb.Append(", TPRPPRPVAStructColl_: ");
                // StringBuilder appends the list's own ToString, which for List<T> gives its type
                // name, not the elements.
                __sb.Append(TPRPPRPVAStructColl_);
            }
            __sb.Append(")");
            return __sb.ToString();
        }

    }
