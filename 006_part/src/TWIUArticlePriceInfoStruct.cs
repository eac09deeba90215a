/*
 * Carries price details for one article across a Thrift protocol: six required numeric and boolean
 * values, a required return-status struct and three optional strings. Read walks the incoming
 * fields by ID and tracks the seven required ones in local flags. After the struct end it throws
 * INVALID_DATA if any of them is absent. Write emits fields 1 to 10 in ID order and always writes
 * the required ones. It writes each string only when it is non-null and flagged in __isset by its
 * setter, and ToString shows the strings under the same rule.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TWIUArticlePriceInfoStruct : TBase
{
  /// <summary>
  /// Backing fields for the three optional strings. Only these have presence flags, so the doubles
  /// and booleans are always written, even when left at 0 or false.
  /// </summary>
  private string _flxArticleName;
  private string _flxDescription;
  private string _flxSearchedArticleName;

  /// <summary>
  /// Raised by the string setters. Read leaves a flag false when its string field is absent, so a
  /// read-then-write keeps that field absent.
  /// </summary>
  public Isset __isset;

  public string FlxArticleName
  {
    get
    {
      return _flxArticleName;
    }
    set
    {
      // Setting null still raises the flag; the null test in Write keeps such a value off the
      // wire.
      __isset.flxArticleName = true;
      this._flxArticleName = value;
    }
  }

  /// <summary>
  /// Required field 2 with no presence flag; a value that was never assigned is written as 0.
  /// </summary>
  public double FlxCalculatedPrice { get; set; }

  public string FlxDescription
  {
    get
    {
      return _flxDescription;
    }
    set
    {
      __isset.flxDescription = true;
      this._flxDescription = value;
    }
  }

  public double FlxGrossPrice { get; set; }

  public bool FlxIsUnavailable { get; set; }

  public double FlxMinimumOrderQuantity { get; set; }

  public bool FlxMultiply { get; set; }

  public double FlxScrapValue { get; set; }

  public string FlxSearchedArticleName
  {
    get
    {
      return _flxSearchedArticleName;
    }
    set
    {
      __isset.flxSearchedArticleName = true;
      this._flxSearchedArticleName = value;
    }
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public TWIUArticlePriceInfoStruct()
  {
  }

  /// <summary>
  /// Sets every required member; the optional strings stay unflagged until they are assigned
  /// through their properties.
  /// </summary>
  public TWIUArticlePriceInfoStruct(double flxCalculatedPrice, double flxGrossPrice, bool flxIsUnavailable, double flxMinimumOrderQuantity, bool flxMultiply, double flxScrapValue, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FlxCalculatedPrice = flxCalculatedPrice;
    this.FlxGrossPrice = flxGrossPrice;
    this.FlxIsUnavailable = flxIsUnavailable;
    this.FlxMinimumOrderQuantity = flxMinimumOrderQuantity;
    this.FlxMultiply = flxMultiply;
    this.FlxScrapValue = flxScrapValue;
    this.TGLBReturn = TGLBReturn;
  }

  [Serializable]
  public struct Isset
  {
    public bool flxArticleName;
    public bool flxDescription;
    public bool flxSearchedArticleName;
  }

  public void Read(TProtocol iprot)
  {
    // The matching decrement in finally restores the protocol's nesting counter even when a nested
    // read or a required-field check throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // One local flag per required field; the optional strings need none here because their
      // setters raise __isset.
      bool isset_flxCalculatedPrice = false;
      bool isset_flxGrossPrice = false;
      bool isset_flxIsUnavailable = false;
      bool isset_flxMinimumOrderQuantity = false;
      bool isset_flxMultiply = false;
      bool isset_flxScrapValue = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // Each case reads only when the wire type matches. A mismatch is skipped, which for a
        // required field ends in INVALID_DATA below.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              // Assigning through the property sets __isset.flxArticleName, so any string read
              // here, including an empty one, is written back by Write.
              FlxArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Double) {
              FlxCalculatedPrice = iprot.ReadDouble();
              isset_flxCalculatedPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FlxDescription = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Double) {
              FlxGrossPrice = iprot.ReadDouble();
              isset_flxGrossPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Bool) {
              FlxIsUnavailable = iprot.ReadBool();
              isset_flxIsUnavailable = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              FlxMinimumOrderQuantity = iprot.ReadDouble();
              isset_flxMinimumOrderQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Bool) {
              FlxMultiply = iprot.ReadBool();
              isset_flxMultiply = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.Double) {
              FlxScrapValue = iprot.ReadDouble();
              isset_flxScrapValue = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              FlxSearchedArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.Struct) {
              // A fresh instance for each occurrence, so a repeated field 10 replaces the earlier
              // result.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Fields this class does not model are skipped without error.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Runs in field order after ReadStructEnd. The first missing field throws, and values
      // already read stay on the object.
      if (!isset_flxCalculatedPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxGrossPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxIsUnavailable)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxMinimumOrderQuantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxMultiply)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxScrapValue)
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
      TStruct struc = new TStruct("TWIUArticlePriceInfoStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // Field 1 is written only when the string is non-null and flagged. A flagged null, or a
      // value whose flag was cleared directly on __isset, produces no field 1.
      if (FlxArticleName != null && __isset.flxArticleName) {
        field.Name = "flxArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxArticleName);
        oprot.WriteFieldEnd();
      }
      // Required doubles and booleans are written with no presence check.
      field.Name = "flxCalculatedPrice";
      field.Type = TType.Double;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxCalculatedPrice);
      oprot.WriteFieldEnd();
      if (FlxDescription != null && __isset.flxDescription) {
        field.Name = "flxDescription";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxDescription);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxGrossPrice";
      field.Type = TType.Double;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxGrossPrice);
      oprot.WriteFieldEnd();
      field.Name = "flxIsUnavailable";
      field.Type = TType.Bool;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxIsUnavailable);
      oprot.WriteFieldEnd();
      field.Name = "flxMinimumOrderQuantity";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxMinimumOrderQuantity);
      oprot.WriteFieldEnd();
      field.Name = "flxMultiply";
      field.Type = TType.Bool;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxMultiply);
      oprot.WriteFieldEnd();
      field.Name = "flxScrapValue";
      field.Type = TType.Double;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxScrapValue);
      oprot.WriteFieldEnd();
      if (FlxSearchedArticleName != null && __isset.flxSearchedArticleName) {
        field.Name = "flxSearchedArticleName";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxSearchedArticleName);
        oprot.WriteFieldEnd();
      }
      // Dereferenced without a null test, so TGLBReturn must be set before Write.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // Ends the struct; Read's loop stops on this marker.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TWIUArticlePriceInfoStruct(");
    // __first makes the separator before FlxCalculatedPrice appear only after an article name.
    // With FlxArticleName A and a price of 2.5, the text starts
    // TWIUArticlePriceInfoStruct(FlxArticleName: A, FlxCalculatedPrice: 2.5. Without the name it
    // starts TWIUArticlePriceInfoStruct(FlxCalculatedPrice: 2.5.
    bool __first = true;
    if (FlxArticleName != null && __isset.flxArticleName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxArticleName: ");
      __sb.Append(FlxArticleName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxCalculatedPrice: ");
    // Doubles and booleans use their default ToString, so numbers follow the current culture's
    // decimal separator and booleans print as True or False.
    __sb.Append(FlxCalculatedPrice);
    if (FlxDescription != null && __isset.flxDescription) {
      __sb.Append(", FlxDescription: ");
      __sb.Append(FlxDescription);
    }
    __sb.Append(", FlxGrossPrice: ");
    __sb.Append(FlxGrossPrice);
    __sb.Append(", FlxIsUnavailable: ");
    __sb.Append(FlxIsUnavailable);
    __sb.Append(", FlxMinimumOrderQuantity: ");
    __sb.Append(FlxMinimumOrderQuantity);
    __sb.Append(", FlxMultiply: ");
    __sb.Append(FlxMultiply);
    __sb.Append(", FlxScrapValue: ");
    __sb.Append(FlxScrapValue);
    if (FlxSearchedArticleName != null && __isset.flxSearchedArticleName) {
      __sb.Append(", FlxSearchedArticleName: ");
      __sb.Append(FlxSearchedArticleName);
    }
    __sb.Append(", TGLBReturn: ");
    // Null-safe here, unlike Write, so an object that is only partly filled can still be printed.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
