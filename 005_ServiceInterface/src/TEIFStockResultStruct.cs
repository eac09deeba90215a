using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Result of a supplier stock request, per article, with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TEIFStockResultStruct : TBase
{
  private List<TEIFStockIdentifierStruct> _TEIFStockIdentifierStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TEIFStockIdentifierStructColl;
  }

  public TGLBReturnStruct TGLBReturnStruct { get; set; }

  public List<TEIFStockIdentifierStruct> TEIFStockIdentifierStructColl
  {
    get
    {
      return _TEIFStockIdentifierStructColl;
    }
    set
    {
      __isset.TEIFStockIdentifierStructColl = true;
      this._TEIFStockIdentifierStructColl = value;
    }
  }

  public Isset __isset;

  public TEIFStockResultStruct() {
  }

  public TEIFStockResultStruct(TGLBReturnStruct TGLBReturnStruct) : this() {
    this.TGLBReturnStruct = TGLBReturnStruct;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TGLBReturnStruct = false;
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
              TGLBReturnStruct = new TGLBReturnStruct();
              TGLBReturnStruct.Read(iprot);
              isset_TGLBReturnStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List) {
              {
                TEIFStockIdentifierStructColl = new List<TEIFStockIdentifierStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TEIFStockIdentifierStruct _elem2;
                  _elem2 = new TEIFStockIdentifierStruct();
                  _elem2.Read(iprot);
                  TEIFStockIdentifierStructColl.Add(_elem2);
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
      if (!isset_TGLBReturnStruct)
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
      TStruct struc = new TStruct("TEIFStockResultStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturnStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturnStruct.Write(oprot);
      oprot.WriteFieldEnd();
      if (TEIFStockIdentifierStructColl != null && __isset.TEIFStockIdentifierStructColl) {
        field.Name = "TEIFStockIdentifierStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TEIFStockIdentifierStructColl.Count));
          foreach (TEIFStockIdentifierStruct _iter3 in TEIFStockIdentifierStructColl)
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
    StringBuilder __sb = new StringBuilder("TEIFStockResultStruct(");
    __sb.Append("TGLBReturnStruct: ");
    __sb.Append(TGLBReturnStruct== null ? "<null>" : TGLBReturnStruct.ToString());
    if (TEIFStockIdentifierStructColl != null && __isset.TEIFStockIdentifierStructColl) {
      __sb.Append(", TEIFStockIdentifierStructColl: ");
      __sb.Append(TEIFStockIdentifierStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
