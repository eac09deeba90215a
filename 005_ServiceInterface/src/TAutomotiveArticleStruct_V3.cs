/// <summary>
/// Holds one article record as a Thrift struct and converts it to and from the wire. Read walks the
/// incoming fields by numeric ID until the Stop marker, assigning each value whose wire type
/// matches and skipping the rest, then rejects the record if any of the six required fields never
/// arrived. Write emits fields in ID order from 1 to 8, always writing the required ones and
/// writing the two strings only when they are non-null and flagged in __isset. The Brand and
/// ImageUri setters raise those flags, so both Read and direct assignment mark the strings as
/// present.
/// </summary>
[global::System.Serializable]
public class TAutomotiveArticleStruct_V3 : Thrift.Protocol.TBase
{
  private string _Brand;
  private string _ImageUri;

  /// <summary>
  /// Required field 1; Write calls its Write without a null check, so it must be assigned before
  /// serializing.
  /// </summary>
  public TGLBReturnStruct TGLBReturnStruct { get; set; }

  /// <summary>
  /// Required field 2, with the same non-null precondition as field 1 when writing.
  /// </summary>
  public TARTARTICStruct TARTARTICStruct { get; set; }

  public string Brand
  {
    get
    {
      return _Brand;
    }
    set
    {
      // Any assignment, including null, marks the field present; Write and ToString still leave it
      // out while the value is null, so Brand = null keeps it off the wire.
      __isset.Brand = true;
      this._Brand = value;
    }
  }

  public string ImageUri
  {
    get
    {
      return _ImageUri;
    }
    set
    {
      __isset.ImageUri = true;
      this._ImageUri = value;
    }
  }

  /// <summary>
  /// Required fields 5 to 8 are value types, so an instance that was never given values still
  /// writes 0 for each; only Read enforces that they were actually received.
  /// </summary>
  public short ArticleState { get; set; }

  public double QuantityFreeStock { get; set; }

  public long FlagSet1 { get; set; }

  public long FlagSet2 { get; set; }


  /// <summary>
  /// Presence flags for the two optional strings only; the required fields have no flag here and
  /// are checked by local booleans inside Read.
  /// </summary>
  public Isset __isset;
  [global::System.Serializable]
  public struct Isset
  {
    public bool Brand;
    public bool ImageUri;
  }

  /// <summary>
  /// Leaves both nested structs null and both optional flags false; fields 1 and 2 must be assigned
  /// before Write.
  /// </summary>
  public TAutomotiveArticleStruct_V3()
  {
  }

  /// <summary>
  /// Sets all six required fields but neither optional string, so Brand and ImageUri stay unflagged
  /// and are omitted by Write until assigned.
  /// </summary>
  public TAutomotiveArticleStruct_V3(TGLBReturnStruct TGLBReturnStruct, TARTARTICStruct TARTARTICStruct, short ArticleState, double QuantityFreeStock, long FlagSet1, long FlagSet2) : this()
  {
    this.TGLBReturnStruct = TGLBReturnStruct;
    this.TARTARTICStruct = TARTARTICStruct;
    this.ArticleState = ArticleState;
    this.QuantityFreeStock = QuantityFreeStock;
    this.FlagSet1 = FlagSet1;
    this.FlagSet2 = FlagSet2;
  }

  public void Read (Thrift.Protocol.TProtocol iprot)
  {
    // Counts nesting depth on the protocol; the finally block undoes the increment even when Read
    // throws, keeping the counter balanced for the caller.
    iprot.IncrementRecursionDepth();
    try
    {
      // These locals start false on every call, unlike __isset, which keeps whatever values it had
      // before this Read.
      bool isset_TGLBReturnStruct = false;
      bool isset_TARTARTICStruct = false;
      bool isset_ArticleState = false;
      bool isset_QuantityFreeStock = false;
      bool isset_FlagSet1 = false;
      bool isset_FlagSet2 = false;
      Thrift.Protocol.TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == Thrift.Protocol.TType.Stop) { 
          break;
        }
        // A field whose ID matches but whose wire type differs is skipped rather than read, so it
        // counts as missing: field 5 sent as I32 leaves isset_ArticleState false and Read then
        // throws.
        switch (field.ID)
        {
          case 1:
            if (field.Type == Thrift.Protocol.TType.Struct) {
              // A fresh nested instance is created for each occurrence, so a repeated field 1
              // replaces the earlier value.
              TGLBReturnStruct = new TGLBReturnStruct();
              TGLBReturnStruct.Read(iprot);
              isset_TGLBReturnStruct = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == Thrift.Protocol.TType.Struct) {
              TARTARTICStruct = new TARTARTICStruct();
              TARTARTICStruct.Read(iprot);
              isset_TARTARTICStruct = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == Thrift.Protocol.TType.String) {
              Brand = iprot.ReadString();
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == Thrift.Protocol.TType.String) {
              ImageUri = iprot.ReadString();
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == Thrift.Protocol.TType.I16) {
              ArticleState = iprot.ReadI16();
              isset_ArticleState = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == Thrift.Protocol.TType.Double) {
              QuantityFreeStock = iprot.ReadDouble();
              isset_QuantityFreeStock = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == Thrift.Protocol.TType.I64) {
              FlagSet1 = iprot.ReadI64();
              isset_FlagSet1 = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == Thrift.Protocol.TType.I64) {
              FlagSet2 = iprot.ReadI64();
              isset_FlagSet2 = true;
            } else { 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped, so input carrying extra fields can still be read.
          default: 
            Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The checks run only after the whole struct is consumed, so fields read before the failure
      // stay assigned on this object when the exception propagates.
      if (!isset_TGLBReturnStruct)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_TARTARTICStruct)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_ArticleState)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_QuantityFreeStock)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_FlagSet1)
        throw new Thrift.Protocol.TProtocolException(Thrift.Protocol.TProtocolException.INVALID_DATA);
      if (!isset_FlagSet2)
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
      Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("TAutomotiveArticleStruct_V3");
      oprot.WriteStructBegin(struc);
      Thrift.Protocol.TField field = new Thrift.Protocol.TField();
      field.Name = "TGLBReturnStruct";
      field.Type = Thrift.Protocol.TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturnStruct.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TARTARTICStruct";
      field.Type = Thrift.Protocol.TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      TARTARTICStruct.Write(oprot);
      oprot.WriteFieldEnd();
      // Both conditions are needed: the flag alone would let a null reach WriteString, and the
      // null check alone would ignore a flag cleared directly through the public __isset.
      if (Brand != null && __isset.Brand) {
        field.Name = "Brand";
        field.Type = Thrift.Protocol.TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Brand);
        oprot.WriteFieldEnd();
      }
      if (ImageUri != null && __isset.ImageUri) {
        field.Name = "ImageUri";
        field.Type = Thrift.Protocol.TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ImageUri);
        oprot.WriteFieldEnd();
      }
      field.Name = "ArticleState";
      field.Type = Thrift.Protocol.TType.I16;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(ArticleState);
      oprot.WriteFieldEnd();
      field.Name = "QuantityFreeStock";
      field.Type = Thrift.Protocol.TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(QuantityFreeStock);
      oprot.WriteFieldEnd();
      field.Name = "FlagSet1";
      field.Type = Thrift.Protocol.TType.I64;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlagSet1);
      oprot.WriteFieldEnd();
      field.Name = "FlagSet2";
      field.Type = Thrift.Protocol.TType.I64;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlagSet2);
      oprot.WriteFieldEnd();
      // The Stop marker ends the field list; Read's loop depends on it to terminate.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Prints "&lt;null&gt;" for unset nested structs and omits the optional strings under the same
  /// rule Write uses; numbers are appended with StringBuilder's default, culture-sensitive
  /// formatting.
  /// </summary>
  public override string ToString() {
    System.Text.StringBuilder __sb = new System.Text.StringBuilder("TAutomotiveArticleStruct_V3(");
    __sb.Append(", TGLBReturnStruct: ");
    __sb.Append(TGLBReturnStruct== null ? "<null>" : TGLBReturnStruct.ToString());
    __sb.Append(", TARTARTICStruct: ");
    __sb.Append(TARTARTICStruct== null ? "<null>" : TARTARTICStruct.ToString());
    if (Brand != null && __isset.Brand) {
      __sb.Append(", Brand: ");
      __sb.Append(Brand);
    }
    if (ImageUri != null && __isset.ImageUri) {
      __sb.Append(", ImageUri: ");
      __sb.Append(ImageUri);
    }
    __sb.Append(", ArticleState: ");
    __sb.Append(ArticleState);
    __sb.Append(", QuantityFreeStock: ");
    __sb.Append(QuantityFreeStock);
    __sb.Append(", FlagSet1: ");
    __sb.Append(FlagSet1);
    __sb.Append(", FlagSet2: ");
    __sb.Append(FlagSet2);
    __sb.Append(")");
    return __sb.ToString();
  }

}
