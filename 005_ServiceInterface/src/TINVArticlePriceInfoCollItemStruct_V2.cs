/*
 * Holds one article price entry and converts it to and from Thrift fields through a TProtocol.
 * Read loops over the incoming fields, routes each one by its numeric ID into a property, and
 * skips unknown IDs or mismatched types. After the stop marker it throws if any of the sixteen
 * non-string fields never arrived. Write emits the fields in ascending ID order: the numeric,
 * boolean and struct fields every time, and the three strings only when they are non-null and
 * flagged in __isset. ToString uses the same inclusion rule, and Read and Write each bracket their
 * work with recursion-depth calls so nested struct reads and writes are counted.
 */
using System;
using System.Collections.Concurrent;
using System.Linq;
using System.Net.Http;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Only the three string fields (IDs 1, 7 and 11) are optional. Every other field is required on
/// read and written unconditionally, so a default instance serializes 0 and false for them.
/// </summary>
[Serializable]
public class TINVArticlePriceInfoCollItemStruct_V2 : TBase
{
  /// <summary>
  /// Backing fields exist only for the optional strings, so that their setters can raise the
  /// matching __isset flag. The required fields are plain auto-properties with no flag.
  /// </summary>
  private string _flxArticleName;
  private string _flxImageUri;
  private string _flxPromoCode;

  /// <summary>
  /// This field is public and mutable. A caller can clear a flag directly to drop a string from
  /// Write and ToString output while keeping the value in memory.
  /// </summary>
  public Isset __isset;
  /// <summary>
  /// Each flag starts false and becomes true on any assignment through its property, including an
  /// assignment of null. Write and ToString require both the flag and a non-null value.
  /// </summary>
  [Serializable]
  public struct Isset {
    public bool flxArticleName;
    public bool flxImageUri;
    public bool flxPromoCode;
  }

  public string FlxArticleName {
    get
    {
      return _flxArticleName;
    }
    set
    {
      __isset.flxArticleName = true;
      this._flxArticleName = value;
    }
  }

  /// <summary>
  /// Required field ID 2. Like the other auto-properties it has no isset flag, so Read tracks its
  /// presence only in a local variable.
  /// </summary>
  public double FlxCalculatedPrice { get; set; }

  public double FlxCalculatedPriceInclVat { get; set; }

  public double FlxDiscount { get; set; }

  public double FlxGrossPrice { get; set; }

  public double FlxGrossPriceInclVat { get; set; }

  public string FlxImageUri {
    get
    {
      return _flxImageUri;
    }
    set
    {
      __isset.flxImageUri = true;
      this._flxImageUri = value;
    }
  }

  public bool FlxIsCalculated { get; set; }

  public double FlxMinimumOrderQuantity { get; set; }

  public bool FlxMultiply { get; set; }

  public string FlxPromoCode {
    get
    {
      return _flxPromoCode;
    }
    set
    {
      __isset.flxPromoCode = true;
      this._flxPromoCode = value;
    }
  }

  public int FlxPromoDurationLeft { get; set; }

  public double FlxPromoMaxQuantity { get; set; }

  public double FlxPromoPrice { get; set; }

  public double FlxPromoPriceInclVat { get; set; }

  public double FlxScrapValue { get; set; }

  public double FlxScrapValueInclVat { get; set; }

  /// <summary>
  /// Required struct field ID 18. Write calls its Write method with no null check, so it must be
  /// assigned before serializing. Read replaces it with a fresh instance each time ID 18 arrives.
  /// </summary>
  public TARTARTICStruct_V1 FlxTARTARTICStruct_V1 { get; set; }

  /// <summary>
  /// Required struct field ID 19. Write has the same non-null requirement as for
  /// FlxTARTARTICStruct_V1.
  /// </summary>
  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  /// <summary>
  /// Leaves numbers at 0, booleans false, strings and structs null, and all three __isset flags
  /// false.
  /// </summary>
  public TINVArticlePriceInfoCollItemStruct_V2() {
  }

  /// <summary>
  /// Takes only the sixteen required fields, in field-ID order. The three optional strings stay
  /// unset, so their flags remain false until they are assigned separately.
  /// </summary>
  public TINVArticlePriceInfoCollItemStruct_V2(double flxCalculatedPrice, double flxCalculatedPriceInclVat, double flxDiscount, double flxGrossPrice, double flxGrossPriceInclVat, bool flxIsCalculated, double flxMinimumOrderQuantity, bool flxMultiply, int flxPromoDurationLeft, double flxPromoMaxQuantity, double flxPromoPrice, double flxPromoPriceInclVat, double flxScrapValue, double flxScrapValueInclVat, TARTARTICStruct_V1 flxTARTARTICStruct_V1, TGLBReturnStruct flxTGLBReturn) : this() {
    this.FlxCalculatedPrice = flxCalculatedPrice;
    this.FlxCalculatedPriceInclVat = flxCalculatedPriceInclVat;
    this.FlxDiscount = flxDiscount;
    this.FlxGrossPrice = flxGrossPrice;
    this.FlxGrossPriceInclVat = flxGrossPriceInclVat;
    this.FlxIsCalculated = flxIsCalculated;
    this.FlxMinimumOrderQuantity = flxMinimumOrderQuantity;
    this.FlxMultiply = flxMultiply;
    this.FlxPromoDurationLeft = flxPromoDurationLeft;
    this.FlxPromoMaxQuantity = flxPromoMaxQuantity;
    this.FlxPromoPrice = flxPromoPrice;
    this.FlxPromoPriceInclVat = flxPromoPriceInclVat;
    this.FlxScrapValue = flxScrapValue;
    this.FlxScrapValueInclVat = flxScrapValueInclVat;
    this.FlxTARTARTICStruct_V1 = flxTARTARTICStruct_V1;
    this.FlxTGLBReturn = flxTGLBReturn;
  }

  /// <summary>
  /// Fills this instance from the protocol. Nothing is reset first, so a property whose ID does not
  /// appear in the input keeps its earlier value.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Paired with the decrement in finally, so the depth count is restored even when a
    // required-field check or a nested Read throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // Presence of the required fields is tracked in locals rather than in __isset, so these
      // checks cover only this call's input.
      bool isset_flxCalculatedPrice = false;
      bool isset_flxCalculatedPriceInclVat = false;
      bool isset_flxDiscount = false;
      bool isset_flxGrossPrice = false;
      bool isset_flxGrossPriceInclVat = false;
      bool isset_flxIsCalculated = false;
      bool isset_flxMinimumOrderQuantity = false;
      bool isset_flxMultiply = false;
      bool isset_flxPromoDurationLeft = false;
      bool isset_flxPromoMaxQuantity = false;
      bool isset_flxPromoPrice = false;
      bool isset_flxPromoPriceInclVat = false;
      bool isset_flxScrapValue = false;
      bool isset_flxScrapValueInclVat = false;
      bool isset_flxTARTARTICStruct_V1 = false;
      bool isset_flxTGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        // The stop marker ends the field list. Fields may arrive in any order, and a repeated ID
        // simply overwrites the earlier value.
        if (field.Type == TType.Stop) { 
          break;
        }
        // Routing is by numeric ID alone. The field name on the wire is never consulted.
        switch (field.ID)
        {
          case 1:
            // A field whose wire type differs from the expected one is skipped like an unknown
            // field. For a required field the local flag then stays false, and the check after the
            // loop throws.
            if (field.Type == TType.String) {
              // Assigning through the property sets __isset.flxArticleName, so a string read from
              // the wire will be written out again by Write.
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
            if (field.Type == TType.Double) {
              FlxCalculatedPriceInclVat = iprot.ReadDouble();
              isset_flxCalculatedPriceInclVat = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Double) {
              FlxDiscount = iprot.ReadDouble();
              isset_flxDiscount = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Double) {
              FlxGrossPrice = iprot.ReadDouble();
              isset_flxGrossPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              FlxGrossPriceInclVat = iprot.ReadDouble();
              isset_flxGrossPriceInclVat = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              FlxImageUri = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.Bool) {
              FlxIsCalculated = iprot.ReadBool();
              isset_flxIsCalculated = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.Double) {
              FlxMinimumOrderQuantity = iprot.ReadDouble();
              isset_flxMinimumOrderQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.Bool) {
              FlxMultiply = iprot.ReadBool();
              isset_flxMultiply = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              FlxPromoCode = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.I32) {
              FlxPromoDurationLeft = iprot.ReadI32();
              isset_flxPromoDurationLeft = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.Double) {
              FlxPromoMaxQuantity = iprot.ReadDouble();
              isset_flxPromoMaxQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.Double) {
              FlxPromoPrice = iprot.ReadDouble();
              isset_flxPromoPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.Double) {
              FlxPromoPriceInclVat = iprot.ReadDouble();
              isset_flxPromoPriceInclVat = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Double) {
              FlxScrapValue = iprot.ReadDouble();
              isset_flxScrapValue = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.Double) {
              FlxScrapValueInclVat = iprot.ReadDouble();
              isset_flxScrapValueInclVat = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.Struct) {
              // A new nested instance is created before reading, so the nested Read fills fresh
              // state instead of merging into a previous value.
              FlxTARTARTICStruct_V1 = new TARTARTICStruct_V1();
              FlxTARTARTICStruct_V1.Read(iprot);
              isset_flxTARTARTICStruct_V1 = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.Struct) {
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_flxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped according to their wire type, so input carrying extra fields
          // still parses.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        // Runs after every handled or skipped field, which leaves the protocol positioned at the
        // next field header.
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // These checks run only after ReadStructEnd, so the whole struct is consumed before a
      // missing field raises INVALID_DATA. For example, input that has every field except ID 9
      // reaches the flxMinimumOrderQuantity check and throws there.
      if (!isset_flxCalculatedPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxCalculatedPriceInclVat)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxDiscount)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxGrossPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxGrossPriceInclVat)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxIsCalculated)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxMinimumOrderQuantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxMultiply)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxPromoDurationLeft)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxPromoMaxQuantity)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxPromoPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxPromoPriceInclVat)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxScrapValue)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxScrapValueInclVat)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxTARTARTICStruct_V1)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxTGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Writes the fields in ascending ID order followed by a stop marker. One TField instance is
  /// reused, with its name, type and ID overwritten before each field.
  /// </summary>
  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TINVArticlePriceInfoCollItemStruct_V2");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // The optional string is written only when it is non-null and flagged. For example, a
      // constructed instance with no FlxArticleName assigned goes straight to field 2.
      if (FlxArticleName != null && __isset.flxArticleName) {
        field.Name = "flxArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxArticleName);
        oprot.WriteFieldEnd();
      }
      // Required doubles are written unconditionally, so an unassigned one goes out as 0 and the
      // reader cannot tell it from a real zero.
      field.Name = "flxCalculatedPrice";
      field.Type = TType.Double;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxCalculatedPrice);
      oprot.WriteFieldEnd();
      field.Name = "flxCalculatedPriceInclVat";
      field.Type = TType.Double;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxCalculatedPriceInclVat);
      oprot.WriteFieldEnd();
      field.Name = "flxDiscount";
      field.Type = TType.Double;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxDiscount);
      oprot.WriteFieldEnd();
      field.Name = "flxGrossPrice";
      field.Type = TType.Double;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxGrossPrice);
      oprot.WriteFieldEnd();
      field.Name = "flxGrossPriceInclVat";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxGrossPriceInclVat);
      oprot.WriteFieldEnd();
      if (FlxImageUri != null && __isset.flxImageUri) {
        field.Name = "flxImageUri";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxImageUri);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxIsCalculated";
      field.Type = TType.Bool;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxIsCalculated);
      oprot.WriteFieldEnd();
      field.Name = "flxMinimumOrderQuantity";
      field.Type = TType.Double;
      field.ID = 9;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxMinimumOrderQuantity);
      oprot.WriteFieldEnd();
      field.Name = "flxMultiply";
      field.Type = TType.Bool;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxMultiply);
      oprot.WriteFieldEnd();
      if (FlxPromoCode != null && __isset.flxPromoCode) {
        field.Name = "flxPromoCode";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxPromoCode);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxPromoDurationLeft";
      field.Type = TType.I32;
      field.ID = 12;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(FlxPromoDurationLeft);
      oprot.WriteFieldEnd();
      field.Name = "flxPromoMaxQuantity";
      field.Type = TType.Double;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxPromoMaxQuantity);
      oprot.WriteFieldEnd();
      field.Name = "flxPromoPrice";
      field.Type = TType.Double;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxPromoPrice);
      oprot.WriteFieldEnd();
      field.Name = "flxPromoPriceInclVat";
      field.Type = TType.Double;
      field.ID = 15;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxPromoPriceInclVat);
      oprot.WriteFieldEnd();
      field.Name = "flxScrapValue";
      field.Type = TType.Double;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxScrapValue);
      oprot.WriteFieldEnd();
      field.Name = "flxScrapValueInclVat";
      field.Type = TType.Double;
      field.ID = 17;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxScrapValueInclVat);
      oprot.WriteFieldEnd();
      field.Name = "flxTARTARTICStruct_V1";
      field.Type = TType.Struct;
      field.ID = 18;
      oprot.WriteFieldBegin(field);
      FlxTARTARTICStruct_V1.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The stop marker is what ends the field loop in Read on the receiving side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line dump using the same inclusion rule as Write for the three strings. It prints
  /// &lt;null&gt; for missing nested structs instead of calling their ToString.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TINVArticlePriceInfoCollItemStruct_V2(");
    // __first matters only for FlxArticleName. If that field is omitted, FlxCalculatedPrice opens
    // the list with no leading separator, and every later field appends its own ", " prefix.
    bool __first = true;
    if (FlxArticleName != null && __isset.flxArticleName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxArticleName: ");
      __sb.Append(FlxArticleName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxCalculatedPrice: ");
    // StringBuilder.Append(double) formats with the current culture, so the decimal separator in
    // this text can differ between machines.
    __sb.Append(FlxCalculatedPrice);
    __sb.Append(", FlxCalculatedPriceInclVat: ");
    __sb.Append(FlxCalculatedPriceInclVat);
    __sb.Append(", FlxDiscount: ");
    __sb.Append(FlxDiscount);
    __sb.Append(", FlxGrossPrice: ");
    __sb.Append(FlxGrossPrice);
    __sb.Append(", FlxGrossPriceInclVat: ");
    __sb.Append(FlxGrossPriceInclVat);
    if (FlxImageUri != null && __isset.flxImageUri) {
      __sb.Append(", FlxImageUri: ");
      __sb.Append(FlxImageUri);
    }
    __sb.Append(", FlxIsCalculated: ");
    __sb.Append(FlxIsCalculated);
    __sb.Append(", FlxMinimumOrderQuantity: ");
    __sb.Append(FlxMinimumOrderQuantity);
    __sb.Append(", FlxMultiply: ");
    __sb.Append(FlxMultiply);
    if (FlxPromoCode != null && __isset.flxPromoCode) {
      __sb.Append(", FlxPromoCode: ");
      __sb.Append(FlxPromoCode);
    }
    __sb.Append(", FlxPromoDurationLeft: ");
    __sb.Append(FlxPromoDurationLeft);
    __sb.Append(", FlxPromoMaxQuantity: ");
    __sb.Append(FlxPromoMaxQuantity);
    __sb.Append(", FlxPromoPrice: ");
    __sb.Append(FlxPromoPrice);
    __sb.Append(", FlxPromoPriceInclVat: ");
    __sb.Append(FlxPromoPriceInclVat);
    __sb.Append(", FlxScrapValue: ");
    __sb.Append(FlxScrapValue);
    __sb.Append(", FlxScrapValueInclVat: ");
    __sb.Append(FlxScrapValueInclVat);
    __sb.Append(", FlxTARTARTICStruct_V1: ");
    __sb.Append(FlxTARTARTICStruct_V1== null ? "<null>" : FlxTARTARTICStruct_V1.ToString());
    __sb.Append(", FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
