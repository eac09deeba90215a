using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// The supplier stock of one requested article: the article asked for, the state of the request and
/// the stock entries found.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TEIFStockIdentifierStruct : TBase
{
  private string _TStockRequestIdentifier;
  private List<TEIFStockInfoStruct> _TEIFStockInfoStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TStockRequestIdentifier;
    public bool TEIFStockInfoStructColl;
  }

  public string TStockRequestIdentifier
  {
    get
    {
      return _TStockRequestIdentifier;
    }
    set
    {
      __isset.TStockRequestIdentifier = true;
      this._TStockRequestIdentifier = value;
    }
  }

  public int TEIFStockCallState { get; set; }

  public List<TEIFStockInfoStruct> TEIFStockInfoStructColl
  {
    get
    {
      return _TEIFStockInfoStructColl;
    }
    set
    {
      __isset.TEIFStockInfoStructColl = true;
      this._TEIFStockInfoStructColl = value;
    }
  }

  public Isset __isset;

  public TEIFStockIdentifierStruct() {
  }

  public TEIFStockIdentifierStruct(int TEIFStockCallState) : this() {
    this.TEIFStockCallState = TEIFStockCallState;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TEIFStockCallState = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              TStockRequestIdentifier = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.I32) {
              TEIFStockCallState = iprot.ReadI32();
              isset_TEIFStockCallState = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.List) {
              {
                TEIFStockInfoStructColl = new List<TEIFStockInfoStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TEIFStockInfoStruct _elem2;
                  _elem2 = new TEIFStockInfoStruct();
                  _elem2.Read(iprot);
                  TEIFStockInfoStructColl.Add(_elem2);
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
      if (!isset_TEIFStockCallState)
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
      TStruct struc = new TStruct("TEIFStockIdentifierStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (TStockRequestIdentifier != null && __isset.TStockRequestIdentifier) {
        field.Name = "TStockRequestIdentifier";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(TStockRequestIdentifier);
        oprot.WriteFieldEnd();
      }
      field.Name = "TEIFStockCallState";
      field.Type = TType.I32;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(TEIFStockCallState);
      oprot.WriteFieldEnd();
      if (TEIFStockInfoStructColl != null && __isset.TEIFStockInfoStructColl) {
        field.Name = "TEIFStockInfoStructColl";
        field.Type = TType.List;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TEIFStockInfoStructColl.Count));
          foreach (TEIFStockInfoStruct _iter3 in TEIFStockInfoStructColl)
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
    StringBuilder __sb = new StringBuilder("TEIFStockIdentifierStruct(");
    bool __first = true;
    if (TStockRequestIdentifier != null && __isset.TStockRequestIdentifier) {
      __first = false;
      __sb.Append("TStockRequestIdentifier: ");
      __sb.Append(TStockRequestIdentifier);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("TEIFStockCallState: ");
    __sb.Append(TEIFStockCallState);
    if (TEIFStockInfoStructColl != null && __isset.TEIFStockInfoStructColl) {
      __sb.Append(", TEIFStockInfoStructColl: ");
      __sb.Append(TEIFStockInfoStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
