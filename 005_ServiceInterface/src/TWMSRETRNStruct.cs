/*
 * Holds one return record as a Thrift struct and converts it to and from a Thrift protocol stream.
 * Seven string fields are optional. Their setters raise a flag in __isset, and Write and ToString
 * include a string only when that flag is set and the value is non-null. The thirteen numeric
 * fields and the nested TGLBReturn are required. Write always emits them, and Read throws a
 * TProtocolException with INVALID_DATA if any of them did not arrive. Read and Write count
 * recursion depth on the protocol they are given, so nested struct reads and writes add to the
 * same counter.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// ReturnStruct voor de LyTRET-tabel
/// </summary>
[Serializable]
public class TWMSRETRNStruct : TBase
{
  /// <summary>
  /// Only the seven string fields have backing fields, because their setters must also record
  /// presence in __isset. The numeric fields are auto-properties, since Write sends them
  /// unconditionally.
  /// </summary>
  private string _fldUNIQUEID;
  private string _fldCustPointerTable;
  private string _fldCustPointerCd;
  private string _fldName;
  private string _fldCommentCust;
  private string _fldCommentSuppl;
  private string _fldDummy_192;

  /// <summary>
  /// These are presence flags for the optional strings. They all start false, and only a property
  /// setter turns one on; Read also goes through the setters. Nothing in this class clears a flag,
  /// so assigning null leaves the flag set, but Write still omits the field because of its null
  /// check.
  /// </summary>
  public Isset __isset;

  [Serializable]
  public struct Isset {
    public bool fldUNIQUEID;
    public bool fldCustPointerTable;
    public bool fldCustPointerCd;
    public bool fldName;
    public bool fldCommentCust;
    public bool fldCommentSuppl;
    public bool fldDummy_192;
  }

  /// <summary>
  /// Leaves every field at its default: strings null and unflagged, numbers zero and TGLBReturn
  /// null. TGLBReturn must therefore be assigned before Write is called.
  /// </summary>
  public TWMSRETRNStruct()
  {
  }

  /// <summary>
  /// Sets all 14 fields that Read insists on in one call. The optional strings stay null and
  /// unflagged, so Write leaves them out until they are assigned.
  /// </summary>
  public TWMSRETRNStruct(long fldCustPointerId, double fldQuantity, long fldORDCategoryId, long fldORDOrderId, int fldORDOrderLine, long fldReasonCode, double fldDateTimeReg, short fldAcceptReject, double fldAcceptRejectReg, long fldUserId, long fldCreditId, long fldRejectedReasonCode, long fldReportId, TGLBReturnStruct TGLBReturn) : this()
  {
    // These assignments go through auto-properties and touch no __isset flag, because the flags
    // cover only the string fields.
    this.FldCustPointerId = fldCustPointerId;
    this.FldQuantity = fldQuantity;
    this.FldORDCategoryId = fldORDCategoryId;
    this.FldORDOrderId = fldORDOrderId;
    this.FldORDOrderLine = fldORDOrderLine;
    this.FldReasonCode = fldReasonCode;
    this.FldDateTimeReg = fldDateTimeReg;
    this.FldAcceptReject = fldAcceptReject;
    this.FldAcceptRejectReg = fldAcceptRejectReg;
    this.FldUserId = fldUserId;
    this.FldCreditId = fldCreditId;
    this.FldRejectedReasonCode = fldRejectedReasonCode;
    this.FldReportId = fldReportId;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// GroupId van de Uniqueid' s&lt;br/&gt; Alleen invulbaar tbv het renummeren in de Future Release 
  /// </summary>
  public string FldUNIQUEID
  {
    get
    {
      return _fldUNIQUEID;
    }
    set
    {
      // The flag is raised on every assignment, including those made by Read, so a read-then-write
      // round trip reproduces field ID 1 whenever its value is non-null.
      __isset.fldUNIQUEID = true;
      this._fldUNIQUEID = value;
    }
  }


  /// <summary>
  /// Customerpointertabel
  /// </summary>
  public string FldCustPointerTable
  {
    get
    {
      return _fldCustPointerTable;
    }
    set
    {
      __isset.fldCustPointerTable = true;
      this._fldCustPointerTable = value;
    }
  }


  /// <summary>
  /// Customercode 
  /// </summary>
  public string FldCustPointerCd
  {
    get
    {
      return _fldCustPointerCd;
    }
    set
    {
      __isset.fldCustPointerCd = true;
      this._fldCustPointerCd = value;
    }
  }


  /// <summary>
  /// CustPointerId
  /// </summary>
  public long FldCustPointerId { get; set; }

  /// <summary>
  /// Naam
  /// </summary>
  public string FldName
  {
    get
    {
      return _fldName;
    }
    set
    {
      __isset.fldName = true;
      this._fldName = value;
    }
  }


  /// <summary>
  /// Aantal
  /// </summary>
  public double FldQuantity { get; set; }

  /// <summary>
  /// ORD-Categorie
  /// </summary>
  public long FldORDCategoryId { get; set; }

  /// <summary>
  /// OrderNummer
  /// </summary>
  public long FldORDOrderId { get; set; }

  /// <summary>
  /// Orderregelnummer
  /// </summary>
  public int FldORDOrderLine { get; set; }

  /// <summary>
  /// Retour reden (pointer)&lt;br/&gt; &lt;br/&gt; Open = Null of undefined&lt;br/&gt; Verstuurd = 1&lt;br/&gt; &lt;br/&gt; Ziekte = 2&lt;br/&gt; Lekkage = 3&lt;br/&gt; Teveel = 4&lt;br/&gt; Teweinig = 5&lt;br/&gt; Geen bon = 6&lt;br/&gt; Geen lading = 7&lt;br/&gt; Voorraad = 8&lt;br/&gt; Ingevroren = 9&lt;br/&gt; &lt;br/&gt; Ingevroren retour = Teveel&lt;br/&gt; Ziek retour = Ziekte&lt;br/&gt; Lek retour = Lekkage&lt;br/&gt; &lt;br/&gt; Foutief = Verkeerd artikel meegekregen na verzoekarikelen&lt;br/&gt; Tweede chance&lt;br/&gt; Overschot&lt;br/&gt; Scan fout
  /// </summary>
  public long FldReasonCode { get; set; }

  /// <summary>
  /// Datum/Tijd bevestiging
  /// </summary>
  public double FldDateTimeReg { get; set; }

  /// <summary>
  /// Geaccepteerd/afgekeurd
  /// </summary>
  public short FldAcceptReject { get; set; }

  /// <summary>
  /// Datum/Tijd accept/reject
  /// </summary>
  public double FldAcceptRejectReg { get; set; }

  /// <summary>
  /// Gebruiker
  /// </summary>
  public long FldUserId { get; set; }

  /// <summary>
  /// Retourcreditnota
  /// </summary>
  public long FldCreditId { get; set; }

  /// <summary>
  /// Toelichting customer
  /// </summary>
  public string FldCommentCust
  {
    get
    {
      return _fldCommentCust;
    }
    set
    {
      __isset.fldCommentCust = true;
      this._fldCommentCust = value;
    }
  }


  /// <summary>
  /// Toelichting supplier
  /// </summary>
  public string FldCommentSuppl
  {
    get
    {
      return _fldCommentSuppl;
    }
    set
    {
      __isset.fldCommentSuppl = true;
      this._fldCommentSuppl = value;
    }
  }


  /// <summary>
  /// Afgekeurd reden (pointer)
  /// </summary>
  public long FldRejectedReasonCode { get; set; }

  /// <summary>
  /// This is field ID 19 on the wire. It is required like the other numeric fields, so Read throws
  /// if it never arrives.
  /// </summary>
  public long FldReportId { get; set; }

  /// <summary>
  /// Optional string sent as field ID 20, handled by the same flag-plus-non-null rule as the other
  /// strings.
  /// </summary>
  public string FldDummy_192
  {
    get
    {
      return _fldDummy_192;
    }
    set
    {
      __isset.fldDummy_192 = true;
      this._fldDummy_192 = value;
    }
  }


  /// <summary>
  /// TBase-struct met general return values
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Fills this instance from iprot by looping over field headers until a Stop marker, dispatching
  /// on the numeric field ID and checking the announced wire type before reading. Unknown IDs and
  /// known IDs with an unexpected type are skipped, not rejected. A required field that arrives
  /// with the wrong type is therefore skipped and then reported as missing by the checks after the
  /// loop.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Paired with DecrementRecursionDepth in the finally block, so the counter is restored even
    // when a nested read or a required-field check throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // Local trackers for the 14 required fields. The optional strings need none here, because
      // their setters update __isset.
      bool isset_FldCustPointerId = false;
      bool isset_FldQuantity = false;
      bool isset_FldORDCategoryId = false;
      bool isset_FldORDOrderId = false;
      bool isset_FldORDOrderLine = false;
      bool isset_FldReasonCode = false;
      bool isset_FldDateTimeReg = false;
      bool isset_FldAcceptReject = false;
      bool isset_FldAcceptRejectReg = false;
      bool isset_FldUserId = false;
      bool isset_FldCreditId = false;
      bool isset_FldRejectedReasonCode = false;
      bool isset_FldReportId = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        // Stop marks the end of this struct's fields and is the only way out of the loop.
        if (field.Type == TType.Stop) { 
          break;
        }
        // The numeric ID, not the field name, decides the target property. If an ID appears twice,
        // the later value overwrites the earlier one.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              FldUNIQUEID = iprot.ReadString();
            } else { 
              // Skip consumes a value of the announced type, keeping the stream aligned on the
              // next field header.
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              FldCustPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FldCustPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            // FldCustPointerId counts as received only when it arrives as I64. Any other type is
            // skipped and leaves isset_FldCustPointerId false, which makes the check after the
            // loop throw.
            if (field.Type == TType.I64) {
              FldCustPointerId = iprot.ReadI64();
              isset_FldCustPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String) {
              FldName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              FldQuantity = iprot.ReadDouble();
              isset_FldQuantity = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.I64) {
              FldORDCategoryId = iprot.ReadI64();
              isset_FldORDCategoryId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.I64) {
              FldORDOrderId = iprot.ReadI64();
              isset_FldORDOrderId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            // The order line is the only 32-bit integer field. An I64 value sent for ID 9 is
            // skipped rather than narrowed.
            if (field.Type == TType.I32) {
              FldORDOrderLine = iprot.ReadI32();
              isset_FldORDOrderLine = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.I64) {
              FldReasonCode = iprot.ReadI64();
              isset_FldReasonCode = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.Double) {
              FldDateTimeReg = iprot.ReadDouble();
              isset_FldDateTimeReg = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            // FldAcceptReject travels as I16, matching its short property type.
            if (field.Type == TType.I16) {
              FldAcceptReject = iprot.ReadI16();
              isset_FldAcceptReject = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.Double) {
              FldAcceptRejectReg = iprot.ReadDouble();
              isset_FldAcceptRejectReg = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.I64) {
              FldUserId = iprot.ReadI64();
              isset_FldUserId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.I64) {
              FldCreditId = iprot.ReadI64();
              isset_FldCreditId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.String) {
              FldCommentCust = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.String) {
              FldCommentSuppl = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.I64) {
              FldRejectedReasonCode = iprot.ReadI64();
              isset_FldRejectedReasonCode = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.I64) {
              FldReportId = iprot.ReadI64();
              isset_FldReportId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 20:
            if (field.Type == TType.String) {
              FldDummy_192 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 21:
            if (field.Type == TType.Struct) {
              // A fresh TGLBReturnStruct is created for each occurrence, so a repeated field 21
              // replaces the earlier nested object instead of merging into it.
              TGLBReturn = new TGLBReturnStruct();
              // The nested Read runs on the same protocol and adds its own level to the recursion
              // depth.
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // IDs outside 1 to 21 are skipped, so a sender with extra fields is tolerated.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }

        iprot.ReadFieldEnd();
      }

      iprot.ReadStructEnd();
      // Required fields are checked only after ReadStructEnd, so the whole struct has been
      // consumed from the stream before any throw. The checks run in field order, and the instance
      // keeps whatever was already assigned.
      if (!isset_FldCustPointerId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldQuantity) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldORDCategoryId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldORDOrderId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldORDOrderLine) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldReasonCode) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldDateTimeReg) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldAcceptReject) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldAcceptRejectReg) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldUserId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldCreditId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_FldRejectedReasonCode) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      // Example: a message that carries every field except ID 19 fills all other properties,
      // passes the twelve earlier checks, and then throws INVALID_DATA here.
      if (!isset_FldReportId) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      if (!isset_TGLBReturn) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
    }
    finally
    {
      // Runs after a normal finish and after every throw above, keeping the protocol's depth count
      // balanced.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Writes fields in ascending ID order from 1 to 21 and ends with a Stop marker, which Read needs
  /// to leave its loop. Numeric fields carry no presence flag and are always written, even when
  /// still zero from the default constructor.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TWMSRETRNStruct");
      oprot.WriteStructBegin(struc);
      // One TField instance is reused for every field. Each block overwrites Name, Type and ID
      // before WriteFieldBegin, so all three assignments must stay together.
      TField field = new TField();
      // A string is written only when it is both flagged and non-null. A flagged null, left by
      // assigning null, is simply omitted.
      if (FldUNIQUEID != null && __isset.fldUNIQUEID) {
        field.Name = "fldUNIQUEID";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldUNIQUEID);
        oprot.WriteFieldEnd();
      }
      if (FldCustPointerTable != null && __isset.fldCustPointerTable) {
        field.Name = "fldCustPointerTable";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCustPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldCustPointerCd != null && __isset.fldCustPointerCd) {
        field.Name = "fldCustPointerCd";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCustPointerCd);
        oprot.WriteFieldEnd();
      }
      // There is no guard here because FldCustPointerId is required. It is written even when it is
      // zero.
      field.Name = "fldCustPointerId";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldCustPointerId);
      oprot.WriteFieldEnd();
      if (FldName != null && __isset.fldName) {
        field.Name = "fldName";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldName);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldQuantity";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldQuantity);
      oprot.WriteFieldEnd();
      field.Name = "fldORDCategoryId";
      field.Type = TType.I64;
      field.ID = 7;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldORDCategoryId);
      oprot.WriteFieldEnd();
      field.Name = "fldORDOrderId";
      field.Type = TType.I64;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldORDOrderId);
      oprot.WriteFieldEnd();
      field.Name = "fldORDOrderLine";
      // Written as I32 to match the type Read accepts for ID 9. Changing one side alone would make
      // Read skip the field and then throw as if it were missing.
      field.Type = TType.I32;
      field.ID = 9;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(FldORDOrderLine);
      oprot.WriteFieldEnd();
      field.Name = "fldReasonCode";
      field.Type = TType.I64;
      field.ID = 10;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldReasonCode);
      oprot.WriteFieldEnd();
      field.Name = "fldDateTimeReg";
      field.Type = TType.Double;
      field.ID = 11;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldDateTimeReg);
      oprot.WriteFieldEnd();
      field.Name = "fldAcceptReject";
      field.Type = TType.I16;
      field.ID = 12;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldAcceptReject);
      oprot.WriteFieldEnd();
      field.Name = "fldAcceptRejectReg";
      field.Type = TType.Double;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldAcceptRejectReg);
      oprot.WriteFieldEnd();
      field.Name = "fldUserId";
      field.Type = TType.I64;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldUserId);
      oprot.WriteFieldEnd();
      field.Name = "fldCreditId";
      field.Type = TType.I64;
      field.ID = 15;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldCreditId);
      oprot.WriteFieldEnd();
      if (FldCommentCust != null && __isset.fldCommentCust) {
        field.Name = "fldCommentCust";
        field.Type = TType.String;
        field.ID = 16;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCommentCust);
        oprot.WriteFieldEnd();
      }
      if (FldCommentSuppl != null && __isset.fldCommentSuppl) {
        field.Name = "fldCommentSuppl";
        field.Type = TType.String;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCommentSuppl);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldRejectedReasonCode";
      field.Type = TType.I64;
      field.ID = 18;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldRejectedReasonCode);
      oprot.WriteFieldEnd();
      field.Name = "fldReportId";
      field.Type = TType.I64;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldReportId);
      oprot.WriteFieldEnd();
      if (FldDummy_192 != null && __isset.fldDummy_192) {
        field.Name = "fldDummy_192";
        field.Type = TType.String;
        field.ID = 20;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy_192);
        oprot.WriteFieldEnd();
      }
      // TGLBReturn is written unconditionally and dereferenced, so it must be non-null here. A
      // null value throws before WriteFieldEnd, and the finally block still restores the depth.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 21;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The Stop marker closes the field list; Read's loop ends only when it sees one.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line description: flagged non-null strings are included, and numeric fields are
  /// always included. Because FldCustPointerId is always appended, the __first bookkeeping matters
  /// only for the first three strings, and every later entry starts with a comma. Example: with
  /// only FldName set and all numbers zero, the text begins TWMSRETRNStruct(FldCustPointerId: 0,
  /// FldName: followed by the name, then , FldQuantity: 0.
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TWMSRETRNStruct(");
    bool __first = true;
    if (FldUNIQUEID != null && __isset.fldUNIQUEID) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FldUNIQUEID: ");
      __sb.Append(FldUNIQUEID);
    }
    if (FldCustPointerTable != null && __isset.fldCustPointerTable) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FldCustPointerTable: ");
      __sb.Append(FldCustPointerTable);
    }
    if (FldCustPointerCd != null && __isset.fldCustPointerCd) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FldCustPointerCd: ");
      __sb.Append(FldCustPointerCd);
    }
    // If none of the first three strings was appended, __first is still true and no separator
    // precedes FldCustPointerId.
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FldCustPointerId: ");
    __sb.Append(FldCustPointerId);
    if (FldName != null && __isset.fldName) {
      __sb.Append(", FldName: ");
      __sb.Append(FldName);
    }
    __sb.Append(", FldQuantity: ");
    __sb.Append(FldQuantity);
    __sb.Append(", FldORDCategoryId: ");
    __sb.Append(FldORDCategoryId);
    __sb.Append(", FldORDOrderId: ");
    __sb.Append(FldORDOrderId);
    __sb.Append(", FldORDOrderLine: ");
    __sb.Append(FldORDOrderLine);
    __sb.Append(", FldReasonCode: ");
    __sb.Append(FldReasonCode);
    __sb.Append(", FldDateTimeReg: ");
    __sb.Append(FldDateTimeReg);
    __sb.Append(", FldAcceptReject: ");
    __sb.Append(FldAcceptReject);
    __sb.Append(", FldAcceptRejectReg: ");
    __sb.Append(FldAcceptRejectReg);
    __sb.Append(", FldUserId: ");
    __sb.Append(FldUserId);
    __sb.Append(", FldCreditId: ");
    __sb.Append(FldCreditId);
    if (FldCommentCust != null && __isset.fldCommentCust) {
      __sb.Append(", FldCommentCust: ");
      __sb.Append(FldCommentCust);
    }
    if (FldCommentSuppl != null && __isset.fldCommentSuppl) {
      __sb.Append(", FldCommentSuppl: ");
      __sb.Append(FldCommentSuppl);
    }
    __sb.Append(", FldRejectedReasonCode: ");
    __sb.Append(FldRejectedReasonCode);
    __sb.Append(", FldReportId: ");
    __sb.Append(FldReportId);
    if (FldDummy_192 != null && __isset.fldDummy_192) {
      __sb.Append(", FldDummy_192: ");
      __sb.Append(FldDummy_192);
    }
    __sb.Append(", TGLBReturn: ");
    // TGLBReturn is the only reference checked for null here and is printed as <null> when
    // missing, so ToString also works on a partly filled instance.
    __sb.Append(TGLBReturn == null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }
}
