/*
 * Holds one order record and converts it to and from the Thrift wire format through a TProtocol.
 * Read takes incoming fields in whatever order they arrive and matches each by numeric ID and wire
 * type. It skips unknown or mistyped fields, then rejects the record if any of the twelve
 * non-string fields never arrived. Write emits fields in ID order from 1 to 22, always including
 * the numeric fields and the nested return struct, and each of the ten string fields only when its
 * Isset flag is on and its value is non-null. ToString applies the same presence rule, so the
 * Isset flags set by the string setters are the state that links all three.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Implements TBase through the Read and Write methods below, so an instance can be nested inside
/// other Thrift structs or sent as a call argument.
/// </summary>
[Serializable]
public class TORDORDERStruct : TBase
{
  /// <summary>
  /// Backing fields for the ten string properties. Each one is written only through a setter that
  /// first raises the matching Isset flag, so the flag means "assigned at least once", even if the
  /// value assigned was null.
  /// </summary>
  private string _fldTag;
  private string _fldCustRELPointerTable;
  private string _fldCustRELPointerCd;
  private string _fldDelvRELPointerTable;
  private string _fldDelvRELPointerCd;
  private string _fldSupplRELPointerTable;
  private string _fldSupplRELPointerCd;
  private string _fldCurrencyCd;
  private string _fldRemark;
  private string _fldDummy87;

  /// <summary>
  /// The numeric properties are plain auto-properties with no presence flag. Write always sends
  /// them, including a default of 0, and Read throws if any of them is absent from the input.
  /// </summary>
  public long FldCategoryId { get; set; }

  public long FldOrderId { get; set; }

  public long FldOriginalOrderId { get; set; }

  public long FldUniqueId { get; set; }

  /// <summary>
  /// Assigning null here still sets the flag to true. Write and ToString test both the flag and the
  /// value, so a null tag is left out either way.
  /// </summary>
  public string FldTag
  {
    get
    {
      return _fldTag;
    }
    set
    {
      __isset.fldTag = true;
      this._fldTag = value;
    }
  }

  public long FldTBL_ORDSTATE { get; set; }

  /// <summary>
  /// Carried on the wire as a Thrift double (field 7), not as an integer like the other numeric
  /// fields.
  /// </summary>
  public double FldCreatedDt { get; set; }

  public string FldCustRELPointerTable
  {
    get
    {
      return _fldCustRELPointerTable;
    }
    set
    {
      __isset.fldCustRELPointerTable = true;
      this._fldCustRELPointerTable = value;
    }
  }

  public string FldCustRELPointerCd
  {
    get
    {
      return _fldCustRELPointerCd;
    }
    set
    {
      __isset.fldCustRELPointerCd = true;
      this._fldCustRELPointerCd = value;
    }
  }

  public long FldCustRELPointerId { get; set; }

  public string FldDelvRELPointerTable
  {
    get
    {
      return _fldDelvRELPointerTable;
    }
    set
    {
      __isset.fldDelvRELPointerTable = true;
      this._fldDelvRELPointerTable = value;
    }
  }

  public string FldDelvRELPointerCd
  {
    get
    {
      return _fldDelvRELPointerCd;
    }
    set
    {
      __isset.fldDelvRELPointerCd = true;
      this._fldDelvRELPointerCd = value;
    }
  }

  public long FldDelvRELPointerId { get; set; }

  public string FldSupplRELPointerTable
  {
    get
    {
      return _fldSupplRELPointerTable;
    }
    set
    {
      __isset.fldSupplRELPointerTable = true;
      this._fldSupplRELPointerTable = value;
    }
  }

  public string FldSupplRELPointerCd
  {
    get
    {
      return _fldSupplRELPointerCd;
    }
    set
    {
      __isset.fldSupplRELPointerCd = true;
      this._fldSupplRELPointerCd = value;
    }
  }

  public long FldSupplRELPointerId { get; set; }

  public string FldCurrencyCd
  {
    get
    {
      return _fldCurrencyCd;
    }
    set
    {
      __isset.fldCurrencyCd = true;
      this._fldCurrencyCd = value;
    }
  }

  public string FldRemark
  {
    get
    {
      return _fldRemark;
    }
    set
    {
      __isset.fldRemark = true;
      this._fldRemark = value;
    }
  }

  public long FldExternalOrderId { get; set; }

  /// <summary>
  /// Carried on the wire as a 16-bit integer (field 20). It is the only I16 field in the record.
  /// </summary>
  public short FldFlagSet1 { get; set; }

  public string FldDummy87
  {
    get
    {
      return _fldDummy87;
    }
    set
    {
      __isset.fldDummy87 = true;
      this._fldDummy87 = value;
    }
  }

  /// <summary>
  /// Required nested struct, field 22. Write calls its Write method without a null check, so it
  /// must be assigned before serializing. ToString, by contrast, tolerates null.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Public value-type field, so callers can read or clear flags directly. Nothing in this class
  /// resets a flag to false. Clearing one by hand hides that string from Write and ToString without
  /// changing the stored value.
  /// </summary>
  public Isset __isset;
  /// <summary>
  /// One flag per optional string field, named after the field. Numeric fields have no entry here
  /// because they are always serialized.
  /// </summary>
  [Serializable]
  public struct Isset {
    public bool fldTag;
    public bool fldCustRELPointerTable;
    public bool fldCustRELPointerCd;
    public bool fldDelvRELPointerTable;
    public bool fldDelvRELPointerCd;
    public bool fldSupplRELPointerTable;
    public bool fldSupplRELPointerCd;
    public bool fldCurrencyCd;
    public bool fldRemark;
    public bool fldDummy87;
  }

  /// <summary>
  /// Leaves all strings null, all Isset flags false, all numbers 0 and TGLBReturn null. Such an
  /// instance cannot be written until TGLBReturn is set.
  /// </summary>
  public TORDORDERStruct() {
  }

  /// <summary>
  /// Takes exactly the twelve values Read requires and none of the strings, so every Isset flag
  /// stays false after this constructor runs.
  /// </summary>
  public TORDORDERStruct(long fldCategoryId, long fldOrderId, long fldOriginalOrderId, long fldUniqueId, long fldTBL_ORDSTATE, double fldCreatedDt, long fldCustRELPointerId, long fldDelvRELPointerId, long fldSupplRELPointerId, long fldExternalOrderId, short fldFlagSet1, TGLBReturnStruct TGLBReturn) : this() {
    this.FldCategoryId = fldCategoryId;
    this.FldOrderId = fldOrderId;
    this.FldOriginalOrderId = fldOriginalOrderId;
    this.FldUniqueId = fldUniqueId;
    this.FldTBL_ORDSTATE = fldTBL_ORDSTATE;
    this.FldCreatedDt = fldCreatedDt;
    this.FldCustRELPointerId = fldCustRELPointerId;
    this.FldDelvRELPointerId = fldDelvRELPointerId;
    this.FldSupplRELPointerId = fldSupplRELPointerId;
    this.FldExternalOrderId = fldExternalOrderId;
    this.FldFlagSet1 = fldFlagSet1;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Fills this instance from the protocol. Properties are overwritten as each field arrives, so if
  /// the required-field checks later throw, the object is left partly updated.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Paired with the decrement in the finally block, so the protocol's depth counter stays
    // balanced even when reading throws. The nested TGLBReturn.Read call at field 22 raises the
    // depth again while it runs.
    iprot.IncrementRecursionDepth();
    try
    {
      // Local presence markers for the required fields. They are kept separately from __isset
      // because the numeric properties have no flags of their own.
      bool isset_fldCategoryId = false;
      bool isset_fldOrderId = false;
      bool isset_fldOriginalOrderId = false;
      bool isset_fldUniqueId = false;
      bool isset_fldTBL_ORDSTATE = false;
      bool isset_fldCreatedDt = false;
      bool isset_fldCustRELPointerId = false;
      bool isset_fldDelvRELPointerId = false;
      bool isset_fldSupplRELPointerId = false;
      bool isset_fldExternalOrderId = false;
      bool isset_fldFlagSet1 = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      // Loops until the protocol reports a Stop field, which is the end marker written by the
      // sender's WriteFieldStop.
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // Dispatches on the field ID, not the name. If the same ID arrives twice, the later value
        // overwrites the earlier one.
        switch (field.ID)
        {
          case 1:
            // A matching ID with the wrong wire type is skipped, not treated as an error. Because
            // the presence marker is then never set, a required field sent with the wrong type
            // still makes Read throw at the end.
            if (field.Type == TType.I64) {
              FldCategoryId = iprot.ReadI64();
              isset_fldCategoryId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.I64) {
              FldOrderId = iprot.ReadI64();
              isset_fldOrderId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.I64) {
              FldOriginalOrderId = iprot.ReadI64();
              isset_fldOriginalOrderId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I64) {
              FldUniqueId = iprot.ReadI64();
              isset_fldUniqueId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            // String fields are assigned through their properties, which raises the __isset flag.
            // There is no local marker, so a missing string is accepted and keeps whatever value
            // this instance already held.
            if (field.Type == TType.String) {
              FldTag = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.I64) {
              FldTBL_ORDSTATE = iprot.ReadI64();
              isset_fldTBL_ORDSTATE = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Double) {
              FldCreatedDt = iprot.ReadDouble();
              isset_fldCreatedDt = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              FldCustRELPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              FldCustRELPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.I64) {
              FldCustRELPointerId = iprot.ReadI64();
              isset_fldCustRELPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              FldDelvRELPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              FldDelvRELPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.I64) {
              FldDelvRELPointerId = iprot.ReadI64();
              isset_fldDelvRELPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.String) {
              FldSupplRELPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.String) {
              FldSupplRELPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.I64) {
              FldSupplRELPointerId = iprot.ReadI64();
              isset_fldSupplRELPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.String) {
              FldCurrencyCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.String) {
              FldRemark = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.I64) {
              FldExternalOrderId = iprot.ReadI64();
              isset_fldExternalOrderId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 20:
            if (field.Type == TType.I16) {
              FldFlagSet1 = iprot.ReadI16();
              isset_fldFlagSet1 = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 21:
            if (field.Type == TType.String) {
              FldDummy87 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 22:
            if (field.Type == TType.Struct) {
              // A fresh nested instance replaces any earlier one before it reads its own fields.
              // This ensures nothing from a previous TGLBReturn value carries over into the new
              // one.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped so that a sender with extra fields can still be decoded. For
          // example, an ID 23 of any type is consumed and ignored.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }

        // Called after every field, including skipped ones, to keep the protocol's field framing
        // in step.
        iprot.ReadFieldEnd();
      }

      // The whole struct, up to its Stop marker, is consumed before any required check runs, so
      // the stream is left positioned after this struct even when an exception follows.
      iprot.ReadStructEnd();
      // Each of the twelve required fields is checked in ID order. For example, input carrying IDs
      // 1 through 21 but no 22 passes the first eleven checks and then throws INVALID_DATA for
      // TGLBReturn.
      if (!isset_fldCategoryId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOrderId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOriginalOrderId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldUniqueId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldTBL_ORDSTATE)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldCreatedDt)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldCustRELPointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldDelvRELPointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldSupplRELPointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldExternalOrderId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet1)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      // Runs on success and on any exception from reading or from the checks above.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Serializes this instance as a Thrift struct. The fields go out in ascending ID order, although
  /// Read does not depend on that order.
  /// </summary>
  public void Write(TProtocol oprot) {
    // Mirrors Read: depth is raised here and restored in the finally block.
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TORDORDERStruct");
      oprot.WriteStructBegin(struc);
      // A single TField object is reused for every field. Name, Type and ID are all reset before
      // each WriteFieldBegin, so a field cannot inherit values from the previous one.
      TField field = new TField();
      // Required numeric fields are written unconditionally. An unset value goes out as 0, and a
      // reader will accept it as present.
      field.Name = "fldCategoryId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldCategoryId);
      oprot.WriteFieldEnd();
      field.Name = "fldOrderId";
      field.Type = TType.I64;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldOrderId);
      oprot.WriteFieldEnd();
      field.Name = "fldOriginalOrderId";
      field.Type = TType.I64;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldOriginalOrderId);
      oprot.WriteFieldEnd();
      field.Name = "fldUniqueId";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldUniqueId);
      oprot.WriteFieldEnd();
      // A string is sent only when its flag is on and its value is non-null. If FldTag was set to
      // null, the flag is true but nothing is written, and a reader then leaves its own FldTag
      // unchanged.
      if (FldTag != null && __isset.fldTag) {
        field.Name = "fldTag";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldTag);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldTBL_ORDSTATE";
      field.Type = TType.I64;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldTBL_ORDSTATE);
      oprot.WriteFieldEnd();
      field.Name = "fldCreatedDt";
      // Field 7 is written as Double, matching the type check Read applies to this ID.
      field.Type = TType.Double;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldCreatedDt);
      oprot.WriteFieldEnd();
      if (FldCustRELPointerTable != null && __isset.fldCustRELPointerTable) {
        field.Name = "fldCustRELPointerTable";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCustRELPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldCustRELPointerCd != null && __isset.fldCustRELPointerCd) {
        field.Name = "fldCustRELPointerCd";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCustRELPointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldCustRELPointerId";
      field.Type = TType.I64;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldCustRELPointerId);
      oprot.WriteFieldEnd();
      if (FldDelvRELPointerTable != null && __isset.fldDelvRELPointerTable) {
        field.Name = "fldDelvRELPointerTable";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDelvRELPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldDelvRELPointerCd != null && __isset.fldDelvRELPointerCd) {
        field.Name = "fldDelvRELPointerCd";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDelvRELPointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldDelvRELPointerId";
      field.Type = TType.I64;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldDelvRELPointerId);
      oprot.WriteFieldEnd();
      if (FldSupplRELPointerTable != null && __isset.fldSupplRELPointerTable) {
        field.Name = "fldSupplRELPointerTable";
        field.Type = TType.String;
        field.ID = 14;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldSupplRELPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldSupplRELPointerCd != null && __isset.fldSupplRELPointerCd) {
        field.Name = "fldSupplRELPointerCd";
        field.Type = TType.String;
        field.ID = 15;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldSupplRELPointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldSupplRELPointerId";
      field.Type = TType.I64;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldSupplRELPointerId);
      oprot.WriteFieldEnd();
      if (FldCurrencyCd != null && __isset.fldCurrencyCd) {
        field.Name = "fldCurrencyCd";
        field.Type = TType.String;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCurrencyCd);
        oprot.WriteFieldEnd();
      }
      if (FldRemark != null && __isset.fldRemark) {
        field.Name = "fldRemark";
        field.Type = TType.String;
        field.ID = 18;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldRemark);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldExternalOrderId";
      field.Type = TType.I64;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldExternalOrderId);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet1";
      // Field 20 is written as I16, matching the type Read expects for this ID.
      field.Type = TType.I16;
      field.ID = 20;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet1);
      oprot.WriteFieldEnd();
      if (FldDummy87 != null && __isset.fldDummy87) {
        field.Name = "fldDummy87";
        field.Type = TType.String;
        field.ID = 21;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy87);
        oprot.WriteFieldEnd();
      }
      // Always written, with no presence or null check. A null TGLBReturn makes the call on the
      // next lines fail after the earlier fields have already been written to the protocol.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 22;
      oprot.WriteFieldBegin(field);
      // The nested struct writes its own begin, fields, Stop marker and end inside this field's
      // framing.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker ends the field list. Read's loop depends on it to know where this struct
      // finishes.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      // Restores the depth counter raised at the start, even if a nested write throws.
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line text form for display. Numeric fields always appear, while strings appear
  /// under the same flag-and-non-null rule that Write uses.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TORDORDERStruct(");
    __sb.Append(", FldCategoryId: ");
    __sb.Append(FldCategoryId);
    __sb.Append(", FldOrderId: ");
    __sb.Append(FldOrderId);
    __sb.Append(", FldOriginalOrderId: ");
    __sb.Append(FldOriginalOrderId);
    __sb.Append(", FldUniqueId: ");
    __sb.Append(FldUniqueId);
    // Same presence test as in Write, so the text shows the same optional fields that would be
    // serialized.
    if (FldTag != null && __isset.fldTag) {
      __sb.Append(", FldTag: ");
      __sb.Append(FldTag);
    }
    __sb.Append(", FldTBL_ORDSTATE: ");
    __sb.Append(FldTBL_ORDSTATE);
    __sb.Append(", FldCreatedDt: ");
    // StringBuilder.Append(double) formats with the current culture, so the decimal separator in
    // this text can differ between machines.
    __sb.Append(FldCreatedDt);
    if (FldCustRELPointerTable != null && __isset.fldCustRELPointerTable) {
      __sb.Append(", FldCustRELPointerTable: ");
      __sb.Append(FldCustRELPointerTable);
    }
    if (FldCustRELPointerCd != null && __isset.fldCustRELPointerCd) {
      __sb.Append(", FldCustRELPointerCd: ");
      __sb.Append(FldCustRELPointerCd);
    }
    __sb.Append(", FldCustRELPointerId: ");
    __sb.Append(FldCustRELPointerId);
    if (FldDelvRELPointerTable != null && __isset.fldDelvRELPointerTable) {
      __sb.Append(", FldDelvRELPointerTable: ");
      __sb.Append(FldDelvRELPointerTable);
    }
    if (FldDelvRELPointerCd != null && __isset.fldDelvRELPointerCd) {
      __sb.Append(", FldDelvRELPointerCd: ");
      __sb.Append(FldDelvRELPointerCd);
    }
    __sb.Append(", FldDelvRELPointerId: ");
    __sb.Append(FldDelvRELPointerId);
    if (FldSupplRELPointerTable != null && __isset.fldSupplRELPointerTable) {
      __sb.Append(", FldSupplRELPointerTable: ");
      __sb.Append(FldSupplRELPointerTable);
    }
    if (FldSupplRELPointerCd != null && __isset.fldSupplRELPointerCd) {
      __sb.Append(", FldSupplRELPointerCd: ");
      __sb.Append(FldSupplRELPointerCd);
    }
    __sb.Append(", FldSupplRELPointerId: ");
    __sb.Append(FldSupplRELPointerId);
    if (FldCurrencyCd != null && __isset.fldCurrencyCd) {
      __sb.Append(", FldCurrencyCd: ");
      __sb.Append(FldCurrencyCd);
    }
    if (FldRemark != null && __isset.fldRemark) {
      __sb.Append(", FldRemark: ");
      __sb.Append(FldRemark);
    }
    __sb.Append(", FldExternalOrderId: ");
    __sb.Append(FldExternalOrderId);
    __sb.Append(", FldFlagSet1: ");
    __sb.Append(FldFlagSet1);
    if (FldDummy87 != null && __isset.fldDummy87) {
      __sb.Append(", FldDummy87: ");
      __sb.Append(FldDummy87);
    }
    __sb.Append(", TGLBReturn: ");
    // Unlike Write, a null nested struct is tolerated here and shown as "<null>".
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
