/*
 * Holds one record of numeric identifiers, short codes, a double, several text fields and a
 * required return-status struct, and moves it across a Thrift protocol. Read and Write treat the
 * value-typed fields and TGLBReturn as required. Write always emits them, and Read throws
 * INVALID_DATA if any of them is absent. The string fields are optional and tracked by __isset
 * flags that their setters raise. Write and ToString include a string only when it is non-null and
 * flagged. Both methods use the same IDs and wire types, so numbers and non-null flagged strings
 * written here read back unchanged.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Protocol;
using Thrift.Transport;

#pragma warning disable 162

[Serializable]
public class TRELDOCARStruct : TBase, TAbstractBase
{

  /// <summary>
  /// Required field 1. As a value type it has no isset flag, so Write sends 0 if the field was
  /// never assigned.
  /// </summary>
  public long FldId { get; set; }

  private string _fldDocGUID;
  public string FldDocGUID
  {
    get
    {
      return _fldDocGUID;
    }
    set
    {
      // Each string setter raises its flag even for null. Write still omits null values, so
      // assigning null to FldDocGUID writes nothing for field 2.
      __isset.fldDocGUID = true;
      this._fldDocGUID = value;
    }
  }

  private string _fldPointerTable;
  public string FldPointerTable
  {
    get
    {
      return _fldPointerTable;
    }
    set
    {
      __isset.fldPointerTable = true;
      this._fldPointerTable = value;
    }
  }

  private string _fldPointerCd;
  public string FldPointerCd
  {
    get
    {
      return _fldPointerCd;
    }
    set
    {
      __isset.fldPointerCd = true;
      this._fldPointerCd = value;
    }
  }

  /// <summary>
  /// Required field 5, written without any presence check, like FldId.
  /// </summary>
  public long FldPointerId { get; set; }

  /// <summary>
  /// FldDocType, FldStateCd and FldFlagSet1 are 16-bit and travel as I16 (fields 6, 10 and 14).
  /// </summary>
  public short FldDocType { get; set; }

  private string _fldDocumentKey;
  public string FldDocumentKey
  {
    get
    {
      return _fldDocumentKey;
    }
    set
    {
      __isset.fldDocumentKey = true;
      this._fldDocumentKey = value;
    }
  }

  /// <summary>
  /// Travels as a Thrift double in field 8; the code puts no range or unit on it.
  /// </summary>
  public double FldDateTimeDocument { get; set; }

  private string _fldFileType;
  public string FldFileType
  {
    get
    {
      return _fldFileType;
    }
    set
    {
      __isset.fldFileType = true;
      this._fldFileType = value;
    }
  }

  public short FldStateCd { get; set; }

  private string _fldDescription;
  public string FldDescription
  {
    get
    {
      return _fldDescription;
    }
    set
    {
      __isset.fldDescription = true;
      this._fldDescription = value;
    }
  }

  private string _fldLanguageCd;
  public string FldLanguageCd
  {
    get
    {
      return _fldLanguageCd;
    }
    set
    {
      __isset.fldLanguageCd = true;
      this._fldLanguageCd = value;
    }
  }

  /// <summary>
  /// The only 32-bit field, read with ReadI32 and written with WriteI32 as field 13.
  /// </summary>
  public int FldVersion { get; set; }

  public short FldFlagSet1 { get; set; }

  private string _fldDummy200;
  public string FldDummy200
  {
    get
    {
      return _fldDummy200;
    }
    set
    {
      __isset.fldDummy200 = true;
      this._fldDummy200 = value;
    }
  }

  /// <summary>
  /// Required field 16. Read throws if it is absent, and Write calls its Write without a null
  /// check, so it must be assigned before writing.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }


  /// <summary>
  /// Flags exist only for the eight string fields. The struct is public, so a caller can clear a
  /// flag to drop a non-null string from Write and ToString.
  /// </summary>
  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool fldDocGUID;
    public bool fldPointerTable;
    public bool fldPointerCd;
    public bool fldDocumentKey;
    public bool fldFileType;
    public bool fldDescription;
    public bool fldLanguageCd;
    public bool fldDummy200;
  }

  public TRELDOCARStruct() {
  }

  /// <summary>
  /// Sets every required member and leaves all strings unset. The default constructor leaves the
  /// numbers at zero and TGLBReturn null.
  /// </summary>
  public TRELDOCARStruct(long fldId, long fldPointerId, short fldDocType, double fldDateTimeDocument, short fldStateCd, int fldVersion, short fldFlagSet1, TGLBReturnStruct TGLBReturn) : this() {
    this.FldId = fldId;
    this.FldPointerId = fldPointerId;
    this.FldDocType = fldDocType;
    this.FldDateTimeDocument = fldDateTimeDocument;
    this.FldStateCd = fldStateCd;
    this.FldVersion = fldVersion;
    this.FldFlagSet1 = fldFlagSet1;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    // Balanced by the decrement in finally, so the nested TGLBReturn read is counted and the count
    // is restored even on an exception.
    iprot.IncrementRecursionDepth();
    try
    {
      // One local flag per required field. Optional strings get their flags from the property
      // setters instead.
      bool isset_fldId = false;
      bool isset_fldPointerId = false;
      bool isset_fldDocType = false;
      bool isset_fldDateTimeDocument = false;
      bool isset_fldStateCd = false;
      bool isset_fldVersion = false;
      bool isset_fldFlagSet1 = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // Dispatch uses only the field ID. Unknown IDs fall to the default branch and are skipped,
        // so data with extra fields still reads.
        switch (field.ID)
        {
          case 1:
            // A type mismatch on a required field goes to Skip and leaves its flag false. For
            // example, a field 1 sent as I32 is discarded and ends in INVALID_DATA after the loop.
            if (field.Type == TType.I64) {
              FldId = iprot.ReadI64();
              isset_fldId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              // Assigning through the property raises the isset flag, so a string read here is
              // written again by Write.
              FldDocGUID = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FldPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              FldPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I64) {
              FldPointerId = iprot.ReadI64();
              isset_fldPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.I16) {
              // The wire type must be exactly I16. An I32 value in field 6 is skipped and not
              // narrowed.
              FldDocType = iprot.ReadI16();
              isset_fldDocType = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              FldDocumentKey = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.Double) {
              FldDateTimeDocument = iprot.ReadDouble();
              isset_fldDateTimeDocument = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              FldFileType = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.I16) {
              FldStateCd = iprot.ReadI16();
              isset_fldStateCd = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              FldDescription = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              FldLanguageCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.I32) {
              FldVersion = iprot.ReadI32();
              isset_fldVersion = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.I16) {
              FldFlagSet1 = iprot.ReadI16();
              isset_fldFlagSet1 = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.String) {
              FldDummy200 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Struct) {
              // A new instance is created per occurrence, so a repeated field 16 replaces the
              // earlier struct.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        // Called after every field, including skipped ones, which keeps the protocol's field
        // framing in step. Only Stop bypasses it.
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The checks run in ID order after the struct end. Every missing field produces the same
      // INVALID_DATA code, so the exception does not say which field was absent.
      if (!isset_fldId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldPointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldDocType)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldDateTimeDocument)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldStateCd)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldVersion)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet1)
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
      // Read matches fields only by ID and type. The struct and field names are given to the
      // protocol but play no part in that matching.
      TStruct struc = new TStruct("TRELDOCARStruct");
      oprot.WriteStructBegin(struc);
      // One TField instance is reused, with its Name, Type and ID reassigned before each
      // WriteFieldBegin.
      TField field = new TField();
      field.Name = "fldId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // Required fields are written unconditionally, so an unassigned FldId goes out as 0.
      oprot.WriteI64(FldId);
      oprot.WriteFieldEnd();
      // Same guard for every optional string: the value must be non-null and its isset flag set.
      if (FldDocGUID != null && __isset.fldDocGUID) {
        field.Name = "fldDocGUID";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDocGUID);
        oprot.WriteFieldEnd();
      }
      if (FldPointerTable != null && __isset.fldPointerTable) {
        field.Name = "fldPointerTable";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldPointerCd != null && __isset.fldPointerCd) {
        field.Name = "fldPointerCd";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldPointerId";
      field.Type = TType.I64;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldPointerId);
      oprot.WriteFieldEnd();
      field.Name = "fldDocType";
      field.Type = TType.I16;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldDocType);
      oprot.WriteFieldEnd();
      if (FldDocumentKey != null && __isset.fldDocumentKey) {
        field.Name = "fldDocumentKey";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDocumentKey);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldDateTimeDocument";
      field.Type = TType.Double;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      // Written as field 8 between the optional fields 7 and 9, keeping ascending ID order.
      oprot.WriteDouble(FldDateTimeDocument);
      oprot.WriteFieldEnd();
      if (FldFileType != null && __isset.fldFileType) {
        field.Name = "fldFileType";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldFileType);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldStateCd";
      field.Type = TType.I16;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldStateCd);
      oprot.WriteFieldEnd();
      if (FldDescription != null && __isset.fldDescription) {
        field.Name = "fldDescription";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription);
        oprot.WriteFieldEnd();
      }
      if (FldLanguageCd != null && __isset.fldLanguageCd) {
        field.Name = "fldLanguageCd";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldLanguageCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldVersion";
      field.Type = TType.I32;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(FldVersion);
      oprot.WriteFieldEnd();
      field.Name = "fldFlagSet1";
      field.Type = TType.I16;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet1);
      oprot.WriteFieldEnd();
      if (FldDummy200 != null && __isset.fldDummy200) {
        field.Name = "fldDummy200";
        field.Type = TType.String;
        field.ID = 15;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy200);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      // Writes the nested struct inline, and that struct handles its own depth counting.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker is what ends Read's loop on the other side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Uses the same inclusion rules as Write, so unset or null strings do not appear.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TRELDOCARStruct(");
    // The first label carries a leading separator, so the output starts like "TRELDOCARStruct(,
    // FldId: 5".
    __sb.Append(", FldId: ");
    __sb.Append(FldId);
    if (FldDocGUID != null && __isset.fldDocGUID) {
      __sb.Append(", FldDocGUID: ");
      __sb.Append(FldDocGUID);
    }
    if (FldPointerTable != null && __isset.fldPointerTable) {
      __sb.Append(", FldPointerTable: ");
      __sb.Append(FldPointerTable);
    }
    if (FldPointerCd != null && __isset.fldPointerCd) {
      __sb.Append(", FldPointerCd: ");
      __sb.Append(FldPointerCd);
    }
    __sb.Append(", FldPointerId: ");
    __sb.Append(FldPointerId);
    __sb.Append(", FldDocType: ");
    __sb.Append(FldDocType);
    if (FldDocumentKey != null && __isset.fldDocumentKey) {
      __sb.Append(", FldDocumentKey: ");
      __sb.Append(FldDocumentKey);
    }
    __sb.Append(", FldDateTimeDocument: ");
    __sb.Append(FldDateTimeDocument);
    if (FldFileType != null && __isset.fldFileType) {
      __sb.Append(", FldFileType: ");
      __sb.Append(FldFileType);
    }
    __sb.Append(", FldStateCd: ");
    __sb.Append(FldStateCd);
    if (FldDescription != null && __isset.fldDescription) {
      __sb.Append(", FldDescription: ");
      __sb.Append(FldDescription);
    }
    if (FldLanguageCd != null && __isset.fldLanguageCd) {
      __sb.Append(", FldLanguageCd: ");
      __sb.Append(FldLanguageCd);
    }
    __sb.Append(", FldVersion: ");
    __sb.Append(FldVersion);
    __sb.Append(", FldFlagSet1: ");
    __sb.Append(FldFlagSet1);
    if (FldDummy200 != null && __isset.fldDummy200) {
      __sb.Append(", FldDummy200: ");
      __sb.Append(FldDummy200);
    }
    __sb.Append(", TGLBReturn: ");
    // Unlike Write, this prints "<null>" when TGLBReturn is unset.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
