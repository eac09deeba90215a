using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Wrapper around a list of TORDLINHDStruct with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TORDLINHDCollStruct : TBase
{
  private List<TORDLINHDStruct> _TORDLINHDStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TORDLINHDStructColl;
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public List<TORDLINHDStruct> TORDLINHDStructColl
  {
    get
    {
      return _TORDLINHDStructColl;
    }
    set
    {
      __isset.TORDLINHDStructColl = true;
      this._TORDLINHDStructColl = value;
    }
  }

  public Isset __isset;

  public TORDLINHDCollStruct() {
  }

  public TORDLINHDCollStruct(TGLBReturnStruct TGLBReturn) : this() {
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
                TORDLINHDStructColl = new List<TORDLINHDStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TORDLINHDStruct _elem2;
                  _elem2 = new TORDLINHDStruct();
                  _elem2.Read(iprot);
                  TORDLINHDStructColl.Add(_elem2);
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
      TStruct struc = new TStruct("TORDLINHDCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TORDLINHDStructColl != null && __isset.TORDLINHDStructColl) {
        field.Name = "TORDLINHDStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TORDLINHDStructColl.Count));
          foreach (TORDLINHDStruct _iter3 in TORDLINHDStructColl)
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
    StringBuilder __sb = new StringBuilder("TORDLINHDCollStruct(");
    __sb.Append("TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TORDLINHDStructColl != null && __isset.TORDLINHDStructColl) {
      __sb.Append(", TORDLINHDStructColl: ");
      __sb.Append(TORDLINHDStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
