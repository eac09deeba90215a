/// <summary>
/// Carries the price figures for one article within a pricing group, together with a return struct
/// and the full article record, as a Thrift struct. Fields 1 and 2 are optional strings whose
/// presence the setters record in __isset; fields 3 to 11 are required, and Read verifies each
/// through local flags after consuming the struct, throwing INVALID_DATA when one is missing. Write
/// emits fields in ID order, and field 11 hands off to the nested article's own Write, so a
/// complete article record travels inside each entry. ToString uses a first-item flag to place
/// separators.
/// </summary>
[global::System.Serializable]
public class TBINVAutomotivePricingGroupInfoSLTStruct_V4 : Thrift.Protocol.TBase
{
  private string _Brand;
  private string _ArticleInput;

  public string Brand
  {
    get
    {
      return _Brand;
    }
    set
    {
      // Assigning null still raises the flag; Write and ToString skip the field while the value is
      // null.
      __isset.Brand = true;
      this._Brand = value;
    }
  }

  public string ArticleInput
  {
    get
    {
      return _ArticleInput;
    }
    set
    {
      __isset.ArticleInput = true;
      this._ArticleInput = value;
    }
  }

  /// <summary>
  /// Fields 3 to 9 are doubles with no presence flag, so an instance never given values writes 0.0
  /// for each; only Read enforces that they were received.
  /// </summary>
  public double GrossPrice { get; set; }

  public double GrossPriceInclVat { get; set; }

  public double CalculatedPrice { get; set; }

  public double CalculatedPriceInclVat { get; set; }

  public double Discount { get; set; }

  public double ScrapValue { get; set; }

  public double ScrapValueInclVat { get; set; }

  /// <summary>
  /// Required field 10; Write calls its Write without a null check, so it must be set first.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Required field 11; its own Read demands its own required fields, and the exception from a
  /// short article record propagates out of this struct's Read.
  /// </summary>
  public TAutomotiveArticleStruct_V3 TAutomotiveArticleStruct_V3 { get; set; }


  /// <summary>
  /// Flags only the two optional strings; the required fields are tracked by locals inside Read
  /// instead.
  /// </summary>
  public Isset __isset;
  [global::System.Serializable]
  public struct Isset
  {
    public bool Brand;
    public bool ArticleInput;
  }

  /// <summary>
  /// Leaves all prices at 0, both nested structs null and both optional flags false.
  /// </summary>
  public TBINVAutomotivePricingGroupInfoSLTStruct_V4()
  {
  }

  /// <summary>
  /// Sets every required field but neither string, so Brand and ArticleInput are omitted by Write
  /// until assigned.
  /// </summary>
  public TBINVAutomotivePricingGroupInfoSLTStruct_V4(double GrossPrice, double GrossPriceInclVat, double CalculatedPrice, double CalculatedPriceInclVat, double Discount, double ScrapValue, double ScrapValueInclVat, TGLBReturnStruct TGLBReturn, TAutomotiveArticleStruct_V3 TAutomotiveArticleStruct_V3) : this()
  {
    this.GrossPrice = GrossPrice;
    this.GrossPriceInclVat = GrossPriceInclVat;
    this.CalculatedPrice = CalculatedPrice;
    this.CalculatedPriceInclVat = CalculatedPriceInclVat;
    this.Discount = Discount;
    this.ScrapValue = ScrapValue;
    this.ScrapValueInclVat = ScrapValueInclVat;
    this.TGLBReturn = TGLBReturn;
    this.TAutomotiveArticleStruct_V3 = TAutomotiveArticleStruct_V3;
  }

  public void Read (Thrift.Protocol.TProtocol iprot)
  {
    // Bounds nesting depth; the nested article read in case 11 increments the same counter again,
    // and the finally block restores it even on an exception.
    iprot.IncrementRecursionDepth();
    try
    {
      // Each of the nine required fields gets a local flag that starts false on every call,
      // independent of __isset.
      bool isset_GrossPrice = false;
      bool isset_GrossPriceInclVat = false;
      bool isset_CalculatedPrice = false;
      bool isset_CalculatedPriceInclVat = false;
      bool isset_Discount = false;
      bool isset_ScrapValue = false;
      bool isset_ScrapValueInclVat = false;
      bool isset_TGLBReturn = false;
      bool isset_TAutomotiveArticleStruct_V3 = false;
      Thrift.Protocol.TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == Thrift.Protocol.TType.Stop) { 
          break;
        }
        // The IDs here differ from the article struct: Brand is ID 1 in this struct but ID 3 in
        // TAutomotiveArticleStruct_V3.
        switch (field.ID)
        {
          case 1:
            if (field.Type == Thrift.Protocol.TType.String) {
              Brand = iprot.ReadString();
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == Thrift.Protocol.TType.String) {
              ArticleInput = iprot.ReadString();
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            // A matching ID with a different wire type is skipped and left unflagged: GrossPrice
            // sent as I32 is discarded, and the check after ReadStructEnd throws.
            if (field.Type == Thrift.Protocol.TType.Double) {
              GrossPrice = iprot.ReadDouble();
              isset_GrossPrice = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == Thrift.Protocol.TType.Double) {
              GrossPriceInclVat = iprot.ReadDouble();
              isset_GrossPriceInclVat = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == Thrift.Protocol.TType.Double) {
              CalculatedPrice = iprot.ReadDouble();
              isset_CalculatedPrice = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == Thrift.Protocol.TType.Double) {
              CalculatedPriceInclVat = iprot.ReadDouble();
              isset_CalculatedPriceInclVat = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == Thrift.Protocol.TType.Double) {
              Discount = iprot.ReadDouble();
              isset_Discount = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == Thrift.Protocol.TType.Double) {
              ScrapValue = iprot.ReadDouble();
              isset_ScrapValue = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == Thrift.Protocol.TType.Double) {
              ScrapValueInclVat = iprot.ReadDouble();
              isset_ScrapValueInclVat = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == Thrift.Protocol.TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == Thrift.Protocol.TType.Struct) {
              // A new article instance is created per occurrence, so a repeated field 11 replaces
              // the previous one.
              TAutomotiveArticleStruct_V3 = new TAutomotiveArticleStruct_V3();
              TAutomotiveArticleStruct_V3.Read(iprot);
              isset_TAutomotiveArticleStruct_V3 = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped, so extra fields in the input are ignored.
          default: 
            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Every failed check throws the same INVALID_DATA code, so the exception does not say which
      // field was missing, and values already read remain on this object.
      if (!isset_GrossPrice)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_GrossPriceInclVat)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_CalculatedPrice)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_CalculatedPriceInclVat)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_Discount)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_ScrapValue)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_ScrapValueInclVat)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_TAutomotiveArticleStruct_V3)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  public void Write(Thrift.Protocol.TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("TBINVAutomotivePricingGroupInfoSLTStruct_V4");
      oprot.WriteStructBegin(struc);
      Thrift.Protocol.TField field = new Thrift.Protocol.TField();
      // Writes the string only when it is non-null and flagged; the flag alone would let a null
      // reach WriteString.
      if (Brand != null && __isset.Brand) {
        field.Name = "Brand";
        field.Type = Thrift.Protocol.TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Brand);
        oprot.WriteFieldEnd();
      }
      if (ArticleInput != null && __isset.ArticleInput) {
        field.Name = "ArticleInput";
        field.Type = Thrift.Protocol.TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ArticleInput);
        oprot.WriteFieldEnd();
      }
      // Required doubles are written unconditionally, so default zeros go out when they were never
      // assigned.
      field.Name = "GrossPrice";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(GrossPrice);
      oprot.WriteFieldEnd();
      field.Name = "GrossPriceInclVat";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(GrossPriceInclVat);
      oprot.WriteFieldEnd();
      field.Name = "CalculatedPrice";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(CalculatedPrice);
      oprot.WriteFieldEnd();
      field.Name = "CalculatedPriceInclVat";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(CalculatedPriceInclVat);
      oprot.WriteFieldEnd();
      field.Name = "Discount";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(Discount);
      oprot.WriteFieldEnd();
      field.Name = "ScrapValue";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(ScrapValue);
      oprot.WriteFieldEnd();
      field.Name = "ScrapValueInclVat";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 9;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(ScrapValueInclVat);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = Thrift.Protocol.TType.Struct;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TAutomotiveArticleStruct_V3";
      field.Type = Thrift.Protocol.TType.Struct;
      field.ID = 11;
      oprot.WriteFieldBegin(field);
      // Serializes the whole nested article, including its own required fields and optional
      // strings, inside field 11.
      TAutomotiveArticleStruct_V3.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker ends the field list so the reader's loop terminates.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    System.Text.StringBuilder __sb = new System.Text.StringBuilder("TBINVAutomotivePricingGroupInfoSLTStruct_V4(");
    // Tracks whether anything has been appended yet, so separators go only between items.
    bool __first = true;
    if (Brand != null && __isset.Brand) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("Brand: ");
      __sb.Append(Brand);
    }
    if (ArticleInput != null && __isset.ArticleInput) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("ArticleInput: ");
      __sb.Append(ArticleInput);
    }
    // Only the optional strings can have cleared __first by here: with both absent the output
    // reads "TBINVAutomotivePricingGroupInfoSLTStruct_V4(GrossPrice: ..." and with only
    // ArticleInput "X" it reads "...(ArticleInput: X, GrossPrice: ...". Every later field is
    // always printed, so fixed ", " prefixes are enough from here on.
    if(!__first) { __sb.Append(", "); }
    __sb.Append("GrossPrice: ");
    __sb.Append(GrossPrice);
    __sb.Append(", GrossPriceInclVat: ");
    __sb.Append(GrossPriceInclVat);
    __sb.Append(", CalculatedPrice: ");
    __sb.Append(CalculatedPrice);
    __sb.Append(", CalculatedPriceInclVat: ");
    __sb.Append(CalculatedPriceInclVat);
    __sb.Append(", Discount: ");
    __sb.Append(Discount);
    __sb.Append(", ScrapValue: ");
    __sb.Append(ScrapValue);
    __sb.Append(", ScrapValueInclVat: ");
    __sb.Append(ScrapValueInclVat);
    __sb.Append(", TGLBReturn: ");
    // Unset nested structs print as "<null>" instead of throwing.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(", TAutomotiveArticleStruct_V3: ");
    __sb.Append(TAutomotiveArticleStruct_V3== null ? "<null>" : TAutomotiveArticleStruct_V3.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
