/*
 * Holds the parameters of a customer price-list request and converts them to and from a Thrift
 * protocol stream. One optional brand string is tracked through an __isset flag that its setter
 * raises. The other six members are required: Read throws INVALID_DATA after consuming the struct
 * if any is missing. Write emits fields in ID order 1 to 7, including the brand only when it is
 * non-null and flagged.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TINVCustomerPricelistParamStruct : TBase
{
  /// <summary>
  /// Backing field for the only optional member, written solely through FlxBrand so its presence
  /// flag stays in step.
  /// </summary>
  private string _flxBrand;

  [global::System.Serializable]
  public struct Isset {
    public bool flxBrand;
  }

  /// <summary>
  /// The setter flags the brand present even for null. Write and ToString also test for null, so a
  /// null brand is never emitted.
  /// </summary>
  public string FlxBrand
  {
    get
    {
      return _flxBrand;
    }
    set
    {
      __isset.flxBrand = true;
      this._flxBrand = value;
    }
  }

  /// <summary>
  /// Required values with no presence tracking; Write always sends them, so unassigned ones go out
  /// as 0 or false.
  /// </summary>
  public long FlxCustomerId { get; set; }

  public long FlxCategoryId { get; set; }

  public long FlxINVPRGRP00_ID { get; set; }

  public bool FlxCustomerSpecificPricelist { get; set; }

  public bool FlxBrandAllowed { get; set; }

  /// <summary>
  /// Required nested struct. Write calls its Write method directly, so it must be non-null before
  /// serializing.
  /// </summary>
  public TGLBReturnStruct FlxTGLBReturn { get; set; }


  public Isset __isset;

  public TINVCustomerPricelistParamStruct() {
  }

  /// <summary>
  /// Sets the six required members only; FlxBrand stays unflagged and is omitted by Write until
  /// assigned.
  /// </summary>
  public TINVCustomerPricelistParamStruct(long flxCustomerId, long flxCategoryId, long flxINVPRGRP00_ID, bool flxCustomerSpecificPricelist, bool flxBrandAllowed, TGLBReturnStruct flxTGLBReturn) : this() {
    this.FlxCustomerId = flxCustomerId;
    this.FlxCategoryId = flxCategoryId;
    this.FlxINVPRGRP00_ID = flxINVPRGRP00_ID;
    this.FlxCustomerSpecificPricelist = flxCustomerSpecificPricelist;
    this.FlxBrandAllowed = flxBrandAllowed;
    this.FlxTGLBReturn = flxTGLBReturn;
  }

  /// <summary>
  /// Reads by field ID until Stop. Members absent from the input keep their current values, and a
  /// repeated ID leaves the last value read.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_flxCustomerId = false;
      bool isset_flxCategoryId = false;
      bool isset_flxINVPRGRP00_ID = false;
      bool isset_flxCustomerSpecificPricelist = false;
      bool isset_flxBrandAllowed = false;
      bool isset_flxTGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // A known ID with an unexpected wire type is skipped, which leaves a required tracker
        // false and triggers the exception after the loop.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              FlxBrand = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.I64) {
              FlxCustomerId = iprot.ReadI64();
              isset_flxCustomerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.I64) {
              FlxCategoryId = iprot.ReadI64();
              isset_flxCategoryId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I64) {
              FlxINVPRGRP00_ID = iprot.ReadI64();
              isset_flxINVPRGRP00_ID = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Bool) {
              FlxCustomerSpecificPricelist = iprot.ReadBool();
              isset_flxCustomerSpecificPricelist = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Bool) {
              FlxBrandAllowed = iprot.ReadBool();
              isset_flxBrandAllowed = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Struct) {
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_flxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped so that input carrying extra fields still parses.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // These checks follow ReadStructEnd, so the whole struct is consumed before INVALID_DATA is
      // raised. Example: input lacking field 6 fails at the brand-allowed check.
      if (!isset_flxCustomerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxCategoryId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxINVPRGRP00_ID)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxCustomerSpecificPricelist)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxBrandAllowed)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxTGLBReturn)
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
      TStruct struc = new TStruct("TINVCustomerPricelistParamStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // The brand is written only when non-null and flagged; the required fields after it are
      // written unconditionally.
      if (FlxBrand != null && __isset.flxBrand) {
        field.Name = "flxBrand";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxBrand);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxCustomerId";
      field.Type = TType.I64;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlxCustomerId);
      oprot.WriteFieldEnd();
      field.Name = "flxCategoryId";
      field.Type = TType.I64;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlxCategoryId);
      oprot.WriteFieldEnd();
      field.Name = "flxINVPRGRP00_ID";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlxINVPRGRP00_ID);
      oprot.WriteFieldEnd();
      field.Name = "flxCustomerSpecificPricelist";
      field.Type = TType.Bool;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxCustomerSpecificPricelist);
      oprot.WriteFieldEnd();
      field.Name = "flxBrandAllowed";
      field.Type = TType.Bool;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(FlxBrandAllowed);
      oprot.WriteFieldEnd();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      // No null check: a null FlxTGLBReturn fails here.
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Shows the brand only when non-null and flagged, then always lists the required members; a null
  /// nested struct prints as "&lt;null&gt;".
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TINVCustomerPricelistParamStruct(");
    bool __first = true;
    if (FlxBrand != null && __isset.flxBrand) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxBrand: ");
      __sb.Append(FlxBrand);
    }
    // Adds a comma only if the brand was printed, so the text never starts with a separator.
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxCustomerId: ");
    __sb.Append(FlxCustomerId);
    __sb.Append(", FlxCategoryId: ");
    __sb.Append(FlxCategoryId);
    __sb.Append(", FlxINVPRGRP00_ID: ");
    __sb.Append(FlxINVPRGRP00_ID);
    __sb.Append(", FlxCustomerSpecificPricelist: ");
    __sb.Append(FlxCustomerSpecificPricelist);
    __sb.Append(", FlxBrandAllowed: ");
    __sb.Append(FlxBrandAllowed);
    __sb.Append(", FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
