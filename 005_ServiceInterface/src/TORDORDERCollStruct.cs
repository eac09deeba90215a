using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Wrapper around a list of TORDORDERStruct with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TORDORDERCollStruct : TBase
{
  private List<TORDORDERStruct> _TORDORDERStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TORDORDERStructColl;
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public List<TORDORDERStruct> TORDORDERStructColl
  {
    get
    {
      return _TORDORDERStructColl;
    }
    set
    {
      __isset.TORDORDERStructColl = true;
      this._TORDORDERStructColl = value;
    }
  }

  public Isset __isset;

  public TORDORDERCollStruct() {
  }

  public TORDORDERCollStruct(TGLBReturnStruct TGLBReturn) : this() {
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
                TORDORDERStructColl = new List<TORDORDERStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TORDORDERStruct _elem2;
                  _elem2 = new TORDORDERStruct();
                  _elem2.Read(iprot);
                  TORDORDERStructColl.Add(_elem2);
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
      TStruct struc = new TStruct("TORDORDERCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TORDORDERStructColl != null && __isset.TORDORDERStructColl) {
        field.Name = "TORDORDERStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TORDORDERStructColl.Count));
          foreach (TORDORDERStruct _iter3 in TORDORDERStructColl)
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
    StringBuilder __sb = new StringBuilder("TORDORDERCollStruct(");
    __sb.Append("TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TORDORDERStructColl != null && __isset.TORDORDERStructColl) {
      __sb.Append(", TORDORDERStructColl: ");
      __sb.Append(TORDORDERStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
