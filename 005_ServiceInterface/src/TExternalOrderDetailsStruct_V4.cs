using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// One line of an order sent by the client, with its property values.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TExternalOrderDetailsStruct_V4 : TBase
{
  private string _ArticleNumber;
  private string _OriginalArticleNumber;
  private string _Description;
  private string _Comment;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool ArticleNumber;
    public bool OriginalArticleNumber;
    public bool Description;
    public bool Comment;
  }

  public long Position { get; set; }

  public string ArticleNumber
  {
    get
    {
      return _ArticleNumber;
    }
    set
    {
      __isset.ArticleNumber = true;
      this._ArticleNumber = value;
    }
  }

  public string OriginalArticleNumber
  {
    get
    {
      return _OriginalArticleNumber;
    }
    set
    {
      __isset.OriginalArticleNumber = true;
      this._OriginalArticleNumber = value;
    }
  }

  public string Description
  {
    get
    {
      return _Description;
    }
    set
    {
      __isset.Description = true;
      this._Description = value;
    }
  }

  public short Quantity { get; set; }

  public double CustomerPurchasePrice { get; set; }

  public double EndCustomerGrossPrice { get; set; }

  public string Comment
  {
    get
    {
      return _Comment;
    }
    set
    {
      __isset.Comment = true;
      this._Comment = value;
    }
  }

  public TPRPPRPVAStructColl TExternalOrderTPRPPRPVAStructColl { get; set; }

  public Isset __isset;

  public TExternalOrderDetailsStruct_V4() {
  }

  public TExternalOrderDetailsStruct_V4(long Position, short Quantity, double CustomerPurchasePrice, double EndCustomerGrossPrice, TPRPPRPVAStructColl TExternalOrderTPRPPRPVAStructColl) : this() {
    this.Position = Position;
    this.Quantity = Quantity;
    this.CustomerPurchasePrice = CustomerPurchasePrice;
    this.EndCustomerGrossPrice = EndCustomerGrossPrice;
    this.TExternalOrderTPRPPRPVAStructColl = TExternalOrderTPRPPRPVAStructColl;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_Position = false;
      bool isset_Quantity = false;
      bool isset_CustomerPurchasePrice = false;
      bool isset_EndCustomerGrossPrice = false;
      bool isset_TExternalOrderTPRPPRPVAStructColl = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.I64) {
              Position = iprot.ReadI64();
              isset_Position = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              ArticleNumber = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              OriginalArticleNumber = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              Description = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I16) {
              Quantity = iprot.ReadI16();
              isset_Quantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              CustomerPurchasePrice = iprot.ReadDouble();
              isset_CustomerPurchasePrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Double) {
              EndCustomerGrossPrice = iprot.ReadDouble();
              isset_EndCustomerGrossPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              Comment = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.Struct) {
              TExternalOrderTPRPPRPVAStructColl = new TPRPPRPVAStructColl();
              TExternalOrderTPRPPRPVAStructColl.Read(iprot);
              isset_TExternalOrderTPRPPRPVAStructColl = true;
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
      if (!isset_Position)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_Quantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_CustomerPurchasePrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_EndCustomerGrossPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TExternalOrderTPRPPRPVAStructColl)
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
      TStruct struc = new TStruct("TExternalOrderDetailsStruct_V4");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "Position";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(Position);
      oprot.WriteFieldEnd();
      if (ArticleNumber != null && __isset.ArticleNumber) {
        field.Name = "ArticleNumber";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ArticleNumber);
        oprot.WriteFieldEnd();
      }
      if (OriginalArticleNumber != null && __isset.OriginalArticleNumber) {
        field.Name = "OriginalArticleNumber";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(OriginalArticleNumber);
        oprot.WriteFieldEnd();
      }
      if (Description != null && __isset.Description) {
        field.Name = "Description";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Description);
        oprot.WriteFieldEnd();
      }
      field.Name = "Quantity";
      field.Type = TType.I16;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(Quantity);
      oprot.WriteFieldEnd();
      field.Name = "CustomerPurchasePrice";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(CustomerPurchasePrice);
      oprot.WriteFieldEnd();
      field.Name = "EndCustomerGrossPrice";
      field.Type = TType.Double;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(EndCustomerGrossPrice);
      oprot.WriteFieldEnd();
      if (Comment != null && __isset.Comment) {
        field.Name = "Comment";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Comment);
        oprot.WriteFieldEnd();
      }
      field.Name = "TExternalOrderTPRPPRPVAStructColl";
      field.Type = TType.Struct;
      field.ID = 9;
      oprot.WriteFieldBegin(field);
      TExternalOrderTPRPPRPVAStructColl.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TExternalOrderDetailsStruct_V4(");
    __sb.Append("Position: ");
    __sb.Append(Position);
    if (ArticleNumber != null && __isset.ArticleNumber) {
      __sb.Append(", ArticleNumber: ");
      __sb.Append(ArticleNumber);
    }
    if (OriginalArticleNumber != null && __isset.OriginalArticleNumber) {
      __sb.Append(", OriginalArticleNumber: ");
      __sb.Append(OriginalArticleNumber);
    }
    if (Description != null && __isset.Description) {
      __sb.Append(", Description: ");
      __sb.Append(Description);
    }
    __sb.Append(", Quantity: ");
    __sb.Append(Quantity);
    __sb.Append(", CustomerPurchasePrice: ");
    __sb.Append(CustomerPurchasePrice);
    __sb.Append(", EndCustomerGrossPrice: ");
    __sb.Append(EndCustomerGrossPrice);
    if (Comment != null && __isset.Comment) {
      __sb.Append(", Comment: ");
      __sb.Append(Comment);
    }
    __sb.Append(", TExternalOrderTPRPPRPVAStructColl: ");
    __sb.Append(TExternalOrderTPRPPRPVAStructColl== null ? "<null>" : TExternalOrderTPRPPRPVAStructColl.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
