/*
 * Carries an order record across a Thrift protocol: a required return-status struct (field 1), a
 * required order header (field 2) and an optional list of detail records (field 3). Read rebuilds
 * the object from a stream of fields, passing each nested struct to its own Read. It rejects input
 * that lacks field 1 or 2, but only after the whole struct has been consumed. Write always emits
 * the two required fields. It emits the list only when the list is non-null and its __isset flag,
 * raised by the property setter, is true.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TORD_APIOrderStruct_V1 : TBase
{
  /// <summary>
  /// Backing store for the optional list; whether it reaches the wire depends on the __isset flag
  /// as well as on this reference.
  /// </summary>
  private List<TORD_APIOrderDetailStruct_V1> _TORD_APIOrderDetailStructColl;

  /// <summary>
  /// Presence flags for optional members. The setter raises a flag but nothing here lowers it, so a
  /// list can only be kept out of Write by setting the flag false directly.
  /// </summary>
  public Isset __isset;

  public TGLBReturnStruct TGLBReturn { get; set; }

  public TORD_APIOrderHeaderStruct TORD_APIOrderHeaderStruct { get; set; }

  public List<TORD_APIOrderDetailStruct_V1> TORD_APIOrderDetailStructColl
  {
    get
    {
      return _TORD_APIOrderDetailStructColl;
    }
    set
    {
      // The flag is raised even for a null value; Write and ToString still leave the list out
      // then, because they also test for null.
      __isset.TORD_APIOrderDetailStructColl = true;
      this._TORD_APIOrderDetailStructColl = value;
    }
  }

  public TORD_APIOrderStruct_V1()
  {
  }

  /// <summary>
  /// Fills only the two required members; the detail list stays unflagged, so Write omits field 3
  /// until the property is assigned.
  /// </summary>
  public TORD_APIOrderStruct_V1(TGLBReturnStruct TGLBReturn, TORD_APIOrderHeaderStruct TORD_APIOrderHeaderStruct) : this()
  {
    this.TGLBReturn = TGLBReturn;
    this.TORD_APIOrderHeaderStruct = TORD_APIOrderHeaderStruct;
  }

  [Serializable]
  public struct Isset
  {
    public bool TORD_APIOrderDetailStructColl;
  }

  public void Read(TProtocol iprot)
  {
    // Paired with the decrement in finally, so the protocol's nesting counter is restored even
    // when a nested Read or a required-field check throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // Per-call flags for the required fields; they feed the checks after ReadStructEnd and are
      // separate from __isset.
      bool isset_TGLBReturn = false;
      bool isset_TORD_APIOrderHeaderStruct = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // A known ID arriving with an unexpected wire type is skipped, not rejected; for fields 1
        // and 2 that leaves the local flag false and ends in INVALID_DATA.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Struct) {
              this.TORD_APIOrderHeaderStruct = new TORD_APIOrderHeaderStruct();
              this.TORD_APIOrderHeaderStruct.Read(iprot);
              isset_TORD_APIOrderHeaderStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.List) {
              {
                // Assigning through the property raises __isset, so even a zero-length list is
                // written back as an empty field 3. A repeated field 3 replaces the earlier list
                // instead of extending it.
                TORD_APIOrderDetailStructColl = new List<TORD_APIOrderDetailStruct_V1>();
                TList _list0 = iprot.ReadListBegin();
                for( int _i1 = 0; _i1 < _list0.Count; ++_i1)
                {
                  TORD_APIOrderDetailStruct_V1 _elem2;
                  _elem2 = new TORD_APIOrderDetailStruct_V1();
                  _elem2.Read(iprot);
                  TORD_APIOrderDetailStructColl.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // IDs this class does not model are passed over without error.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Checked only after ReadStructEnd, so the stream is left at the struct's end; members read
      // before the failure stay assigned on the object.
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TORD_APIOrderHeaderStruct)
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
      TStruct struc = new TStruct("TORD_APIOrderStruct_V1");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // Both required members are dereferenced without a null test, so they must be set before
      // Write is called.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TORD_APIOrderHeaderStruct";
      field.Type = TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      this.TORD_APIOrderHeaderStruct.Write(oprot);
      oprot.WriteFieldEnd();
      if (TORD_APIOrderDetailStructColl != null && __isset.TORD_APIOrderDetailStructColl) {
        field.Name = "TORD_APIOrderDetailStructColl";
        field.Type = TType.List;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TORD_APIOrderDetailStructColl.Count));
          foreach (TORD_APIOrderDetailStruct_V1 _iter3 in TORD_APIOrderDetailStructColl)
          {
            _iter3.Write(oprot);
          }
          oprot.WriteListEnd();
        }
        oprot.WriteFieldEnd();
      }
      // The stop marker is what ends the field loop in Read.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TORD_APIOrderStruct_V1(");
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(", TORD_APIOrderHeaderStruct: ");
    __sb.Append(this.TORD_APIOrderHeaderStruct== null ? "<null>" : this.TORD_APIOrderHeaderStruct.ToString());
    if (TORD_APIOrderDetailStructColl != null && __isset.TORD_APIOrderDetailStructColl) {
      __sb.Append(", TORD_APIOrderDetailStructColl: ");
      __sb.Append(TORD_APIOrderDetailStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
