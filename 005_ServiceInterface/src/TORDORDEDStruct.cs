/*
 * Defines one record type that Thrift carries over the wire: scalar, string and price fields plus
 * a nested TGLBReturnStruct. Read fills an instance from a TProtocol stream, and Write sends it
 * back out using the same field IDs 1 to 24. Eight of the value fields are doubles. Four string
 * fields are optional; each records, through its setter, whether it was assigned in the shared
 * __isset struct. Write and ToString consult that struct before emitting a string. Read refuses
 * any stream that lacks one of the twenty non-string fields.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Implementing TBase lets Thrift code read and write this record, and nest it, through Read and
/// Write alone; Serializable also allows .NET serialization of the properties' backing state,
/// including __isset.
/// </summary>
[Serializable]
public class TORDORDEDStruct : TBase
{
  /// <summary>
  /// Fields 1 to 7 (category, order, line, original order, original line, unique id and the
  /// ORDSTATE value) are required: Read throws if any one of them is absent or arrives with a
  /// different wire type.
  /// </summary>
  public long FldCategoryId { get; set; }

  public long FldOrderId { get; set; }

  public int FldOrderLine { get; set; }

  public long FldOriginalOrderId { get; set; }

  public int FldOriginalOrderLine { get; set; }

  public long FldUniqueId { get; set; }

  public long FldTBL_ORDSTATE { get; set; }

  /// <summary>
  /// Backing field for wire field 8; the property setter below is the only code here that sets
  /// __isset.fldArticleName.
  /// </summary>
  private string _fldArticleName;
  public string FldArticleName
  {
    get
    {
      return _fldArticleName;
    }
    set
    {
      // The flag is raised even when value is null, so assigning null still marks the field set;
      // Write then omits it anyway because it also tests for null.
      __isset.fldArticleName = true;
      this._fldArticleName = value;
    }
  }

  private string _fldArticleDescription;
  public string FldArticleDescription
  {
    get
    {
      return _fldArticleDescription;
    }
    set
    {
      __isset.fldArticleDescription = true;
      this._fldArticleDescription = value;
    }
  }

  /// <summary>
  /// Fields 10 to 20 are all doubles and all required by Read; a default-constructed instance holds
  /// 0.0 in each until assigned.
  /// </summary>
  public double FldQuantityOrdered { get; set; }

  public double FldQuantityDelivered { get; set; }

  public double FldQuantityInvoiced { get; set; }

  public double FldNetPrice { get; set; }

  public double FldGrossPrice { get; set; }

  public double FldCalcPrice { get; set; }

  public double FldCommittedPrice { get; set; }

  public double FldDiscount { get; set; }

  public double FldRestValue { get; set; }

  public double FldVat { get; set; }

  public double FldVatValue { get; set; }

  /// <summary>
  /// Wire field 21, sent as a 16-bit integer and required by Read.
  /// </summary>
  public short FldFlagSet1 { get; set; }

  private string _fldComment;
  public string FldComment
  {
    get
    {
      return _fldComment;
    }
    set
    {
      __isset.fldComment = true;
      this._fldComment = value;
    }
  }

  /// <summary>
  /// Wire field 23, optional like the other strings: it is written and printed only when non-null
  /// and flagged in __isset.
  /// </summary>
  private string _fldDummy100;
  public string FldDummy100
  {
    get
    {
      return _fldDummy100;
    }
    set
    {
      __isset.fldDummy100 = true;
      this._fldDummy100 = value;
    }
  }

  /// <summary>
  /// Wire field 24, a nested record that Read requires; Write calls its Write directly, so it must
  /// be non-null before this record is written.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }


  /// <summary>
  /// Tracks assignment only for the four string fields; value-type fields have no flag here and are
  /// always written, so an unassigned number goes out as 0.
  /// </summary>
  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool fldArticleName;
    public bool fldArticleDescription;
    public bool fldComment;
    public bool fldDummy100;
  }

  /// <summary>
  /// Leaves every number at 0, every string and TGLBReturn null and all __isset flags false; Read
  /// or the property setters must fill it before Write is called.
  /// </summary>
  public TORDORDEDStruct()
  {
  }

  /// <summary>
  /// Takes every required field but none of the four strings, so those stay null and unflagged and
  /// are left out by Write until set through their properties.
  /// </summary>
  public TORDORDEDStruct(long fldCategoryId, long fldOrderId, int fldOrderLine, long fldOriginalOrderId, int fldOriginalOrderLine, long fldUniqueId, long fldTBL_ORDSTATE, double fldQuantityOrdered, double fldQuantityDelivered, double fldQuantityInvoiced, double fldNetPrice, double fldGrossPrice, double fldCalcPrice, double fldCommittedPrice, double fldDiscount, double fldRestValue, double fldVat, double fldVatValue, short fldFlagSet1, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldCategoryId = fldCategoryId;
    this.FldOrderId = fldOrderId;
    this.FldOrderLine = fldOrderLine;
    this.FldOriginalOrderId = fldOriginalOrderId;
    this.FldOriginalOrderLine = fldOriginalOrderLine;
    this.FldUniqueId = fldUniqueId;
    this.FldTBL_ORDSTATE = fldTBL_ORDSTATE;
    this.FldQuantityOrdered = fldQuantityOrdered;
    this.FldQuantityDelivered = fldQuantityDelivered;
    this.FldQuantityInvoiced = fldQuantityInvoiced;
    this.FldNetPrice = fldNetPrice;
    this.FldGrossPrice = fldGrossPrice;
    this.FldCalcPrice = fldCalcPrice;
    this.FldCommittedPrice = fldCommittedPrice;
    this.FldDiscount = fldDiscount;
    this.FldRestValue = fldRestValue;
    this.FldVat = fldVat;
    this.FldVatValue = fldVatValue;
    this.FldFlagSet1 = fldFlagSet1;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Consumes one struct from iprot and assigns each recognised field as it arrives. Wire order
  /// does not matter, and a repeated ID overwrites the earlier value. Presence of required fields
  /// is checked only after the whole struct, including its Stop marker, has been read.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Counts this nesting level so the protocol can enforce its recursion limit on deeply nested
    // input; the finally block below undoes the count on every exit path.
    iprot.IncrementRecursionDepth();
    try
    {
      // Presence for the required fields is tracked in locals, not in __isset, so it reflects only
      // what this stream supplied and not earlier state of the instance.
      bool isset_fldCategoryId = false;
      bool isset_fldOrderId = false;
      bool isset_fldOrderLine = false;
      bool isset_fldOriginalOrderId = false;
      bool isset_fldOriginalOrderLine = false;
      bool isset_fldUniqueId = false;
      bool isset_fldTBL_ORDSTATE = false;
      bool isset_fldQuantityOrdered = false;
      bool isset_fldQuantityDelivered = false;
      bool isset_fldQuantityInvoiced = false;
      bool isset_fldNetPrice = false;
      bool isset_fldGrossPrice = false;
      bool isset_fldCalcPrice = false;
      bool isset_fldCommittedPrice = false;
      bool isset_fldDiscount = false;
      bool isset_fldRestValue = false;
      bool isset_fldVat = false;
      bool isset_fldVatValue = false;
      bool isset_fldFlagSet1 = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      // Each pass reads one field header; the Stop type marks the end of the struct's field list.
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // A known ID whose wire type differs from the expected one is skipped rather than
        // converted. For example, field 3 sent as I64 is skipped, leaves isset_fldOrderLine false,
        // and makes Read throw after the loop.
        switch (field.ID)
        {
          case 1:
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
            if (field.Type == TType.I32) {
              FldOrderLine = iprot.ReadI32();
              isset_fldOrderLine = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I64) {
              FldOriginalOrderId = iprot.ReadI64();
              isset_fldOriginalOrderId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I32) {
              FldOriginalOrderLine = iprot.ReadI32();
              isset_fldOriginalOrderLine = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.I64) {
              FldUniqueId = iprot.ReadI64();
              isset_fldUniqueId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.I64) {
              FldTBL_ORDSTATE = iprot.ReadI64();
              isset_fldTBL_ORDSTATE = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            // String fields have no local flag because they are optional; assigning through the
            // property raises __isset.fldArticleName as a side effect.
            if (field.Type == TType.String) {
              FldArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              FldArticleDescription = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.Double) {
              FldQuantityOrdered = iprot.ReadDouble();
              isset_fldQuantityOrdered = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.Double) {
              FldQuantityDelivered = iprot.ReadDouble();
              isset_fldQuantityDelivered = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.Double) {
              FldQuantityInvoiced = iprot.ReadDouble();
              isset_fldQuantityInvoiced = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.Double) {
              FldNetPrice = iprot.ReadDouble();
              isset_fldNetPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.Double) {
              FldGrossPrice = iprot.ReadDouble();
              isset_fldGrossPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.Double) {
              FldCalcPrice = iprot.ReadDouble();
              isset_fldCalcPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Double) {
              FldCommittedPrice = iprot.ReadDouble();
              isset_fldCommittedPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.Double) {
              FldDiscount = iprot.ReadDouble();
              isset_fldDiscount = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.Double) {
              FldRestValue = iprot.ReadDouble();
              isset_fldRestValue = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.Double) {
              FldVat = iprot.ReadDouble();
              isset_fldVat = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 20:
            if (field.Type == TType.Double) {
              FldVatValue = iprot.ReadDouble();
              isset_fldVatValue = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 21:
            if (field.Type == TType.I16) {
              FldFlagSet1 = iprot.ReadI16();
              isset_fldFlagSet1 = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 22:
            if (field.Type == TType.String) {
              FldComment = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 23:
            if (field.Type == TType.String) {
              FldDummy100 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 24:
            // A fresh nested instance is created on each occurrence, so a repeated field 24
            // replaces the previous object instead of merging into it. Its Read raises the
            // recursion depth once more.
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are consumed with Skip, which keeps the stream aligned on the next field
          // header even when the peer sends fields this type does not know.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }

        // Closes the field just handled; the protocol expects this after every field, read or
        // skipped.
        iprot.ReadFieldEnd();
      }

      iprot.ReadStructEnd();
      // The checks run in ID order, so the first missing required field raises INVALID_DATA.
      // Properties assigned before the throw keep their new values on this instance.
      if (!isset_fldCategoryId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOrderId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOrderLine)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOriginalOrderId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldOriginalOrderLine)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldUniqueId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldTBL_ORDSTATE)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldQuantityOrdered)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldQuantityDelivered)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldQuantityInvoiced)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldNetPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldGrossPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldCalcPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldCommittedPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldDiscount)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldRestValue)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldVat)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldVatValue)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet1)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      // Runs whether parsing succeeded or threw, keeping the protocol's depth counter balanced for
      // the caller's next read.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Emits every required field in ascending ID order and each optional string only when it is
  /// present, followed by TGLBReturn and the Stop marker. The recursion depth is counted the same
  /// way as in Read.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TORDORDEDStruct");
      oprot.WriteStructBegin(struc);
      // One TField instance is refilled with name, type and ID before each WriteFieldBegin call.
      TField field = new TField();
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
      field.Name = "fldOrderLine";
      field.Type = TType.I32;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(FldOrderLine);
      oprot.WriteFieldEnd();
      field.Name = "fldOriginalOrderId";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldOriginalOrderId);
      oprot.WriteFieldEnd();
      field.Name = "fldOriginalOrderLine";
      field.Type = TType.I32;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(FldOriginalOrderLine);
      oprot.WriteFieldEnd();
      field.Name = "fldUniqueId";
      field.Type = TType.I64;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldUniqueId);
      oprot.WriteFieldEnd();
      field.Name = "fldTBL_ORDSTATE";
      field.Type = TType.I64;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldTBL_ORDSTATE);
      oprot.WriteFieldEnd();
      // Both checks are needed: the flag alone would allow a null string, and a non-null string
      // alone is never sent unless it was assigned through the property. Setting FldArticleName =
      // null therefore leaves field 8 out of the output.
      if (FldArticleName != null && __isset.fldArticleName)
      {
        field.Name = "fldArticleName";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldArticleName);
        oprot.WriteFieldEnd();
      }
      if (FldArticleDescription != null && __isset.fldArticleDescription)
      {
        field.Name = "fldArticleDescription";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldArticleDescription);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldQuantityOrdered";
      field.Type = TType.Double;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldQuantityOrdered);
      oprot.WriteFieldEnd();
      field.Name = "fldQuantityDelivered";
      field.Type = TType.Double;
      field.ID = 11;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldQuantityDelivered);
      oprot.WriteFieldEnd();
      field.Name = "fldQuantityInvoiced";
      field.Type = TType.Double;
      field.ID = 12;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldQuantityInvoiced);
      oprot.WriteFieldEnd();
      field.Name = "fldNetPrice";
      field.Type = TType.Double;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldNetPrice);
      oprot.WriteFieldEnd();
      field.Name = "fldGrossPrice";
      field.Type = TType.Double;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldGrossPrice);
      oprot.WriteFieldEnd();
      field.Name = "fldCalcPrice";
      field.Type = TType.Double;
      field.ID = 15;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldCalcPrice);
      oprot.WriteFieldEnd();
      field.Name = "fldCommittedPrice";
      field.Type = TType.Double;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldCommittedPrice);
      oprot.WriteFieldEnd();
      field.Name = "fldDiscount";
      field.Type = TType.Double;
      field.ID = 17;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldDiscount);
      oprot.WriteFieldEnd();
      field.Name = "fldRestValue";
      field.Type = TType.Double;
      field.ID = 18;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldRestValue);
      oprot.WriteFieldEnd();
      field.Name = "fldVat";
      field.Type = TType.Double;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldVat);
      oprot.WriteFieldEnd();
      field.Name = "fldVatValue";
      field.Type = TType.Double;
      field.ID = 20;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldVatValue);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet1";
      field.Type = TType.I16;
      field.ID = 21;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet1);
      oprot.WriteFieldEnd();
      if (FldComment != null && __isset.fldComment)
      {
        field.Name = "fldComment";
        field.Type = TType.String;
        field.ID = 22;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldComment);
        oprot.WriteFieldEnd();
      }
      if (FldDummy100 != null && __isset.fldDummy100)
      {
        field.Name = "fldDummy100";
        field.Type = TType.String;
        field.ID = 23;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy100);
        oprot.WriteFieldEnd();
      }
      // No null check is made here, unlike for the strings: a null TGLBReturn throws from the call
      // below after the field header is already written, leaving the output incomplete.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 24;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker is what ends the field loop in Read on the receiving side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Produces a one-line debug text in the same field order as Write. It uses the same
  /// present-and-flagged test for strings, and prints "&lt;null&gt;" for a missing TGLBReturn
  /// instead of throwing.
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TORDORDEDStruct(");
    __sb.Append(", FldCategoryId: ");
    __sb.Append(FldCategoryId);
    __sb.Append(", FldOrderId: ");
    __sb.Append(FldOrderId);
    __sb.Append(", FldOrderLine: ");
    __sb.Append(FldOrderLine);
    __sb.Append(", FldOriginalOrderId: ");
    __sb.Append(FldOriginalOrderId);
    __sb.Append(", FldOriginalOrderLine: ");
    __sb.Append(FldOriginalOrderLine);
    __sb.Append(", FldUniqueId: ");
    __sb.Append(FldUniqueId);
    __sb.Append(", FldTBL_ORDSTATE: ");
    __sb.Append(FldTBL_ORDSTATE);
    // Same condition as Write, so the text lists exactly the optional strings that would be sent.
    if (FldArticleName != null && __isset.fldArticleName)
    {
      __sb.Append(", FldArticleName: ");
      __sb.Append(FldArticleName);
    }
    if (FldArticleDescription != null && __isset.fldArticleDescription)
    {
      __sb.Append(", FldArticleDescription: ");
      __sb.Append(FldArticleDescription);
    }
    __sb.Append(", FldQuantityOrdered: ");
    __sb.Append(FldQuantityOrdered);
    __sb.Append(", FldQuantityDelivered: ");
    __sb.Append(FldQuantityDelivered);
    __sb.Append(", FldQuantityInvoiced: ");
    __sb.Append(FldQuantityInvoiced);
    __sb.Append(", FldNetPrice: ");
    __sb.Append(FldNetPrice);
    __sb.Append(", FldGrossPrice: ");
    __sb.Append(FldGrossPrice);
    __sb.Append(", FldCalcPrice: ");
    __sb.Append(FldCalcPrice);
    __sb.Append(", FldCommittedPrice: ");
    __sb.Append(FldCommittedPrice);
    __sb.Append(", FldDiscount: ");
    __sb.Append(FldDiscount);
    __sb.Append(", FldRestValue: ");
    __sb.Append(FldRestValue);
    __sb.Append(", FldVat: ");
    __sb.Append(FldVat);
    __sb.Append(", FldVatValue: ");
    __sb.Append(FldVatValue);
    __sb.Append(", FldFlagSet1: ");
    __sb.Append(FldFlagSet1);
    if (FldComment != null && __isset.fldComment)
    {
      __sb.Append(", FldComment: ");
      __sb.Append(FldComment);
    }
    if (FldDummy100 != null && __isset.fldDummy100)
    {
      __sb.Append(", FldDummy100: ");
      __sb.Append(FldDummy100);
    }
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }
}
