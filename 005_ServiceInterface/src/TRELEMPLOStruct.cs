/*
 * Holds one employee-style record and converts it to and from the Thrift wire format, with a
 * readable dump for logging. Fourteen optional strings sit behind properties whose setters raise a
 * matching flag in the public __isset struct. Read and Write both consult those flags, so a string
 * travels only if it was assigned a non-null value. FldId, the three doubles and the nested
 * TGLBReturn are required: Write always emits them, and Read throws INVALID_DATA when any of them
 * is absent from the input.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TRELEMPLOStruct : TBase
{
  /// <summary>
  /// Backing fields for the optional strings. Each one is paired with the __isset flag of the same
  /// name, which its property setter raises.
  /// </summary>
  private string _fldStateCd;
  private string _fldLanguageCd;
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
  private string _fldDummy200;

  /// <summary>
  /// Starts with every flag false. No shown code clears a flag, so assigning null leaves the flag
  /// true, yet Write and ToString still drop the field because they also require a non-null value.
  /// </summary>
  public Isset __isset;

  /// <summary>
  /// Required member with no isset flag. Write always emits it, so an instance that was never
  /// assigned sends 0.
  /// </summary>
  public long FldId { get; set; }

  /// <summary>
  /// Every optional string property follows this pattern: the getter returns the backing field, and
  /// the setter marks the field present before storing the value, even when that value is null.
  /// </summary>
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
  /// The three doubles are required and are always written. Read rejects input that lacks any of
  /// them.
  /// </summary>
  public double FldBirthdayDt { get; set; }

  public double FldStartEmploymentDt { get; set; }

  public double FldEndDeploymentDt { get; set; }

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
  /// Required nested struct. Write calls its Write directly, so it has to be non-null before
  /// serializing. ToString prints "&lt;null&gt;" instead.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Leaves every member at its default. Read fills an instance created this way.
  /// </summary>
  public TRELEMPLOStruct()
  {
  }

  /// <summary>
  /// Takes only the required members. The optional strings stay null with their flags false, so
  /// Write omits them until their properties are set.
  /// </summary>
  public TRELEMPLOStruct(long fldId, double fldBirthdayDt, double fldStartEmploymentDt, double fldEndDeploymentDt, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldId = fldId;
    this.FldBirthdayDt = fldBirthdayDt;
    this.FldStartEmploymentDt = fldStartEmploymentDt;
    this.FldEndDeploymentDt = fldEndDeploymentDt;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Fills this instance from the protocol. Fields are matched by numeric ID, not by position.
  /// Members absent from the input keep whatever values the instance already held, because nothing
  /// is reset first.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    // Raises the protocol's nesting counter for this struct. The finally block lowers it again, so
    // the count stays balanced even when reading throws.
    iprot.IncrementRecursionDepth();
    try
    {
      // These flags are local to this call. They track only the required members, and their values
      // are checked after the stop marker.
      bool isset_fldId = false;
      bool isset_fldBirthdayDt = false;
      bool isset_fldStartEmploymentDt = false;
      bool isset_fldEndDeploymentDt = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      // Reads field headers until the Stop marker, which Write ends every struct with.
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // Switching on ID lets the fields arrive in any order.
        switch (field.ID)
        {
          case 1:
            // When the wire type does not match the expected type, the value is skipped rather
            // than misread. For example, field 1 sent as a string leaves FldId unchanged and
            // isset_fldId false, so the check after the loop throws.
            if (field.Type == TType.I64) {
              FldId = iprot.ReadI64();
              isset_fldId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              // Assigning through the property also sets __isset.fldStateCd, so a string that was
              // read is written back out again.
              FldStateCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FldLanguageCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              FldName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String) {
              FldDescription = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String) {
              FldComment = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              FldCountryIsoCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              FldState = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              FldPostalCode = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.String) {
              FldCityName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              FldPostBox = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              FldAddressLine1 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.String) {
              FldAddressLine2 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.String) {
              FldAddressLine3 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.Double) {
              FldBirthdayDt = iprot.ReadDouble();
              isset_fldBirthdayDt = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Double) {
              FldStartEmploymentDt = iprot.ReadDouble();
              isset_fldStartEmploymentDt = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.Double) {
              FldEndDeploymentDt = iprot.ReadDouble();
              isset_fldEndDeploymentDt = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.String) {
              FldDummy200 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.Struct) {
              // A fresh nested instance is created for each occurrence, replacing any earlier one,
              // and reads itself from the same protocol.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped, so input that carries extra fields still parses.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        // Called after every field, including skipped ones, to keep the protocol's field framing
        // in step.
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Runs only after the whole struct has been consumed. Input that carries just fields 1, 15,
      // 16, 17 and 19 passes these checks and leaves all the strings null.
      if (!isset_fldId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldBirthdayDt)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldStartEmploymentDt)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_fldEndDeploymentDt)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      // Undoes the increment above on every path out of Read.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Writes the fields in ascending ID order. Required members are written unconditionally. Each
  /// optional string is written only when its flag is true and its value is non-null.
  /// </summary>
  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TRELEMPLOStruct");
      oprot.WriteStructBegin(struc);
      // A single TField instance is reused. Each block overwrites Name, Type and ID before
      // WriteFieldBegin.
      TField field = new TField();
      field.Name = "fldId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldId);
      oprot.WriteFieldEnd();
      // Both tests are needed. The flag alone would admit a null that had been assigned
      // explicitly, and a non-null value alone would not show that it was ever assigned.
      if (FldStateCd != null && __isset.fldStateCd) {
        field.Name = "fldStateCd";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldStateCd);
        oprot.WriteFieldEnd();
      }
      if (FldLanguageCd != null && __isset.fldLanguageCd) {
        field.Name = "fldLanguageCd";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldLanguageCd);
        oprot.WriteFieldEnd();
      }
      if (FldName != null && __isset.fldName) {
        field.Name = "fldName";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldName);
        oprot.WriteFieldEnd();
      }
      if (FldDescription != null && __isset.fldDescription) {
        field.Name = "fldDescription";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDescription);
        oprot.WriteFieldEnd();
      }
      if (FldComment != null && __isset.fldComment) {
        field.Name = "fldComment";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldComment);
        oprot.WriteFieldEnd();
      }
      if (FldCountryIsoCd != null && __isset.fldCountryIsoCd) {
        field.Name = "fldCountryIsoCd";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCountryIsoCd);
        oprot.WriteFieldEnd();
      }
      if (FldState != null && __isset.fldState) {
        field.Name = "fldState";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldState);
        oprot.WriteFieldEnd();
      }
      if (FldPostalCode != null && __isset.fldPostalCode) {
        field.Name = "fldPostalCode";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPostalCode);
        oprot.WriteFieldEnd();
      }
      if (FldCityName != null && __isset.fldCityName) {
        field.Name = "fldCityName";
        field.Type = TType.String;
        field.ID = 10;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCityName);
        oprot.WriteFieldEnd();
      }
      if (FldPostBox != null && __isset.fldPostBox) {
        field.Name = "fldPostBox";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPostBox);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine1 != null && __isset.fldAddressLine1) {
        field.Name = "fldAddressLine1";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine1);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine2 != null && __isset.fldAddressLine2) {
        field.Name = "fldAddressLine2";
        field.Type = TType.String;
        field.ID = 13;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine2);
        oprot.WriteFieldEnd();
      }
      if (FldAddressLine3 != null && __isset.fldAddressLine3) {
        field.Name = "fldAddressLine3";
        field.Type = TType.String;
        field.ID = 14;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldAddressLine3);
        oprot.WriteFieldEnd();
      }
      // Required doubles are emitted without any condition, so default 0 values are sent when they
      // were never set.
      field.Name = "fldBirthdayDt";
      field.Type = TType.Double;
      field.ID = 15;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldBirthdayDt);
      oprot.WriteFieldEnd();
      field.Name = "fldStartEmploymentDt";
      field.Type = TType.Double;
      field.ID = 16;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldStartEmploymentDt);
      oprot.WriteFieldEnd();
      field.Name = "fldEndDeploymentDt";
      field.Type = TType.Double;
      field.ID = 17;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FldEndDeploymentDt);
      oprot.WriteFieldEnd();
      if (FldDummy200 != null && __isset.fldDummy200) {
        field.Name = "fldDummy200";
        field.Type = TType.String;
        field.ID = 18;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy200);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 19;
      oprot.WriteFieldBegin(field);
      // The nested struct writes its own begin, fields, stop and end inside this field's framing.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // Marks the end of the fields, which is what stops the Read loop on the other side.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Lists FldId, the doubles and TGLBReturn every time. Optional strings appear under the same
  /// flag-and-non-null test that Write uses.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TRELEMPLOStruct(");
    __sb.Append(", FldId: ");
    __sb.Append(FldId);
    if (FldStateCd != null && __isset.fldStateCd) {
      __sb.Append(", FldStateCd: ");
      __sb.Append(FldStateCd);
    }
    if (FldLanguageCd != null && __isset.fldLanguageCd) {
      __sb.Append(", FldLanguageCd: ");
      __sb.Append(FldLanguageCd);
    }
    if (FldName != null && __isset.fldName) {
      __sb.Append(", FldName: ");
      __sb.Append(FldName);
    }
    if (FldDescription != null && __isset.fldDescription) {
      __sb.Append(", FldDescription: ");
      __sb.Append(FldDescription);
    }
    if (FldComment != null && __isset.fldComment) {
      __sb.Append(", FldComment: ");
      __sb.Append(FldComment);
    }
    if (FldCountryIsoCd != null && __isset.fldCountryIsoCd) {
      __sb.Append(", FldCountryIsoCd: ");
      __sb.Append(FldCountryIsoCd);
    }
    if (FldState != null && __isset.fldState) {
      __sb.Append(", FldState: ");
      __sb.Append(FldState);
    }
    if (FldPostalCode != null && __isset.fldPostalCode) {
      __sb.Append(", FldPostalCode: ");
      __sb.Append(FldPostalCode);
    }
    if (FldCityName != null && __isset.fldCityName) {
      __sb.Append(", FldCityName: ");
      __sb.Append(FldCityName);
    }
    if (FldPostBox != null && __isset.fldPostBox) {
      __sb.Append(", FldPostBox: ");
      __sb.Append(FldPostBox);
    }
    if (FldAddressLine1 != null && __isset.fldAddressLine1) {
      __sb.Append(", FldAddressLine1: ");
      __sb.Append(FldAddressLine1);
    }
    if (FldAddressLine2 != null && __isset.fldAddressLine2) {
      __sb.Append(", FldAddressLine2: ");
      __sb.Append(FldAddressLine2);
    }
    if (FldAddressLine3 != null && __isset.fldAddressLine3) {
      __sb.Append(", FldAddressLine3: ");
      __sb.Append(FldAddressLine3);
    }
    __sb.Append(", FldBirthdayDt: ");
    __sb.Append(FldBirthdayDt);
    __sb.Append(", FldStartEmploymentDt: ");
    __sb.Append(FldStartEmploymentDt);
    __sb.Append(", FldEndDeploymentDt: ");
    __sb.Append(FldEndDeploymentDt);
    if (FldDummy200 != null && __isset.fldDummy200) {
      __sb.Append(", FldDummy200: ");
      __sb.Append(FldDummy200);
    }
    __sb.Append(", TGLBReturn: ");
    // Prints "<null>" for a missing nested struct instead of throwing.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

  /// <summary>
  /// Holds one presence flag per optional string. The required members have no entry here.
  /// </summary>
  [Serializable]
  public struct Isset {
    public bool fldStateCd;
    public bool fldLanguageCd;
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
    public bool fldDummy200;
  }

}
