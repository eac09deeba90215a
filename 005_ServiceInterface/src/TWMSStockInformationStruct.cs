/*
 * Defines a record of stock figures for one article and converts it to and from the Thrift wire
 * format. Read consumes fields by numeric ID from a TProtocol, and Write emits them in the same ID
 * order. Each ends by producing or consuming the stop marker that closes the struct. The two
 * strings are optional, and the __isset flags decide whether Write sends them. The category ID,
 * both stock values and the nested TGLBReturnStruct are required: Read rejects input that lacks
 * any of them.
 */
using Thrift;
using System;
using System.Text;
using Thrift.Protocol;

[Serializable]
public class TWMSStockInformationStruct : TBase
{
  private string _ArticleName;
  private string _EstimatedDeliveryTime;
  /// <summary>
  /// The flags record whether an optional string was assigned through its setter. Write and
  /// ToString include that string only when its flag is true and its value is non-null.
  /// </summary>
  public Isset __isset;
  [Serializable]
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
      // Assigning null still sets the flag, so the null check in Write is what keeps a null string
      // off the wire.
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

  public TWMSStockInformationStruct() {
  }

  /// <summary>
  /// Sets only the four required members. The optional strings stay unflagged, so Write omits them
  /// until they are assigned.
  /// </summary>
  public TWMSStockInformationStruct(long pArticleCategoryId, double LocalStock, double CentralStock, TGLBReturnStruct TGLBReturn) : this() {
    this.PArticleCategoryId = pArticleCategoryId;
    this.LocalStock = LocalStock;
    this.CentralStock = CentralStock;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    // The depth counter is paired with the decrement in finally, so it stays balanced even when a
    // missing-field exception is thrown.
    iprot.IncrementRecursionDepth();
    try
    {
      // Only required fields get local flags. The optional strings are tracked through __isset by
      // their setters.
      bool isset_pArticleCategoryId = false;
      bool isset_LocalStock = false;
      bool isset_CentralStock = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // An unknown ID, or a known ID arriving with an unexpected wire type, is skipped instead
        // of failing. A mismatched required field then leaves its flag false and fails the checks
        // below.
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
              isset_pArticleCategoryId = true;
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
              // A fresh nested instance is built on each read, so no values from an earlier read
              // carry over.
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
      // The checks run only after the whole struct is consumed. For example, input containing only
      // fields 1 and 2 throws INVALID_DATA at the LocalStock check.
      if (!isset_pArticleCategoryId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_LocalStock)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_CentralStock)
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
      TStruct struc = new TStruct("TWMSStockInformationStruct");
      oprot.WriteStructBegin(struc);
      // One TField is reused: each block overwrites Name, Type and ID before calling
      // WriteFieldBegin.
      TField field = new TField();
      if (ArticleName != null && __isset.ArticleName) {
        field.Name = "ArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ArticleName);
        oprot.WriteFieldEnd();
      }
      // Required numeric fields are always written, even when they still hold their default of
      // zero.
      field.Name = "pArticleCategoryId";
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
      // The stop marker is what ends the loop in Read on the receiving side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TWMSStockInformationStruct(");
    // __first matters only when ArticleName is printed. Without it the text reads, for example,
    // "TWMSStockInformationStruct(PArticleCategoryId: 7, LocalStock: 2.5, CentralStock: 0,
    // TGLBReturn: <null>)".
    bool __first = true;
    if (ArticleName != null && __isset.ArticleName) {
      if(!__first) { __sb.Append(", "); }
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
    __sb.Append(")");
    return __sb.ToString();
  }

}
