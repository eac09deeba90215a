/*
 * Defines a Thrift-serializable record with two required members, a short FldStateCd (field 2) and
 * a nested TGLBReturnStruct (field 8), plus six optional strings whose presence is tracked in
 * __isset. Read loops over the incoming fields until Stop, skipping unknown or mistyped ones, then
 * throws INVALID_DATA if either required member was not received. Write emits fields 1 to 8 in
 * order and omits strings that are null or whose flag is not set. TARTTRANSStructColl reads and
 * writes lists of these records through the same two methods.
 */
#pragma warning disable 1591

using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;


[Serializable]
public class TARTTRANSStruct : TBase
{
  private string _fldType;
  private string _fldCode;
  private string _fldShortCode;
  private string _fldIntCompCode;
  private string _fldIsAlter;
  private string _fldDummy10;

  /// <summary>
  /// Setters raise these flags, including when assigning null; only code outside this class can
  /// lower them.
  /// </summary>
  public Isset __isset;

  public string FldType
  {
    get
    {
      return _fldType;
    }
    set
    {
      __isset.fldType = true;
      this._fldType = value;
    }
  }

  /// <summary>
  /// Field 2, sent as I16. Unlike the string FldStateCd of TARTARTICStruct_V1, this one has no
  /// presence flag and is always written.
  /// </summary>
  public short FldStateCd { get; set; }

  public string FldCode
  {
    get
    {
      return _fldCode;
    }
    set
    {
      __isset.fldCode = true;
      this._fldCode = value;
    }
  }

  public string FldShortCode
  {
    get
    {
      return _fldShortCode;
    }
    set
    {
      __isset.fldShortCode = true;
      this._fldShortCode = value;
    }
  }

  public string FldIntCompCode
  {
    get
    {
      return _fldIntCompCode;
    }
    set
    {
      __isset.fldIntCompCode = true;
      this._fldIntCompCode = value;
    }
  }

  public string FldIsAlter
  {
    get
    {
      return _fldIsAlter;
    }
    set
    {
      __isset.fldIsAlter = true;
      this._fldIsAlter = value;
    }
  }

  public string FldDummy10
  {
    get
    {
      return _fldDummy10;
    }
    set
    {
      __isset.fldDummy10 = true;
      this._fldDummy10 = value;
    }
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public TARTTRANSStruct()
  {
  }

  /// <summary>
  /// Sets only the two required members; the strings stay null with their flags false until
  /// assigned through their setters.
  /// </summary>
  public TARTTRANSStruct(short fldStateCd, TGLBReturnStruct TGLBReturn) : this()
  {
    this.FldStateCd = fldStateCd;
    this.TGLBReturn = TGLBReturn;
  }

  [Serializable]
  public struct Isset
  {
    public bool fldType;
    public bool fldCode;
    public bool fldShortCode;
    public bool fldIntCompCode;
    public bool fldIsAlter;
    public bool fldDummy10;
  }

  /// <summary>
  /// Reading does not reset existing values or flags, so reusing an instance can carry strings over
  /// from an earlier read.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_fldStateCd = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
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
            if (field.Type == TType.String)
            {
              FldType = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            // A field 2 arriving with any type other than I16 is skipped, which leaves
            // isset_fldStateCd false and makes the later check throw.
            if (field.Type == TType.I16)
            {
              FldStateCd = iprot.ReadI16();
              isset_fldStateCd = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String)
            {
              FldCode = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String)
            {
              FldShortCode = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String)
            {
              FldIntCompCode = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String)
            {
              FldIsAlter = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String)
            {
              FldDummy10 = iprot.ReadString();
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.Struct)
            {
              // Each occurrence creates a new nested instance, whose Read consumes the nested
              // struct up to its own Stop.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // These checks follow ReadStructEnd, so the full struct has already been consumed when a
      // missing member causes the throw.
      if (!isset_fldStateCd)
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
  /// Write expects TGLBReturn to be non-null, because its Write is called without a check.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TARTTRANSStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // Field 1 comes before the required field 2, so the output stays in ascending ID order even
      // when FldType is omitted.
      if (FldType != null && __isset.fldType)
      {
        field.Name = "fldType";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldType);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldStateCd";
      field.Type = TType.I16;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(FldStateCd);
      oprot.WriteFieldEnd();
      if (FldCode != null && __isset.fldCode)
      {
        field.Name = "fldCode";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldCode);
        oprot.WriteFieldEnd();
      }
      if (FldShortCode != null && __isset.fldShortCode)
      {
        field.Name = "fldShortCode";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldShortCode);
        oprot.WriteFieldEnd();
      }
      if (FldIntCompCode != null && __isset.fldIntCompCode)
      {
        field.Name = "fldIntCompCode";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldIntCompCode);
        oprot.WriteFieldEnd();
      }
      if (FldIsAlter != null && __isset.fldIsAlter)
      {
        field.Name = "fldIsAlter";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldIsAlter);
        oprot.WriteFieldEnd();
      }
      if (FldDummy10 != null && __isset.fldDummy10)
      {
        field.Name = "fldDummy10";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy10);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 8;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TARTTRANSStruct(");
    // __first decides whether a separator is needed. With FldType null and FldStateCd 3 the text
    // begins "TARTTRANSStruct(FldStateCd: 3"; with FldType "A" it begins "TARTTRANSStruct(FldType:
    // A, FldStateCd: 3".
    bool __first = true;
    if (FldType != null && __isset.fldType)
    {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FldType: ");
      __sb.Append(FldType);
    }
    // FldStateCd is always printed, so every later field can use a fixed ", " prefix.
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FldStateCd: ");
    __sb.Append(FldStateCd);
    if (FldCode != null && __isset.fldCode)
    {
      __sb.Append(", FldCode: ");
      __sb.Append(FldCode);
    }
    if (FldShortCode != null && __isset.fldShortCode)
    {
      __sb.Append(", FldShortCode: ");
      __sb.Append(FldShortCode);
    }
    if (FldIntCompCode != null && __isset.fldIntCompCode)
    {
      __sb.Append(", FldIntCompCode: ");
      __sb.Append(FldIntCompCode);
    }
    if (FldIsAlter != null && __isset.fldIsAlter)
    {
      __sb.Append(", FldIsAlter: ");
      __sb.Append(FldIsAlter);
    }
    if (FldDummy10 != null && __isset.fldDummy10)
    {
      __sb.Append(", FldDummy10: ");
      __sb.Append(FldDummy10);
    }
    __sb.Append(", TGLBReturn: ");
    // A null TGLBReturn prints as "<null>" instead of throwing, unlike Write.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }
}
