using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// An order as sent by the client and returned stored: header, lines, order property values, the
/// call status and the id the order was stored under.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TORD_ExternalOrdersStruct_V4 : TBase
{
  private List<TExternalOrderDetailsStruct_V4> _TExternalOrderDetailsStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool TExternalOrderDetailsStructColl;
  }

  public TExternalOrderHeaderStruct_V4 TExternalOrderHeaderStruct { get; set; }

  public List<TExternalOrderDetailsStruct_V4> TExternalOrderDetailsStructColl
  {
    get
    {
      return _TExternalOrderDetailsStructColl;
    }
    set
    {
      __isset.TExternalOrderDetailsStructColl = true;
      this._TExternalOrderDetailsStructColl = value;
    }
  }

  public TPRPPRPVAStructColl TExternalOrderTPRPPRPVAStructColl { get; set; }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public long TOrderId { get; set; }

  public Isset __isset;

  public TORD_ExternalOrdersStruct_V4() {
  }

  public TORD_ExternalOrdersStruct_V4(TExternalOrderHeaderStruct_V4 TExternalOrderHeaderStruct, TPRPPRPVAStructColl TExternalOrderTPRPPRPVAStructColl, TGLBReturnStruct TGLBReturn, long TOrderId) : this() {
    this.TExternalOrderHeaderStruct = TExternalOrderHeaderStruct;
    this.TExternalOrderTPRPPRPVAStructColl = TExternalOrderTPRPPRPVAStructColl;
    this.TGLBReturn = TGLBReturn;
    this.TOrderId = TOrderId;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TExternalOrderHeaderStruct = false;
      bool isset_TExternalOrderTPRPPRPVAStructColl = false;
      bool isset_TGLBReturn = false;
      bool isset_TOrderId = false;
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
              TExternalOrderHeaderStruct = new TExternalOrderHeaderStruct_V4();
              TExternalOrderHeaderStruct.Read(iprot);
              isset_TExternalOrderHeaderStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List) {
              {
                TExternalOrderDetailsStructColl = new List<TExternalOrderDetailsStruct_V4>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TExternalOrderDetailsStruct_V4 _elem2;
                  _elem2 = new TExternalOrderDetailsStruct_V4();
                  _elem2.Read(iprot);
                  TExternalOrderDetailsStructColl.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Struct) {
              TExternalOrderTPRPPRPVAStructColl = new TPRPPRPVAStructColl();
              TExternalOrderTPRPPRPVAStructColl.Read(iprot);
              isset_TExternalOrderTPRPPRPVAStructColl = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I64) {
              TOrderId = iprot.ReadI64();
              isset_TOrderId = true;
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
      if (!isset_TExternalOrderHeaderStruct)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TExternalOrderTPRPPRPVAStructColl)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TOrderId)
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
      TStruct struc = new TStruct("TORD_ExternalOrdersStruct_V4");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TExternalOrderHeaderStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TExternalOrderHeaderStruct.Write(oprot);
      oprot.WriteFieldEnd();
      if (TExternalOrderDetailsStructColl != null && __isset.TExternalOrderDetailsStructColl) {
        field.Name = "TExternalOrderDetailsStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, TExternalOrderDetailsStructColl.Count));
          foreach (TExternalOrderDetailsStruct_V4 _iter3 in TExternalOrderDetailsStructColl)
          {
            _iter3.Write(oprot);
          }
          oprot.WriteListEnd();
        }
        oprot.WriteFieldEnd();
      }
      field.Name = "TExternalOrderTPRPPRPVAStructColl";
      field.Type = TType.Struct;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      TExternalOrderTPRPPRPVAStructColl.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TOrderId";
      field.Type = TType.I64;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(TOrderId);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TORD_ExternalOrdersStruct_V4(");
    __sb.Append("TExternalOrderHeaderStruct: ");
    __sb.Append(TExternalOrderHeaderStruct== null ? "<null>" : TExternalOrderHeaderStruct.ToString());
    if (TExternalOrderDetailsStructColl != null && __isset.TExternalOrderDetailsStructColl) {
      __sb.Append(", TExternalOrderDetailsStructColl: ");
      __sb.Append(TExternalOrderDetailsStructColl);
    }
    __sb.Append(", TExternalOrderTPRPPRPVAStructColl: ");
    __sb.Append(TExternalOrderTPRPPRPVAStructColl== null ? "<null>" : TExternalOrderTPRPPRPVAStructColl.ToString());
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(", TOrderId: ");
    __sb.Append(TOrderId);
    __sb.Append(")");
    return __sb.ToString();
  }

}
