using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// TWMSStockInformationStruct with CheckedWithSupplier (field 7): whether the supplier's stock was
/// asked as well.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TWMSStockInformationStruct_V2 : TBase
{
  private string _ArticleName;
  private string _EstimatedDeliveryTime;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool ArticleName;
    public bool EstimatedDeliveryTime;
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

  public long PArticleCategoryId { get; set; }

  public double LocalStock { get; set; }

  public double CentralStock { get; set; }

  public string EstimatedDeliveryTime
  {
    get
    {
      return _EstimatedDeliveryTime;
    }
    set
    {
      __isset.EstimatedDeliveryTime = true;
      this._EstimatedDeliveryTime = value;
    }
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public bool CheckedWithSupplier { get; set; }

  public Isset __isset;

  public TWMSStockInformationStruct_V2() {
  }

  public TWMSStockInformationStruct_V2(long PArticleCategoryId, double LocalStock, double CentralStock, TGLBReturnStruct TGLBReturn, bool CheckedWithSupplier) : this() {
    this.PArticleCategoryId = PArticleCategoryId;
    this.LocalStock = LocalStock;
    this.CentralStock = CentralStock;
    this.TGLBReturn = TGLBReturn;
    this.CheckedWithSupplier = CheckedWithSupplier;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_PArticleCategoryId = false;
      bool isset_LocalStock = false;
      bool isset_CentralStock = false;
      bool isset_TGLBReturn = false;
      bool isset_CheckedWithSupplier = false;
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
              ArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.I64) {
              PArticleCategoryId = iprot.ReadI64();
              isset_PArticleCategoryId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Double) {
              LocalStock = iprot.ReadDouble();
              isset_LocalStock = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Double) {
              CentralStock = iprot.ReadDouble();
              isset_CentralStock = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String) {
              EstimatedDeliveryTime = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Bool) {
              CheckedWithSupplier = iprot.ReadBool();
              isset_CheckedWithSupplier = true;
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
      if (!isset_PArticleCategoryId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_LocalStock)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_CentralStock)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_CheckedWithSupplier)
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
      TStruct struc = new TStruct("TWMSStockInformationStruct_V2");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (ArticleName != null && __isset.ArticleName) {
        field.Name = "ArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ArticleName);
        oprot.WriteFieldEnd();
      }
      field.Name = "PArticleCategoryId";
      field.Type = TType.I64;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(PArticleCategoryId);
      oprot.WriteFieldEnd();
      field.Name = "LocalStock";
      field.Type = TType.Double;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(LocalStock);
      oprot.WriteFieldEnd();
      field.Name = "CentralStock";
      field.Type = TType.Double;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(CentralStock);
      oprot.WriteFieldEnd();
      if (EstimatedDeliveryTime != null && __isset.EstimatedDeliveryTime) {
        field.Name = "EstimatedDeliveryTime";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(EstimatedDeliveryTime);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "CheckedWithSupplier";
      field.Type = TType.Bool;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(CheckedWithSupplier);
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
    StringBuilder __sb = new StringBuilder("TWMSStockInformationStruct_V2(");
    bool __first = true;
    if (ArticleName != null && __isset.ArticleName) {
      __first = false;
      __sb.Append("ArticleName: ");
      __sb.Append(ArticleName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("PArticleCategoryId: ");
    __sb.Append(PArticleCategoryId);
    __sb.Append(", LocalStock: ");
    __sb.Append(LocalStock);
    __sb.Append(", CentralStock: ");
    __sb.Append(CentralStock);
    if (EstimatedDeliveryTime != null && __isset.EstimatedDeliveryTime) {
      __sb.Append(", EstimatedDeliveryTime: ");
      __sb.Append(EstimatedDeliveryTime);
    }
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(", CheckedWithSupplier: ");
    __sb.Append(CheckedWithSupplier);
    __sb.Append(")");
    return __sb.ToString();
  }

}
