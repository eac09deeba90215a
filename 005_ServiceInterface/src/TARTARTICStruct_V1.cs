/*
 * Defines a Thrift-serializable record with these parts: a long id, six optional strings, five
 * short values, a long group id, two doubles and a nested TGLBReturnStruct, plus one more optional
 * string. Read takes fields by numeric ID from a TProtocol until the Stop marker. It then rejects
 * the record if any of the ten value-typed or struct fields never arrived with its expected wire
 * type. Write emits fields in ascending ID order, 1 to 18. The string setters raise flags in the
 * shared __isset struct, and Write and ToString include a string only when its flag is set and its
 * value is non-null.
 */
#pragma warning disable 1591

using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;


/// <summary>
/// Implementing TBase lets this record be read and written by any Thrift protocol and nested inside
/// other Thrift structs.
/// </summary>
[Serializable]
public class TARTARTICStruct_V1 : TBase
{
  /// <summary>
  /// Only the string members have explicit backing fields, because their setters must also record
  /// presence in __isset; the value-typed members are auto-properties and are always written.
  /// </summary>
  private string _fldName;
  private string _fldDescription1;
  private string _fldDescription2;
  private string _fldDescription3;
  private string _fldStateCd;
  private string _fldDimCd;
  private string _fldBarcode;
  private string _fldDummy184;

  /// <summary>
  /// The setters raise these flags and nothing in this class ever lowers them; because the struct
  /// is public, a caller can clear a flag to drop a field from Write without clearing its value.
  /// </summary>
  public Isset __isset;

  /// <summary>
  /// Field 1, sent as I64 and required by Read; it defaults to 0 when never assigned, and Write
  /// still sends that 0.
  /// </summary>
  public long FldId { get; set; }

  public string FldName
  {
    get
    {
      return _fldName;
    }
    set
    {
      // The flag is raised even when value is null; such a field is still left out by Write
      // because Write also tests for non-null.
      __isset.fldName = true;
      this._fldName = value;
    }
  }

  public string FldDescription1
  {
    get
    {
      return _fldDescription1;
    }
    set
    {
      __isset.fldDescription1 = true;
      this._fldDescription1 = value;
    }
  }

  public string FldDescription2
  {
    get
    {
      return _fldDescription2;
    }
    set
    {
      __isset.fldDescription2 = true;
      this._fldDescription2 = value;
    }
  }

  public string FldDescription3
  {
    get
    {
      return _fldDescription3;
    }
    set
    {
      __isset.fldDescription3 = true;
      this._fldDescription3 = value;
    }
  }

  public string FldStateCd
  {
    get
    {
      return _fldStateCd;
    }
    set
    {
      __isset.fldStateCd = true;
      this._fldStateCd = value;
    }
  }

  public string FldDimCd
  {
    get
    {
      return _fldDimCd;
    }
    set
    {
      __isset.fldDimCd = true;
      this._fldDimCd = value;
    }
  }

  public string FldBarcode
  {
    get
    {
      return _fldBarcode;
    }
    set
    {
      __isset.fldBarcode = true;
      this._fldBarcode = value;
    }
  }

  /// <summary>
  /// Fields 9 to 13 are sent as I16 and are each required by Read; they carry no presence flag, so
  /// an unassigned one is written as 0.
  /// </summary>
  public short FldFlagSet1 { get; set; }

  public short FldFlagSet2 { get; set; }

  public short FldFlagSet3 { get; set; }

  public short FldFlagSet4 { get; set; }

  public short FldFlagSet5 { get; set; }

  public long FldGroupId { get; set; }

  /// <summary>
  /// Fields 15 and 16 are sent as Thrift doubles and are required by Read; the value passes through
  /// unchanged in both directions.
  /// </summary>
  public double FldCreationDate { get; set; }

  public double FldLastUsedDate { get; set; }

  /// <summary>
  /// Field 17 is optional and follows the same flag-and-non-null rule as the other strings.
  /// </summary>
  public string FldDummy184
  {
    get
    {
      return _fldDummy184;
    }
    set
    {
      __isset.fldDummy184 = true;
      this._fldDummy184 = value;
    }
  }

  /// <summary>
  /// Field 18 is required in both directions: Read throws when it is absent, and Write calls its
  /// Write directly, so it must be non-null before Write.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Leaves the strings null with their flags false, the numbers at 0 and TGLBReturn null, so Write
  /// cannot succeed until TGLBReturn is assigned.
  /// </summary>
  public TARTARTICStruct_V1()
  {
  }

  /// <summary>
  /// Sets only the members Read requires; optional strings must be assigned through their setters
  /// afterwards so that their __isset flags are raised.
  /// </summary>
  public TARTARTICStruct_V1(long fldId, short fldFlagSet1, short fldFlagSet2, short fldFlagSet3, short fldFlagSet4, short fldFlagSet5, long fldGroupId, double fldCreationDate, double fldLastUsedDate, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldId = fldId;
    this.FldFlagSet1 = fldFlagSet1;
    this.FldFlagSet2 = fldFlagSet2;
    this.FldFlagSet3 = fldFlagSet3;
    this.FldFlagSet4 = fldFlagSet4;
    this.FldFlagSet5 = fldFlagSet5;
    this.FldGroupId = fldGroupId;
    this.FldCreationDate = fldCreationDate;
    this.FldLastUsedDate = fldLastUsedDate;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Holds one bool per optional string; value-typed members need no flag because Write always
  /// emits them.
  /// </summary>
  [Serializable]
  public struct Isset
  {
    public bool fldName;
    public bool fldDescription1;
    public bool fldDescription2;
    public bool fldDescription3;
    public bool fldStateCd;
    public bool fldDimCd;
    public bool fldBarcode;
    public bool fldDummy184;
  }

  /// <summary>
  /// Accepts fields in any order, and a repeated ID overwrites the earlier value. Fields are
  /// assigned through the properties and nothing is cleared first, so a reused instance keeps
  /// strings and flags from an earlier read when the new data omits them.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    // The depth counter is raised before parsing and lowered in the finally block, so a nested
    // TGLBReturn read counts toward the protocol's nesting limit and the counter is restored even
    // when a check below throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // These locals track required members for this call only; optional strings record presence
      // through their setters instead.
      bool isset_fldId = false;
      bool isset_fldFlagSet1 = false;
      bool isset_fldFlagSet2 = false;
      bool isset_fldFlagSet3 = false;
      bool isset_fldFlagSet4 = false;
      bool isset_fldFlagSet5 = false;
      bool isset_fldGroupId = false;
      bool isset_fldCreationDate = false;
      bool isset_fldLastUsedDate = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        // Stop ends the struct, and the loop leaves before calling ReadFieldEnd for it.
        if (field.Type == TType.Stop)
        {
          break;
        }
        switch (field.ID)
        {
          case 1:
            // Each case checks the wire type before reading. If field 1 arrives as I32, for
            // example, it is skipped, isset_fldId stays false, and Read throws INVALID_DATA after
            // the loop even though an id was sent.
            if (field.Type == TType.I64)
            {
              FldId = iprot.ReadI64();
              isset_fldId = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String)
            {
              // Assigning through the property raises __isset.fldName, so a name that was read in
              // is written out again by Write.
              FldName = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String)
            {
              FldDescription1 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String)
            {
              FldDescription2 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String)
            {
              FldDescription3 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String)
            {
              FldStateCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String)
            {
              FldDimCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String)
            {
              FldBarcode = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.I16)
            {
              FldFlagSet1 = iprot.ReadI16();
              isset_fldFlagSet1 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.I16)
            {
              FldFlagSet2 = iprot.ReadI16();
              isset_fldFlagSet2 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.I16)
            {
              FldFlagSet3 = iprot.ReadI16();
              isset_fldFlagSet3 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.I16)
            {
              FldFlagSet4 = iprot.ReadI16();
              isset_fldFlagSet4 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.I16)
            {
              FldFlagSet5 = iprot.ReadI16();
              isset_fldFlagSet5 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.I64)
            {
              FldGroupId = iprot.ReadI64();
              isset_fldGroupId = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.Double)
            {
              FldCreationDate = iprot.ReadDouble();
              isset_fldCreationDate = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Double)
            {
              FldLastUsedDate = iprot.ReadDouble();
              isset_fldLastUsedDate = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.String)
            {
              FldDummy184 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.Struct)
            {
              // A fresh nested instance is created for each occurrence, and its own Read advances
              // iprot past the nested struct's Stop marker.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped whole, so a peer that sends extra fields can still be parsed.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;

        }
        // Every field that was read, including a skipped one, needs its ReadFieldEnd to keep the
        // protocol's field state in step.
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The checks run only after ReadStructEnd, so the whole struct is consumed before rejection.
      // The first missing member in this order decides the throw, and properties already assigned
      // stay set on the instance.
      if (!isset_fldId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet1)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet2)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet3)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet4)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet5)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldGroupId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldCreationDate)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldLastUsedDate)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Reuses a single TField for every header. The field IDs and types here must match what the
  /// peer's Read expects, since readers dispatch on ID and type.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      // The struct name is handed to the protocol but plays no part in this class's own Read.
      TStruct struc = new TStruct("TARTARTICStruct_V1");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "fldId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldId);
      oprot.WriteFieldEnd();
      // A null check plus the flag decide inclusion: FldName = "" is written as an empty string,
      // while FldName = null or a never-set name is omitted.
      if (FldName != null && __isset.fldName)
      {
        field.Name = "fldName";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldName);
        oprot.WriteFieldEnd();
      }
      if (FldDescription1 != null && __isset.fldDescription1)
      {
        field.Name = "fldDescription1";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription1);
        oprot.WriteFieldEnd();
      }
      if (FldDescription2 != null && __isset.fldDescription2)
      {
        field.Name = "fldDescription2";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription2);
        oprot.WriteFieldEnd();
      }
      if (FldDescription3 != null && __isset.fldDescription3)
      {
        field.Name = "fldDescription3";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription3);
        oprot.WriteFieldEnd();
      }
      if (FldStateCd != null && __isset.fldStateCd)
      {
        field.Name = "fldStateCd";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldStateCd);
        oprot.WriteFieldEnd();
      }
      if (FldDimCd != null && __isset.fldDimCd)
      {
        field.Name = "fldDimCd";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDimCd);
        oprot.WriteFieldEnd();
      }
      if (FldBarcode != null && __isset.fldBarcode)
      {
        field.Name = "fldBarcode";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldBarcode);
        oprot.WriteFieldEnd();
      }
      // Fields 9 to 16 are written unconditionally, whatever their value.
      field.Name = "fldFlagSet1";
      field.Type = TType.I16;
      field.ID = 9;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet1);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet2";
      field.Type = TType.I16;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet2);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet3";
      field.Type = TType.I16;
      field.ID = 11;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet3);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet4";
      field.Type = TType.I16;
      field.ID = 12;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet4);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet5";
      field.Type = TType.I16;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet5);
      oprot.WriteFieldEnd();
      field.Name = "fldGroupId";
      field.Type = TType.I64;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldGroupId);
      oprot.WriteFieldEnd();
      field.Name = "fldCreationDate";
      field.Type = TType.Double;
      field.ID = 15;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldCreationDate);
      oprot.WriteFieldEnd();
      field.Name = "fldLastUsedDate";
      field.Type = TType.Double;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldLastUsedDate);
      oprot.WriteFieldEnd();
      if (FldDummy184 != null && __isset.fldDummy184)
      {
        field.Name = "fldDummy184";
        field.Type = TType.String;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy184);
        oprot.WriteFieldEnd();
      }
      // Field 18 is written without a null check; if TGLBReturn is null the call throws after the
      // earlier fields have already gone to oprot.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 18;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker is what ends the reader's field loop.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Uses the same inclusion rule as Write for strings but prints "&lt;null&gt;" for a missing
  /// TGLBReturn, so it works on instances that Write would reject.
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TARTARTICStruct_V1(");
    __sb.Append(", FldId: ");
    __sb.Append(FldId);
    if (FldName != null && __isset.fldName)
    {
      __sb.Append(", FldName: ");
      __sb.Append(FldName);
    }
    if (FldDescription1 != null && __isset.fldDescription1)
    {
      __sb.Append(", FldDescription1: ");
      __sb.Append(FldDescription1);
    }
    if (FldDescription2 != null && __isset.fldDescription2)
    {
      __sb.Append(", FldDescription2: ");
      __sb.Append(FldDescription2);
    }
    if (FldDescription3 != null && __isset.fldDescription3)
    {
      __sb.Append(", FldDescription3: ");
      __sb.Append(FldDescription3);
    }
    if (FldStateCd != null && __isset.fldStateCd)
    {
      __sb.Append(", FldStateCd: ");
      __sb.Append(FldStateCd);
    }
    if (FldDimCd != null && __isset.fldDimCd)
    {
      __sb.Append(", FldDimCd: ");
      __sb.Append(FldDimCd);
    }
    if (FldBarcode != null && __isset.fldBarcode)
    {
      __sb.Append(", FldBarcode: ");
      __sb.Append(FldBarcode);
    }
    __sb.Append(", FldFlagSet1: ");
    __sb.Append(FldFlagSet1);
    __sb.Append(", FldFlagSet2: ");
    __sb.Append(FldFlagSet2);
    __sb.Append(", FldFlagSet3: ");
    __sb.Append(FldFlagSet3);
    __sb.Append(", FldFlagSet4: ");
    __sb.Append(FldFlagSet4);
    __sb.Append(", FldFlagSet5: ");
    __sb.Append(FldFlagSet5);
    __sb.Append(", FldGroupId: ");
    __sb.Append(FldGroupId);
    __sb.Append(", FldCreationDate: ");
    // StringBuilder.Append(double) formats with the current culture, so the decimal separator in
    // this text can vary by machine.
    __sb.Append(FldCreationDate);
    __sb.Append(", FldLastUsedDate: ");
    __sb.Append(FldLastUsedDate);
    if (FldDummy184 != null && __isset.fldDummy184)
    {
      __sb.Append(", FldDummy184: ");
      __sb.Append(FldDummy184);
    }
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
