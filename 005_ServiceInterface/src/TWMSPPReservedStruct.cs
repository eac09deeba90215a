using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// A promotion reservation: its UID, the article, the quantity reserved, the time left on the
/// reservation, the promotion maximum and price, and the call status.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TWMSPPReservedStruct : TBase
{
  private string _UID;
  private string _ArticleName;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool UID;
    public bool ArticleName;
  }

  public string UID
  {
    get
    {
      return _UID;
    }
    set
    {
      __isset.UID = true;
      this._UID = value;
    }
  }

  public string ArticleName
  {
    get
    {
      return _ArticleName;
    }
    set
    {
      __isset.ArticleName = true;
      this._ArticleName = value;
    }
  }

  public short ReservedQuantity { get; set; }

  public int ReservedDurationLeft { get; set; }

  public double PromoMaxQuantity { get; set; }

  public double PromoPrice { get; set; }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public Isset __isset;

  public TWMSPPReservedStruct() {
  }

  public TWMSPPReservedStruct(short ReservedQuantity, int ReservedDurationLeft, double PromoMaxQuantity, double PromoPrice, TGLBReturnStruct TGLBReturn) : this() {
    this.ReservedQuantity = ReservedQuantity;
    this.ReservedDurationLeft = ReservedDurationLeft;
    this.PromoMaxQuantity = PromoMaxQuantity;
    this.PromoPrice = PromoPrice;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_ReservedQuantity = false;
      bool isset_ReservedDurationLeft = false;
      bool isset_PromoMaxQuantity = false;
      bool isset_PromoPrice = false;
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
            if (field.Type == TType.String) {
              UID = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              ArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.I16) {
              ReservedQuantity = iprot.ReadI16();
              isset_ReservedQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I32) {
              ReservedDurationLeft = iprot.ReadI32();
              isset_ReservedDurationLeft = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Double) {
              PromoMaxQuantity = iprot.ReadDouble();
              isset_PromoMaxQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              PromoPrice = iprot.ReadDouble();
              isset_PromoPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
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
      if (!isset_ReservedQuantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_ReservedDurationLeft)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_PromoMaxQuantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_PromoPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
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
      TStruct struc = new TStruct("TWMSPPReservedStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (UID != null && __isset.UID) {
        field.Name = "UID";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(UID);
        oprot.WriteFieldEnd();
      }
      if (ArticleName != null && __isset.ArticleName) {
        field.Name = "ArticleName";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ArticleName);
        oprot.WriteFieldEnd();
      }
      field.Name = "ReservedQuantity";
      field.Type = TType.I16;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(ReservedQuantity);
      oprot.WriteFieldEnd();
      field.Name = "ReservedDurationLeft";
      field.Type = TType.I32;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(ReservedDurationLeft);
      oprot.WriteFieldEnd();
      field.Name = "PromoMaxQuantity";
      field.Type = TType.Double;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(PromoMaxQuantity);
      oprot.WriteFieldEnd();
      field.Name = "PromoPrice";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(PromoPrice);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TWMSPPReservedStruct(");
    bool __first = true;
    if (UID != null && __isset.UID) {
      __first = false;
      __sb.Append("UID: ");
      __sb.Append(UID);
    }
    if (ArticleName != null && __isset.ArticleName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("ArticleName: ");
      __sb.Append(ArticleName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("ReservedQuantity: ");
    __sb.Append(ReservedQuantity);
    __sb.Append(", ReservedDurationLeft: ");
    __sb.Append(ReservedDurationLeft);
    __sb.Append(", PromoMaxQuantity: ");
    __sb.Append(PromoMaxQuantity);
    __sb.Append(", PromoPrice: ");
    __sb.Append(PromoPrice);
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
