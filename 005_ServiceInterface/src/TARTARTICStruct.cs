/*
 * Holds one record for a Thrift service and moves it to and from a Thrift protocol stream. The
 * record has a 64-bit id, seven optional strings, five 16-bit values, a 64-bit group id, one more
 * optional string and a nested TGLBReturnStruct. Read matches each incoming field by its numeric
 * id (1 to 16) and skips any field whose id is unknown or whose type is unexpected. Once the
 * struct has ended, Read throws if any of the eight non-string fields never arrived. Write and
 * ToString both emit an optional string only when it is non-null and its flag in __isset is set;
 * the string setters set those flags, and nothing shown clears them.
 */
#pragma warning disable
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TARTARTICStruct : TBase
{
  /// <summary>
  /// Backing fields for the optional strings; going through the public setters is what marks each
  /// one as present in __isset.
  /// </summary>
  private string _fldName;
  private string _fldDescription1;
  private string _fldDescription2;
  private string _fldDescription3;
  private string _fldStateCd;
  private string _fldDimCd;
  private string _fldBarcode;
  private string _fldDummy192;

  /// <summary>
  /// One flag per optional string. Assigning null through a setter still sets the flag, but Write's
  /// null check then omits the field. Setting a flag here directly, without a value, still leaves
  /// the field omitted while the value is null.
  /// </summary>
  public Isset __isset;

  /// <summary>
  /// Required field 1. It has no presence flag, so Write always sends it, including the default 0
  /// on a fresh instance.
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
  /// Required fields 9 to 13 share the same rules as FldId: Read demands them and Write always
  /// sends them.
  /// </summary>
  public short FldFlagSet1 { get; set; }

  public short FldFlagSet2 { get; set; }

  public short FldFlagSet3 { get; set; }

  public short FldFlagSet4 { get; set; }

  public short FldFlagSet5 { get; set; }

  public long FldGroupId { get; set; }

  public string FldDummy192
  {
    get
    {
      return _fldDummy192;
    }
    set
    {
      __isset.fldDummy192 = true;
      this._fldDummy192 = value;
    }
  }

  /// <summary>
  /// Required field 16. Write calls its Write with no null check, so it must be assigned before
  /// serializing; only ToString accepts null here.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Leaves every flag false, the strings null and TGLBReturn null, so TGLBReturn must be set
  /// before Write is called.
  /// </summary>
  public TARTARTICStruct()
  {
  }

  /// <summary>
  /// Takes exactly the required fields. The strings stay unset with their flags false, so Write
  /// omits them until they are assigned.
  /// </summary>
  public TARTARTICStruct(long fldId, short fldFlagSet1, short fldFlagSet2, short fldFlagSet3, short fldFlagSet4, short fldFlagSet5, long fldGroupId, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldId = fldId;
    this.FldFlagSet1 = fldFlagSet1;
    this.FldFlagSet2 = fldFlagSet2;
    this.FldFlagSet3 = fldFlagSet3;
    this.FldFlagSet4 = fldFlagSet4;
    this.FldFlagSet5 = fldFlagSet5;
    this.FldGroupId = fldGroupId;
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// Fills this instance in place. Fields absent from the stream keep their earlier values, so
  /// reusing an object can carry over old strings and their flags.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    // Paired with the decrement in finally, so the nested TGLBReturn.Read counts toward the
    // protocol's depth limit and the depth is restored even when an exception escapes.
    iprot.IncrementRecursionDepth();
    try
    {
      // These locals track which required fields were seen during this call only, separately from
      // __isset, which covers just the optional strings.
      bool isset_fldId = false;
      bool isset_fldFlagSet1 = false;
      bool isset_fldFlagSet2 = false;
      bool isset_fldFlagSet3 = false;
      bool isset_fldFlagSet4 = false;
      bool isset_fldFlagSet5 = false;
      bool isset_fldGroupId = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      // Fields are dispatched by id, so their order on the wire does not matter; only the Stop
      // marker ends the loop.
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop)
        {
          break;
        }
        switch (field.ID)
        {
          case 1:
            // A type mismatch is skipped rather than rejected, but the flag then stays false. For
            // example, if id 1 arrives as I32, it is skipped and Read throws INVALID_DATA after
            // ReadStructEnd.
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
              // Assigning through the property also sets __isset.fldName, so the string
              // round-trips on the next Write.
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
            if (field.Type == TType.String)
            {
              FldDummy192 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.Struct)
            {
              // A fresh instance is created for each occurrence, so a repeated field 16 replaces
              // the earlier one instead of merging into it.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown ids are skipped, so a sender that adds new fields can still be read.
          default:
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // These checks run only after the whole struct is consumed, and the first missing field
      // throws. Properties already assigned during this call stay set on the object.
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
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Sends the fields in ascending id order inside a depth-counted try/finally, mirroring Read.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TARTARTICStruct");
      oprot.WriteStructBegin(struc);
      // A single TField is reused; each block overwrites Name, Type and ID before calling
      // WriteFieldBegin.
      TField field = new TField();
      field.Name = "fldId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldId);
      oprot.WriteFieldEnd();
      // Both tests are needed. For example, after FldName = null the flag is true but the value is
      // null, so field 2 is omitted; a non-null value written directly to _fldName would also be
      // omitted, because its flag is false.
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
      // Required fields are written unconditionally to match Read's checks, so a default instance
      // sends zeros here.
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
      // Field 15 sits between required fields but follows the same null-and-flag rule as the other
      // strings.
      if (FldDummy192 != null && __isset.fldDummy192)
      {
        field.Name = "fldDummy192";
        field.Type = TType.String;
        field.ID = 15;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy192);
        oprot.WriteFieldEnd();
      }
      // The nested struct writes its own begin, fields, stop and end markers between this field's
      // begin and end.
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 16;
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
  /// Lists the fields in wire order and applies Write's null-and-flag rule, so the text shows what
  /// Write would send for the optional strings.
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TARTARTICStruct(");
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
    if (FldDummy192 != null && __isset.fldDummy192)
    {
      __sb.Append(", FldDummy192: ");
      __sb.Append(FldDummy192);
    }
    __sb.Append(", TGLBReturn: ");
    // This is the only member that tolerates a null TGLBReturn; it prints a placeholder instead.
    __sb.Append(TGLBReturn == null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

  /// <summary>
  /// A value type, so copying __isset copies the flags rather than sharing them. Required fields
  /// have no flag because they are always written.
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
    public bool fldDummy192;
  }

}
