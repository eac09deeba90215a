using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// One property value (property id FldPRPPR_ID) for the record named by FldPointerTable and
/// FldPointerCd: FldValue as text, FldLongValue as number.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TPRPPRPVAStruct : TBase
{
  private string _FldPointerTable;
  private string _FldPointerCd;
  private string _FldValue;
  private string _FldDummy200;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool FldPointerTable;
    public bool FldPointerCd;
    public bool FldValue;
    public bool FldDummy200;
  }

  public long FldPRPPR_ID { get; set; }

  public string FldPointerTable
  {
    get
    {
      return _FldPointerTable;
    }
    set
    {
      __isset.FldPointerTable = true;
      this._FldPointerTable = value;
    }
  }

  public string FldPointerCd
  {
    get
    {
      return _FldPointerCd;
    }
    set
    {
      __isset.FldPointerCd = true;
      this._FldPointerCd = value;
    }
  }

  public string FldValue
  {
    get
    {
      return _FldValue;
    }
    set
    {
      __isset.FldValue = true;
      this._FldValue = value;
    }
  }

  public long FldLongValue { get; set; }

  public string FldDummy200
  {
    get
    {
      return _FldDummy200;
    }
    set
    {
      __isset.FldDummy200 = true;
      this._FldDummy200 = value;
    }
  }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public Isset __isset;

  public TPRPPRPVAStruct() {
  }

  public TPRPPRPVAStruct(long FldPRPPR_ID, long FldLongValue, TGLBReturnStruct TGLBReturn) : this() {
    this.FldPRPPR_ID = FldPRPPR_ID;
    this.FldLongValue = FldLongValue;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_FldPRPPR_ID = false;
      bool isset_FldLongValue = false;
      bool isset_TGLBReturn = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.I64) {
              FldPRPPR_ID = iprot.ReadI64();
              isset_FldPRPPR_ID = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              FldPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FldPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              FldValue = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.I64) {
              FldLongValue = iprot.ReadI64();
              isset_FldLongValue = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String) {
              FldDummy200 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.Struct) {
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
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      if (!isset_FldPRPPR_ID)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_FldLongValue)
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
      TStruct struc = new TStruct("TPRPPRPVAStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "fldPRPPR_ID";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldPRPPR_ID);
      oprot.WriteFieldEnd();
      if (FldPointerTable != null && __isset.FldPointerTable) {
        field.Name = "fldPointerTable";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPointerTable);
        oprot.WriteFieldEnd();
      }
      if (FldPointerCd != null && __isset.FldPointerCd) {
        field.Name = "fldPointerCd";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldPointerCd);
        oprot.WriteFieldEnd();
      }
      if (FldValue != null && __isset.FldValue) {
        field.Name = "fldValue";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldValue);
        oprot.WriteFieldEnd();
      }
      field.Name = "fldLongValue";
      field.Type = TType.I64;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FldLongValue);
      oprot.WriteFieldEnd();
      if (FldDummy200 != null && __isset.FldDummy200) {
        field.Name = "fldDummy200";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FldDummy200);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 7;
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

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TPRPPRPVAStruct(");
    __sb.Append("FldPRPPR_ID: ");
    __sb.Append(FldPRPPR_ID);
    if (FldPointerTable != null && __isset.FldPointerTable) {
      __sb.Append(", FldPointerTable: ");
      __sb.Append(FldPointerTable);
    }
    if (FldPointerCd != null && __isset.FldPointerCd) {
      __sb.Append(", FldPointerCd: ");
      __sb.Append(FldPointerCd);
    }
    if (FldValue != null && __isset.FldValue) {
      __sb.Append(", FldValue: ");
      __sb.Append(FldValue);
    }
    __sb.Append(", FldLongValue: ");
    __sb.Append(FldLongValue);
    if (FldDummy200 != null && __isset.FldDummy200) {
      __sb.Append(", FldDummy200: ");
      __sb.Append(FldDummy200);
    }
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
