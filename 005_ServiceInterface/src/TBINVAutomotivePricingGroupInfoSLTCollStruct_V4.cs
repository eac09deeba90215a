/// <summary>
/// Wraps a required return struct and an optional list of pricing-group entries for Thrift
/// transport. Read takes field 1 as the return struct and field 2 as a list whose elements are each
/// parsed by the entry type's own Read, skipping anything else, and then fails with INVALID_DATA if
/// field 1 never arrived. Write always emits field 1 and emits the list only when it is non-null
/// and flagged, preceded by a header giving the element type and count.
/// </summary>
[global::System.Serializable]
public class TBINVAutomotivePricingGroupInfoSLTCollStruct_V4 : Thrift.Protocol.TBase
{
  private global::System.Collections.Generic.List<TBINVAutomotivePricingGroupInfoSLTStruct_V4> _TBINVAutomotivePricingGroupInfoSLTStructColl_V4;

  /// <summary>
  /// Required field 1; Write calls its Write directly, so it must be non-null before serializing.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  public global::System.Collections.Generic.List<TBINVAutomotivePricingGroupInfoSLTStruct_V4> TBINVAutomotivePricingGroupInfoSLTStructColl_V4
  {
    get
    {
      return _TBINVAutomotivePricingGroupInfoSLTStructColl_V4;
    }
    set
    {
      // Assigning null still sets the flag; Write and ToString then leave the list out because of
      // their null check.
      __isset.TBINVAutomotivePricingGroupInfoSLTStructColl_V4 = true;
      this._TBINVAutomotivePricingGroupInfoSLTStructColl_V4 = value;
    }
  }


  public Isset __isset;
  [global::System.Serializable]
  public struct Isset
  {
    public bool TBINVAutomotivePricingGroupInfoSLTStructColl_V4;
  }

  public TBINVAutomotivePricingGroupInfoSLTCollStruct_V4()
  {
  }

  /// <summary>
  /// Sets only the required field, so the list stays unflagged and absent from Write until
  /// assigned.
  /// </summary>
  public TBINVAutomotivePricingGroupInfoSLTCollStruct_V4(TGLBReturnStruct TGLBReturn) : this()
  {
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (Thrift.Protocol.TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      // Only field 1 is required, so this is the sole local presence flag.
      bool isset_TGLBReturn = false;
      Thrift.Protocol.TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == Thrift.Protocol.TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == Thrift.Protocol.TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == Thrift.Protocol.TType.List) {
              {
                // A new list replaces any earlier one, so elements never accumulate across
                // repeated fields or repeated Read calls; a header with count 0 yields an empty
                // but flagged list.
                TBINVAutomotivePricingGroupInfoSLTStructColl_V4 = new global::System.Collections.Generic.List<TBINVAutomotivePricingGroupInfoSLTStruct_V4>();
                Thrift.Protocol.TList _list0 = iprot.ReadListBegin();
                // The loop follows the count from the list header: with count 3, exactly three
                // element structs are read before ReadListEnd.
                for( int _i1 = 0; _i1 < _list0.Count; ++_i1)
                {
                  TBINVAutomotivePricingGroupInfoSLTStruct_V4 _elem2;
                  _elem2 = new TBINVAutomotivePricingGroupInfoSLTStruct_V4();
                  // Each element's Read increments the same depth counter again, so list elements
                  // sit one level deeper than this struct.
                  _elem2.Read(iprot);
                  TBINVAutomotivePricingGroupInfoSLTStructColl_V4.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          default: 
            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Checked after ReadStructEnd, so a list that was already read stays assigned when this
      // throws.
      if (!isset_TGLBReturn)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  public void Write(Thrift.Protocol.TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("TBINVAutomotivePricingGroupInfoSLTCollStruct_V4");
      oprot.WriteStructBegin(struc);
      Thrift.Protocol.TField field = new Thrift.Protocol.TField();
      field.Name = "TGLBReturn";
      field.Type = Thrift.Protocol.TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TBINVAutomotivePricingGroupInfoSLTStructColl_V4 != null && __isset.TBINVAutomotivePricingGroupInfoSLTStructColl_V4) {
        field.Name = "TBINVAutomotivePricingGroupInfoSLTStructColl_V4";
        field.Type = Thrift.Protocol.TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          // The header's count is taken from the list at this moment, and the foreach then writes
          // that many elements, matching what Read's loop expects.
          oprot.WriteListBegin(new Thrift.Protocol.TList(Thrift.Protocol.TType.Struct, TBINVAutomotivePricingGroupInfoSLTStructColl_V4.Count));
          foreach (TBINVAutomotivePricingGroupInfoSLTStruct_V4 _iter3 in TBINVAutomotivePricingGroupInfoSLTStructColl_V4)
          {
            _iter3.Write(oprot);
          }
          oprot.WriteListEnd();
        }
        oprot.WriteFieldEnd();
      }
      // The Stop marker ends the field list so the reader's loop can terminate.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    System.Text.StringBuilder __sb = new System.Text.StringBuilder("TBINVAutomotivePricingGroupInfoSLTCollStruct_V4(");
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TBINVAutomotivePricingGroupInfoSLTStructColl_V4 != null && __isset.TBINVAutomotivePricingGroupInfoSLTStructColl_V4) {
      __sb.Append(", TBINVAutomotivePricingGroupInfoSLTStructColl_V4: ");
      __sb.Append(TBINVAutomotivePricingGroupInfoSLTStructColl_V4);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
