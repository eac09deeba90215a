/*
 * Holds a price-information record for an article and converts it to and from a Thrift protocol
 * stream. Read takes fields by numeric ID until a Stop marker, skips unknown or mistyped fields,
 * and throws INVALID_DATA once the struct is consumed if any of the sixteen required fields never
 * arrived. Write emits fields in ID order 1 to 20. It always writes the required fields, and
 * writes the three optional strings and the alternatives list only when they are non-null and
 * flagged in __isset. Property setters, Read and Write share that __isset state, and ToString uses
 * the same optional-field test to decide what to show.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Marks the class for .NET runtime serialization; the nested Isset struct carries the same
/// attribute so its flags can be serialized with the object.
/// </summary>
[Serializable]
public class TINVArticlePriceInfoStruct_V2 : TBase
{
  /// <summary>
  /// Backing fields for the optional members; each is reached only through a property whose setter
  /// also raises the matching __isset flag.
  /// </summary>
  private string _flxArticleName;
  private string _flxImageUri;
  private string _flxPromoCode;
  private List<TINVArticlePriceInfoCollItemStruct_V2> _flxTINVArticlePriceInfoAlternativesStructColl;

  /// <summary>
  /// One presence flag per optional member. Write and ToString check these flags alongside a null
  /// test, and the required value-typed members have no flag here.
  /// </summary>
  [global::System.Serializable]
  public struct Isset {
    public bool flxArticleName;
    public bool flxImageUri;
    public bool flxPromoCode;
    public bool flxTINVArticlePriceInfoAlternativesStructColl;
  }

  /// <summary>
  /// Assigning through the setter marks the field present even when the value is null. Write and
  /// ToString still skip it in that case because they also test for null.
  /// </summary>
  public string FlxArticleName
  {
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
  /// Required members are plain auto-properties with no presence tracking: Write always emits them,
  /// so an unassigned one goes out as its default, such as 0.0 or false.
  /// </summary>
  public double FlxCalculatedPrice { get; set; }

  public double FlxCalculatedPriceInclVat { get; set; }

  public double FlxDiscount { get; set; }

  public double FlxGrossPrice { get; set; }

  public double FlxGrossPriceInclVat { get; set; }

  public string FlxImageUri
  {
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

  public string FlxPromoCode
  {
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
  /// Required nested structs. Write calls their Write method directly, so both must be non-null
  /// before serializing.
  /// </summary>
  public TARTARTICStruct_V1 FlxTARTARTICStruct_V1 { get; set; }

  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  /// <summary>
  /// Optional alternatives list, serialized as field 20 only when non-null and flagged.
  /// </summary>
  public List<TINVArticlePriceInfoCollItemStruct_V2> FlxTINVArticlePriceInfoAlternativesStructColl
  {
    get
    {
      return _flxTINVArticlePriceInfoAlternativesStructColl;
    }
    set
    {
      __isset.flxTINVArticlePriceInfoAlternativesStructColl = true;
      this._flxTINVArticlePriceInfoAlternativesStructColl = value;
    }
  }


  /// <summary>
  /// Public value-type field, so every flag starts false on a new instance and callers can clear a
  /// flag directly without going through a setter.
  /// </summary>
  public Isset __isset;

  /// <summary>
  /// Leaves every member at its default and every __isset flag false; Read or the setters must fill
  /// the required members before Write is used.
  /// </summary>
  public TINVArticlePriceInfoStruct_V2() {
  }

  /// <summary>
  /// Sets only the sixteen required members. The optional strings and the list stay null and
  /// unflagged, so Write omits them until they are assigned.
  /// </summary>
  public TINVArticlePriceInfoStruct_V2(double flxCalculatedPrice, double flxCalculatedPriceInclVat, double flxDiscount, double flxGrossPrice, double flxGrossPriceInclVat, bool flxIsCalculated, double flxMinimumOrderQuantity, bool flxMultiply, int flxPromoDurationLeft, double flxPromoMaxQuantity, double flxPromoPrice, double flxPromoPriceInclVat, double flxScrapValue, double flxScrapValueInclVat, TARTARTICStruct_V1 flxTARTARTICStruct_V1, TGLBReturnStruct flxTGLBReturn) : this() {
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
  /// Fills this instance from the stream. Members missing from the input keep whatever values they
  /// already had, including optional flags from earlier use.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Each nested Read call raises the depth again; the protocol uses this count to bound nesting.
    // The finally block lowers it even when an exception escapes.
    iprot.IncrementRecursionDepth();
    try
    {
      // Local trackers for the required fields only; the optional ones are tracked through their
      // setters and __isset instead.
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
      // Reads field headers until the Stop marker. If an ID appears twice, the later value
      // replaces the earlier one.
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // A known ID whose wire type does not match is skipped rather than read. For a required
        // field that leaves its tracker false, so the checks after the loop throw.
        switch (field.ID)
        {
          // The optional string goes through its property, so the setter raises
          // __isset.flxArticleName as a side effect.
          case 1:
            if (field.Type == TType.String) {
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
              // Builds a fresh nested instance for each occurrence and lets it consume its own
              // bytes up to its own Stop marker.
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
          case 20:
            if (field.Type == TType.List) {
              {
                // A new list is created on each occurrence of field 20, so a repeated field
                // replaces the earlier list instead of appending to it.
                FlxTINVArticlePriceInfoAlternativesStructColl = new List<TINVArticlePriceInfoCollItemStruct_V2>();
                TList _list672 = iprot.ReadListBegin();
                // Reads exactly the element count given in the list header; each element is a full
                // nested struct read.
                for( int _i673 = 0; _i673 < _list672.Count; ++_i673)
                {
                  TINVArticlePriceInfoCollItemStruct_V2 _elem674 = new TINVArticlePriceInfoCollItemStruct_V2();
                  _elem674.Read(iprot);
                  FlxTINVArticlePriceInfoAlternativesStructColl.Add(_elem674);
                }
                iprot.ReadListEnd();
              }
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped whole, which lets input from a schema with extra fields still
          // parse.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The required checks run only after ReadStructEnd, so the stream is fully consumed before
      // any INVALID_DATA exception is thrown. Example: input without field 4 reads through Stop
      // and then fails here at the discount check.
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
      // Keeps the recursion count balanced whether Read returns or throws.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Serializes fields in ascending ID order and ends with a Stop marker, so the output matches
  /// what Read expects.
  /// </summary>
  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TINVArticlePriceInfoStruct_V2");
      oprot.WriteStructBegin(struc);
      // One TField is reused for every header; each block overwrites Name, Type and ID before
      // WriteFieldBegin.
      TField field = new TField();
      // An optional field is written only when it is both non-null and flagged. A string that was
      // never assigned, or was assigned null, is left out entirely.
      if (FlxArticleName != null && __isset.flxArticleName) {
        field.Name = "flxArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxArticleName);
        oprot.WriteFieldEnd();
      }
      // Required fields are written unconditionally, with no presence check.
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
      // No null guard here: a null nested struct fails at this call.
      FlxTARTARTICStruct_V1.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The alternatives list follows the same non-null-and-flagged rule. An empty but assigned
      // list is still written, with a count of zero.
      if (FlxTINVArticlePriceInfoAlternativesStructColl != null && __isset.flxTINVArticlePriceInfoAlternativesStructColl) {
        field.Name = "flxTINVArticlePriceInfoAlternativesStructColl";
        field.Type = TType.List;
        field.ID = 20;
        oprot.WriteFieldBegin(field);
        {
          // The list header records the element type as Struct and the element count that Read
          // later loops over.
          oprot.WriteListBegin(new TList(TType.Struct, FlxTINVArticlePriceInfoAlternativesStructColl.Count));
          foreach (TINVArticlePriceInfoCollItemStruct_V2 _iter675 in FlxTINVArticlePriceInfoAlternativesStructColl)
          {
            _iter675.Write(oprot);
          }
          oprot.WriteListEnd();
        }
        oprot.WriteFieldEnd();
      }
      // The Stop marker is what ends the field loop in Read.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line text form. Optional members appear only when non-null and flagged, while
  /// required members always appear.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TINVArticlePriceInfoStruct_V2(");
    // Only the first optional member can come before the required ones, so this flag matters just
    // for that one member.
    bool __first = true;
    if (FlxArticleName != null && __isset.flxArticleName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxArticleName: ");
      __sb.Append(FlxArticleName);
    }
    // Adds a separator only if the article name was printed. Example: with no name the text begins
    // "TINVArticlePriceInfoStruct_V2(FlxCalculatedPrice: ", and with name "A" it begins
    // "(FlxArticleName: A, FlxCalculatedPrice: ".
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxCalculatedPrice: ");
    // Doubles are appended with StringBuilder's default formatting, which follows the current
    // culture, so the decimal separator can vary.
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
    // Null nested structs print as "<null>" instead of throwing, unlike Write.
    __sb.Append(FlxTARTARTICStruct_V1== null ? "<null>" : FlxTARTARTICStruct_V1.ToString());
    __sb.Append(", FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    if (FlxTINVArticlePriceInfoAlternativesStructColl != null && __isset.flxTINVArticlePriceInfoAlternativesStructColl) {
      __sb.Append(", FlxTINVArticlePriceInfoAlternativesStructColl: ");
      // Appends the list object itself; for List<T> that yields its type name, not its elements.
      __sb.Append(FlxTINVArticlePriceInfoAlternativesStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
