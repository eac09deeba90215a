/*
 * Carries a required return-status struct and an optional list of TRELDOCARStruct records across a
 * Thrift protocol. Read walks the fields by ID until a Stop marker. It hands each list element to
 * TRELDOCARStruct.Read and the status to TGLBReturnStruct.Read, and Write emits both in ID order.
 * The list setter raises an __isset flag, and Write and ToString check that flag together with a
 * null test to decide whether the list is present.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#pragma warning disable 162

[Serializable]
public class TRELDOCARCollStruct : TBase, TAbstractBase
{

  public TGLBReturnStruct TGLBReturn { get; set; }

  private List<TRELDOCARStruct> _TRELDOCARStructColl;
  public List<TRELDOCARStruct> TRELDOCARStructColl
  {
    get
    {
      return _TRELDOCARStructColl;
    }
    set
    {
      // Raising the flag for a null value does no harm, because Write and ToString also require a
      // non-null list.
      __isset.TRELDOCARStructColl = true;
      this._TRELDOCARStructColl = value;
    }
  }


  /// <summary>
  /// Public and mutable, so a caller can clear the flag to leave a non-null list out of Write and
  /// ToString.
  /// </summary>
  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool TRELDOCARStructColl;
  }

  public TRELDOCARCollStruct() {
  }

  public TRELDOCARCollStruct(TGLBReturnStruct TGLBReturn) : this() {
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    // Paired with the decrement in finally, so the protocol's depth count stays balanced across
    // nested struct reads even when a read throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // Only TGLBReturn is tracked here, because it is the one required field; the optional list
      // relies on its property setter.
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        // Stop ends the loop before ReadFieldEnd, which matches the WriteFieldStop that Write
        // emits last.
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            // A field 1 with the wrong wire type is skipped, which leaves the local flag false, so
            // the check after the loop rejects the struct.
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List) {
              {
                // A fresh list is built each time, so a repeated field 2 replaces the earlier list
                // instead of appending to it; the setter also raises the flag, so the list is
                // written back out.
                TRELDOCARStructColl = new List<TRELDOCARStruct>();
                TList _list0 = iprot.ReadListBegin();
                for( int _i1 = 0; _i1 < _list0.Count; ++_i1)
                {
                  TRELDOCARStruct _elem2;
                  _elem2 = new TRELDOCARStruct();
                  _elem2.Read(iprot);
                  TRELDOCARStructColl.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          default: 
            // Unknown IDs are skipped with their values, so data that carries extra fields still
            // reads.
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Checked only after ReadStructEnd, so the whole struct is consumed before INVALID_DATA is
      // thrown.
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
      TStruct struc = new TStruct("TRELDOCARCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // TGLBReturn is dereferenced without a null check, so it must be assigned first, for example
      // through the one-argument constructor.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // A flagged empty list is still written, as a list header with count 0 and no elements.
      if (TRELDOCARStructColl != null && __isset.TRELDOCARStructColl) {
        field.Name = "TRELDOCARStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TRELDOCARStructColl.Count));
          foreach (TRELDOCARStruct _iter3 in TRELDOCARStructColl)
          {
            _iter3.Write(oprot);
          }
          oprot.WriteListEnd();
        }
        oprot.WriteFieldEnd();
      }
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TRELDOCARCollStruct(");
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TRELDOCARStructColl != null && __isset.TRELDOCARStructColl) {
      __sb.Append(", TRELDOCARStructColl: ");
      // Appending the list calls List.ToString, which yields the type name rather than the
      // elements.
      __sb.Append(TRELDOCARStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
