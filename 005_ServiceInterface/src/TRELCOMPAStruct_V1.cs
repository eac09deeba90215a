/*
 * Holds one record of 26 numbered fields and converts it to and from a Thrift protocol stream.
 * Four fields are required and always present: FldId, FldVatLastValidate, FldFlagSet1 and the
 * nested TGLBReturn struct. The other 22 string fields are optional, and each is tracked by a
 * matching flag in __isset that its property setter turns on. Read fills the properties from a
 * stream and then checks the four required fields. Write emits the fields in ID order, and
 * ToString renders them, both skipping any optional string that is null or whose flag is off.
 */
using System;
using System.Text;
using System.Linq;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Field IDs 1 to 26 are the wire contract and must match the peer's schema. Read and Write both
/// depend on them, so renumbering or retyping a field breaks compatibility with data already
/// written.
/// </summary>
[Serializable]
public class TRELCOMPAStruct_V1 : TBase
{
  /// <summary>
  /// Backing stores for the 22 optional string fields. Each one is reached only through its
  /// property, so that the setter can also flip the matching flag in __isset.
  /// </summary>
  private string _fldStateCd;
  private string _fldLanguageCd;
  private string _fldOwnInd;
  private string _fldName;
  private string _fldDescription;
  private string _fldComment;
  private string _fldCountryIsoCd;
  private string _fldState;
  private string _fldPostalCode;
  private string _fldCityName;
  private string _fldPostBox;
  private string _fldAddressLine1;
  private string _fldAddressLine2;
  private string _fldAddressLine3;
  private string _fldRELUid;
  private string _fldVatCountryCd;
  private string _fldVatNr;
  private string _fldLegalForm;
  private string _fldIban;
  private string _fldBicSwift;
  private string _fldDomiciliationNr;
  private string _fldDummy198;

  /// <summary>
  /// Field ID 1, written as I64. It is required, so it has no isset flag: Write always emits it,
  /// and Read throws if the stream lacks it.
  /// </summary>
  public long FldId { get; set; }

  /// <summary>
  /// Every optional string property follows this pattern. Setting any value, null included, turns
  /// the flag on. Write and ToString still skip a null value, so assigning null behaves like
  /// leaving the field unset on the wire.
  /// </summary>
  public string FldStateCd
  {
    get
    {
      return _fldStateCd;
    }
    set
    {
      // The flag is set before the value is stored. This is the only place fldStateCd becomes true
      // unless a caller writes __isset directly.
      __isset.fldStateCd = true;
      this._fldStateCd = value;
    }
  }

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

  public string FldOwnInd
  {
    get
    {
      return _fldOwnInd;
    }
    set
    {
      __isset.fldOwnInd = true;
      this._fldOwnInd = value;
    }
  }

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

  public string FldCountryIsoCd
  {
    get
    {
      return _fldCountryIsoCd;
    }
    set
    {
      __isset.fldCountryIsoCd = true;
      this._fldCountryIsoCd = value;
    }
  }

  public string FldState
  {
    get
    {
      return _fldState;
    }
    set
    {
      __isset.fldState = true;
      this._fldState = value;
    }
  }

  public string FldPostalCode
  {
    get
    {
      return _fldPostalCode;
    }
    set
    {
      __isset.fldPostalCode = true;
      this._fldPostalCode = value;
    }
  }

  public string FldCityName
  {
    get
    {
      return _fldCityName;
    }
    set
    {
      __isset.fldCityName = true;
      this._fldCityName = value;
    }
  }

  public string FldPostBox
  {
    get
    {
      return _fldPostBox;
    }
    set
    {
      __isset.fldPostBox = true;
      this._fldPostBox = value;
    }
  }

  public string FldAddressLine1
  {
    get
    {
      return _fldAddressLine1;
    }
    set
    {
      __isset.fldAddressLine1 = true;
      this._fldAddressLine1 = value;
    }
  }

  public string FldAddressLine2
  {
    get
    {
      return _fldAddressLine2;
    }
    set
    {
      __isset.fldAddressLine2 = true;
      this._fldAddressLine2 = value;
    }
  }

  public string FldAddressLine3
  {
    get
    {
      return _fldAddressLine3;
    }
    set
    {
      __isset.fldAddressLine3 = true;
      this._fldAddressLine3 = value;
    }
  }

  /// <summary>
  /// Field ID 16. It is an optional string like its neighbours, with no special handling in Read or
  /// Write.
  /// </summary>
  public string FldRELUid
  {
    get
    {
      return _fldRELUid;
    }
    set
    {
      __isset.fldRELUid = true;
      this._fldRELUid = value;
    }
  }

  public string FldVatCountryCd
  {
    get
    {
      return _fldVatCountryCd;
    }
    set
    {
      __isset.fldVatCountryCd = true;
      this._fldVatCountryCd = value;
    }
  }

  public string FldVatNr
  {
    get
    {
      return _fldVatNr;
    }
    set
    {
      __isset.fldVatNr = true;
      this._fldVatNr = value;
    }
  }

  /// <summary>
  /// Field ID 19, written as a Double. It is required and has no flag, so Write always emits it,
  /// and it keeps its default of 0 unless assigned.
  /// </summary>
  public double FldVatLastValidate { get; set; }

  public string FldLegalForm
  {
    get
    {
      return _fldLegalForm;
    }
    set
    {
      __isset.fldLegalForm = true;
      this._fldLegalForm = value;
    }
  }

  public string FldIban
  {
    get
    {
      return _fldIban;
    }
    set
    {
      __isset.fldIban = true;
      this._fldIban = value;
    }
  }

  public string FldBicSwift
  {
    get
    {
      return _fldBicSwift;
    }
    set
    {
      __isset.fldBicSwift = true;
      this._fldBicSwift = value;
    }
  }

  public string FldDomiciliationNr
  {
    get
    {
      return _fldDomiciliationNr;
    }
    set
    {
      __isset.fldDomiciliationNr = true;
      this._fldDomiciliationNr = value;
    }
  }

  /// <summary>
  /// Field ID 24, written as I16. It is required and has no flag, so it is always written, and Read
  /// fails if it is absent.
  /// </summary>
  public short FldFlagSet1 { get; set; }

  public string FldDummy198
  {
    get
    {
      return _fldDummy198;
    }
    set
    {
      __isset.fldDummy198 = true;
      this._fldDummy198 = value;
    }
  }

  /// <summary>
  /// Field ID 26, a nested struct. It is required: Write calls its Write unconditionally, so it
  /// must be assigned before serializing. Read always replaces it with a fresh instance.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// This field is public, so a caller can clear a flag to drop a field from Write and ToString
  /// without erasing the stored value.
  /// </summary>
  public Isset __isset;
  /// <summary>
  /// Because Isset is a struct, assigning __isset to another variable copies all the flags.
  /// Changing the copy does not affect this object.
  /// </summary>
  [Serializable]
  public struct Isset
  {
    public bool fldStateCd;
    public bool fldLanguageCd;
    public bool fldOwnInd;
    public bool fldName;
    public bool fldDescription;
    public bool fldComment;
    public bool fldCountryIsoCd;
    public bool fldState;
    public bool fldPostalCode;
    public bool fldCityName;
    public bool fldPostBox;
    public bool fldAddressLine1;
    public bool fldAddressLine2;
    public bool fldAddressLine3;
    public bool fldRELUid;
    public bool fldVatCountryCd;
    public bool fldVatNr;
    public bool fldLegalForm;
    public bool fldIban;
    public bool fldBicSwift;
    public bool fldDomiciliationNr;
    public bool fldDummy198;
  }

  /// <summary>
  /// Leaves every flag false, the numeric fields at zero and TGLBReturn null. TGLBReturn has to be
  /// assigned before Write is called.
  /// </summary>
  public TRELCOMPAStruct_V1()
  {
  }

  /// <summary>
  /// Takes exactly the four required fields. No flags are touched because these fields have none;
  /// optional strings are set afterwards through their properties.
  /// </summary>
  public TRELCOMPAStruct_V1(long fldId, double fldVatLastValidate, short fldFlagSet1, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldId = fldId;
    this.FldVatLastValidate = fldVatLastValidate;
    this.FldFlagSet1 = fldFlagSet1;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Reads fields until the Stop marker, matching each one by ID and expected type. Fields absent
  /// from the stream keep whatever value this object already held, because nothing is reset first.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    // Paired with the decrement in the finally block, this tracks nesting on the protocol so the
    // nested TGLBReturn read counts one level deeper.
    iprot.IncrementRecursionDepth();
    try
    {
      // These local flags record whether each required field was seen in this call; they are
      // separate from __isset. For example, a stream carrying IDs 1, 19 and 26 but not 24 reads
      // through to the end and then fails on the FldFlagSet1 check.
      bool isset_fldId = false;
      bool isset_fldVatLastValidate = false;
      bool isset_fldFlagSet1 = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        // Field headers carry an ID and a wire type. The loop dispatches on these rather than
        // relying on the order in which fields arrive.
        field = iprot.ReadFieldBegin();
        // The Stop marker is the only way out of the loop other than an exception.
        if (field.Type == TType.Stop)
        {
          break;
        }
        switch (field.ID)
        {
          case 1:
            // The wire type must match as well as the ID. An ID 1 field sent as I32 is skipped,
            // and FldId then counts as missing.
            if (field.Type == TType.I64)
            {
              FldId = iprot.ReadI64();
              isset_fldId = true;
            }
            else
            {
              // Skip consumes the mismatched value so the stream stays aligned at the next field
              // header.
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String)
            {
              // Assigning through the property also sets __isset.fldStateCd, so a string read from
              // the stream is written back out by Write.
              FldStateCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String)
            {
              FldLanguageCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String)
            {
              FldOwnInd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String)
            {
              FldName = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String)
            {
              FldDescription = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String)
            {
              FldComment = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String)
            {
              FldCountryIsoCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String)
            {
              FldState = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.String)
            {
              FldPostalCode = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String)
            {
              FldCityName = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String)
            {
              FldPostBox = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.String)
            {
              FldAddressLine1 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.String)
            {
              FldAddressLine2 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.String)
            {
              FldAddressLine3 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.String)
            {
              FldRELUid = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.String)
            {
              FldVatCountryCd = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.String)
            {
              FldVatNr = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.Double)
            {
              FldVatLastValidate = iprot.ReadDouble();
              // This marks the required double as seen, only when it arrived with the Double type.
              isset_fldVatLastValidate = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 20:
            if (field.Type == TType.String)
            {
              FldLegalForm = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 21:
            if (field.Type == TType.String)
            {
              FldIban = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 22:
            if (field.Type == TType.String)
            {
              FldBicSwift = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 23:
            if (field.Type == TType.String)
            {
              FldDomiciliationNr = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 24:
            if (field.Type == TType.I16)
            {
              FldFlagSet1 = iprot.ReadI16();
              // This marks the required short as seen, only when it arrived as I16.
              isset_fldFlagSet1 = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 25:
            if (field.Type == TType.String)
            {
              FldDummy198 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 26:
            if (field.Type == TType.Struct)
            {
              // A new instance is created before reading, so no values from a previously held
              // TGLBReturn carry over into the result.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // IDs this class does not know are skipped whole, so a stream holding extra fields still
          // reads.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        // Each field is closed here whether it was read or skipped, keeping protocol framing
        // balanced.
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The required checks run only after ReadStructEnd, so the whole struct is consumed before
      // any error is raised. Fields read before the error remain assigned on this object.
      if (!isset_fldId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldVatLastValidate)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldFlagSet1)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      // This runs on both success and exception, so the depth counter never drifts after a failed
      // read.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Writes the fields in ascending ID order. The required fields are always written, and an
  /// optional string is written only when it is non-null and its flag is set.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TRELCOMPAStruct_V1");
      oprot.WriteStructBegin(struc);
      // One TField object is reused for every field. Its name, type and ID are overwritten before
      // each WriteFieldBegin.
      TField field = new TField();
      field.Name = "fldId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // FldId is written unconditionally, even when it is still the default 0.
      oprot.WriteI64(FldId);
      oprot.WriteFieldEnd();
      // Both conditions must hold for a field to be written. A value read from a stream passes
      // both, while a field whose flag was cleared by hand is omitted even though it holds a
      // value.
      if (FldStateCd != null && __isset.fldStateCd)
      {
        field.Name = "fldStateCd";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldStateCd);
        oprot.WriteFieldEnd();
      }
      if (FldLanguageCd != null && __isset.fldLanguageCd)
      {
        field.Name = "fldLanguageCd";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldLanguageCd);
        oprot.WriteFieldEnd();
      }
      if (FldOwnInd != null && __isset.fldOwnInd)
      {
        field.Name = "fldOwnInd";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldOwnInd);
        oprot.WriteFieldEnd();
      }
      if (FldName != null && __isset.fldName)
      {
        field.Name = "fldName";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldName);
        oprot.WriteFieldEnd();
      }
      if (FldDescription != null && __isset.fldDescription)
      {
        field.Name = "fldDescription";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription);
        oprot.WriteFieldEnd();
      }
      if (FldComment != null && __isset.fldComment)
      {
        field.Name = "fldComment";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldComment);
        oprot.WriteFieldEnd();
      }
      if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
      {
        field.Name = "fldCountryIsoCd";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCountryIsoCd);
        oprot.WriteFieldEnd();
      }
      if (FldState != null && __isset.fldState)
      {
        field.Name = "fldState";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldState);
        oprot.WriteFieldEnd();
      }
      if (FldPostalCode != null && __isset.fldPostalCode)
      {
        field.Name = "fldPostalCode";
        field.Type = TType.String;
        field.ID = 10;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPostalCode);
        oprot.WriteFieldEnd();
      }
      if (FldCityName != null && __isset.fldCityName)
      {
        field.Name = "fldCityName";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCityName);
        oprot.WriteFieldEnd();
      }
      if (FldPostBox != null && __isset.fldPostBox)
      {
        field.Name = "fldPostBox";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPostBox);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine1 != null && __isset.fldAddressLine1)
      {
        field.Name = "fldAddressLine1";
        field.Type = TType.String;
        field.ID = 13;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine1);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine2 != null && __isset.fldAddressLine2)
      {
        field.Name = "fldAddressLine2";
        field.Type = TType.String;
        field.ID = 14;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine2);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine3 != null && __isset.fldAddressLine3)
      {
        field.Name = "fldAddressLine3";
        field.Type = TType.String;
        field.ID = 15;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine3);
        oprot.WriteFieldEnd();
      }
      if (FldRELUid != null && __isset.fldRELUid)
      {
        field.Name = "fldRELUid";
        field.Type = TType.String;
        field.ID = 16;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldRELUid);
        oprot.WriteFieldEnd();
      }
      if (FldVatCountryCd != null && __isset.fldVatCountryCd)
      {
        field.Name = "fldVatCountryCd";
        field.Type = TType.String;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldVatCountryCd);
        oprot.WriteFieldEnd();
      }
      if (FldVatNr != null && __isset.fldVatNr)
      {
        field.Name = "fldVatNr";
        field.Type = TType.String;
        field.ID = 18;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldVatNr);
        oprot.WriteFieldEnd();
      }
      // The required double is emitted with no condition between the optional ID 18 and ID 20
      // blocks.
      field.Name = "fldVatLastValidate";
      field.Type = TType.Double;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldVatLastValidate);
      oprot.WriteFieldEnd();
      if (FldLegalForm != null && __isset.fldLegalForm)
      {
        field.Name = "fldLegalForm";
        field.Type = TType.String;
        field.ID = 20;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldLegalForm);
        oprot.WriteFieldEnd();
      }
      if (FldIban != null && __isset.fldIban)
      {
        field.Name = "fldIban";
        field.Type = TType.String;
        field.ID = 21;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldIban);
        oprot.WriteFieldEnd();
      }
      if (FldBicSwift != null && __isset.fldBicSwift)
      {
        field.Name = "fldBicSwift";
        field.Type = TType.String;
        field.ID = 22;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldBicSwift);
        oprot.WriteFieldEnd();
      }
      if (FldDomiciliationNr != null && __isset.fldDomiciliationNr)
      {
        field.Name = "fldDomiciliationNr";
        field.Type = TType.String;
        field.ID = 23;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDomiciliationNr);
        oprot.WriteFieldEnd();
      }
      // The required short goes out unconditionally at ID 24, keeping the ascending ID order.
      field.Name = "fldFlagSet1";
      field.Type = TType.I16;
      field.ID = 24;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldFlagSet1);
      oprot.WriteFieldEnd();
      if (FldDummy198 != null && __isset.fldDummy198)
      {
        field.Name = "fldDummy198";
        field.Type = TType.String;
        field.ID = 25;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy198);
        oprot.WriteFieldEnd();
      }
      // TGLBReturn is written unconditionally as a nested struct, and its own Write produces the
      // inner fields and stop marker.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 26;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // The stop marker ends the field list; it is what Read's loop waits for.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line dump using the same visibility rule as Write. For example, with FldId 7,
  /// only FldName "X" set and no TGLBReturn, the result is "TRELCOMPAStruct_V1(, FldId: 7, FldName:
  /// X, FldVatLastValidate: 0, FldFlagSet1: 0, TGLBReturn: &lt;null&gt;)".
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TRELCOMPAStruct_V1(");
    __sb.Append(", FldId: ");
    __sb.Append(FldId);
    if (FldStateCd != null && __isset.fldStateCd)
    {
      __sb.Append(", FldStateCd: ");
      __sb.Append(FldStateCd);
    }
    if (FldLanguageCd != null && __isset.fldLanguageCd)
    {
      __sb.Append(", FldLanguageCd: ");
      __sb.Append(FldLanguageCd);
    }
    if (FldOwnInd != null && __isset.fldOwnInd)
    {
      __sb.Append(", FldOwnInd: ");
      __sb.Append(FldOwnInd);
    }
    if (FldName != null && __isset.fldName)
    {
      __sb.Append(", FldName: ");
      __sb.Append(FldName);
    }
    if (FldDescription != null && __isset.fldDescription)
    {
      __sb.Append(", FldDescription: ");
      __sb.Append(FldDescription);
    }
    if (FldComment != null && __isset.fldComment)
    {
      __sb.Append(", FldComment: ");
      __sb.Append(FldComment);
    }
    if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
    {
      __sb.Append(", FldCountryIsoCd: ");
      __sb.Append(FldCountryIsoCd);
    }
    if (FldState != null && __isset.fldState)
    {
      __sb.Append(", FldState: ");
      __sb.Append(FldState);
    }
    if (FldPostalCode != null && __isset.fldPostalCode)
    {
      __sb.Append(", FldPostalCode: ");
      __sb.Append(FldPostalCode);
    }
    if (FldCityName != null && __isset.fldCityName)
    {
      __sb.Append(", FldCityName: ");
      __sb.Append(FldCityName);
    }
    if (FldPostBox != null && __isset.fldPostBox)
    {
      __sb.Append(", FldPostBox: ");
      __sb.Append(FldPostBox);
    }
    if (FldAddressLine1 != null && __isset.fldAddressLine1)
    {
      __sb.Append(", FldAddressLine1: ");
      __sb.Append(FldAddressLine1);
    }
    if (FldAddressLine2 != null && __isset.fldAddressLine2)
    {
      __sb.Append(", FldAddressLine2: ");
      __sb.Append(FldAddressLine2);
    }
    if (FldAddressLine3 != null && __isset.fldAddressLine3)
    {
      __sb.Append(", FldAddressLine3: ");
      __sb.Append(FldAddressLine3);
    }
    if (FldRELUid != null && __isset.fldRELUid)
    {
      __sb.Append(", FldRELUid: ");
      __sb.Append(FldRELUid);
    }
    if (FldVatCountryCd != null && __isset.fldVatCountryCd)
    {
      __sb.Append(", FldVatCountryCd: ");
      __sb.Append(FldVatCountryCd);
    }
    if (FldVatNr != null && __isset.fldVatNr)
    {
      __sb.Append(", FldVatNr: ");
      __sb.Append(FldVatNr);
    }
    // The double is formatted by StringBuilder.Append, so the current culture decides the decimal
    // separator.
    __sb.Append(", FldVatLastValidate: ");
    __sb.Append(FldVatLastValidate);
    if (FldLegalForm != null && __isset.fldLegalForm)
    {
      __sb.Append(", FldLegalForm: ");
      __sb.Append(FldLegalForm);
    }
    if (FldIban != null && __isset.fldIban)
    {
      __sb.Append(", FldIban: ");
      __sb.Append(FldIban);
    }
    if (FldBicSwift != null && __isset.fldBicSwift)
    {
      __sb.Append(", FldBicSwift: ");
      __sb.Append(FldBicSwift);
    }
    if (FldDomiciliationNr != null && __isset.fldDomiciliationNr)
    {
      __sb.Append(", FldDomiciliationNr: ");
      __sb.Append(FldDomiciliationNr);
    }
    __sb.Append(", FldFlagSet1: ");
    __sb.Append(FldFlagSet1);
    if (FldDummy198 != null && __isset.fldDummy198)
    {
      __sb.Append(", FldDummy198: ");
      __sb.Append(FldDummy198);
    }
    __sb.Append(", TGLBReturn: ");
    // Unlike Write, this line handles a null TGLBReturn by printing a placeholder, so ToString can
    // be called on a default-constructed instance.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
