using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Wrapper around a list of TRELSearchStruct with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TRELSearchCollStruct : TBase
{
  private List<TRELSearchStruct> _TRELSearchStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TRELSearchStructColl;
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public List<TRELSearchStruct> TRELSearchStructColl
  {
    get
    {
      return _TRELSearchStructColl;
    }
    set
    {
      __isset.TRELSearchStructColl = true;
      this._TRELSearchStructColl = value;
    }
  }

  public Isset __isset;

  public TRELSearchCollStruct() {
  }

  public TRELSearchCollStruct(TGLBReturnStruct TGLBReturn) : this() {
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TGLBReturn = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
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
            if (field.Type == TType.List) {
              {
                TRELSearchStructColl = new List<TRELSearchStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TRELSearchStruct _elem2;
                  _elem2 = new TRELSearchStruct();
                  _elem2.Read(iprot);
                  TRELSearchStructColl.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
            } else { 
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
      TStruct struc = new TStruct("TRELSearchCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TRELSearchStructColl != null && __isset.TRELSearchStructColl) {
        field.Name = "TRELSearchStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TRELSearchStructColl.Count));
          foreach (TRELSearchStruct _iter3 in TRELSearchStructColl)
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
    StringBuilder __sb = new StringBuilder("TRELSearchCollStruct(");
    __sb.Append("TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TRELSearchStructColl != null && __isset.TRELSearchStructColl) {
      __sb.Append(", TRELSearchStructColl: ");
      __sb.Append(TRELSearchStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
