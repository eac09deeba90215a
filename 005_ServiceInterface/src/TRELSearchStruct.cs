using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#if (!SILVERLIGHT)
[Serializable]
#endif
public class TRELSearchStruct : TBase
{
  private string _PointerTable;
  private string _PointerCd;
  private string _Display1;
  private string _Display2;
  private string _Display3;
  private string _Display4;
  private string _Display5;
  private string _ExtraInformation1;
  private string _ExtraInformation2;
  private string _ExtraInformation3;
  private string _ExtraInformation4;
  private string _ExtraInformation5;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool PointerTable;
    public bool PointerCd;
    public bool Display1;
    public bool Display2;
    public bool Display3;
    public bool Display4;
    public bool Display5;
    public bool ExtraInformation1;
    public bool ExtraInformation2;
    public bool ExtraInformation3;
    public bool ExtraInformation4;
    public bool ExtraInformation5;
  }

  public string PointerTable
  {
    get
    {
      return _PointerTable;
    }
    set
    {
      __isset.PointerTable = true;
      this._PointerTable = value;
    }
  }

  public string PointerCd
  {
    get
    {
      return _PointerCd;
    }
    set
    {
      __isset.PointerCd = true;
      this._PointerCd = value;
    }
  }

  public long PointerId { get; set; }

  public string Display1
  {
    get
    {
      return _Display1;
    }
    set
    {
      __isset.Display1 = true;
      this._Display1 = value;
    }
  }

  public string Display2
  {
    get
    {
      return _Display2;
    }
    set
    {
      __isset.Display2 = true;
      this._Display2 = value;
    }
  }

  public string Display3
  {
    get
    {
      return _Display3;
    }
    set
    {
      __isset.Display3 = true;
      this._Display3 = value;
    }
  }

  public string Display4
  {
    get
    {
      return _Display4;
    }
    set
    {
      __isset.Display4 = true;
      this._Display4 = value;
    }
  }

  public string Display5
  {
    get
    {
      return _Display5;
    }
    set
    {
      __isset.Display5 = true;
      this._Display5 = value;
    }
  }

  public string ExtraInformation1
  {
    get
    {
      return _ExtraInformation1;
    }
    set
    {
      __isset.ExtraInformation1 = true;
      this._ExtraInformation1 = value;
    }
  }

  public string ExtraInformation2
  {
    get
    {
      return _ExtraInformation2;
    }
    set
    {
      __isset.ExtraInformation2 = true;
      this._ExtraInformation2 = value;
    }
  }

  public string ExtraInformation3
  {
    get
    {
      return _ExtraInformation3;
    }
    set
    {
      __isset.ExtraInformation3 = true;
      this._ExtraInformation3 = value;
    }
  }

  public string ExtraInformation4
  {
    get
    {
      return _ExtraInformation4;
    }
    set
    {
      __isset.ExtraInformation4 = true;
      this._ExtraInformation4 = value;
    }
  }

  public string ExtraInformation5
  {
    get
    {
      return _ExtraInformation5;
    }
    set
    {
      __isset.ExtraInformation5 = true;
      this._ExtraInformation5 = value;
    }
  }

  public int Status { get; set; }

  public Isset __isset;

  public TRELSearchStruct()
  {
  }

  public TRELSearchStruct(long PointerId, int Status) : this()
  {
    this.PointerId = PointerId;
    this.Status = Status;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_PointerId = false;
      bool isset_Status = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              PointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              PointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.I64) {
              PointerId = iprot.ReadI64();
              isset_PointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              Display1 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String) {
              Display2 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String) {
              Display3 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              Display4 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              Display5 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              ExtraInformation1 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.String) {
              ExtraInformation2 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              ExtraInformation3 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              ExtraInformation4 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.String) {
              ExtraInformation5 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.I32) {
              Status = iprot.ReadI32();
              isset_Status = true;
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
      if (!isset_PointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_Status)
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
      TStruct struc = new TStruct("TRELSearchStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (PointerTable != null && __isset.PointerTable) {
        field.Name = "PointerTable";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PointerTable);
        oprot.WriteFieldEnd();
      }
      if (PointerCd != null && __isset.PointerCd) {
        field.Name = "PointerCd";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "PointerId";
      field.Type = TType.I64;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(PointerId);
      oprot.WriteFieldEnd();
      if (Display1 != null && __isset.Display1) {
        field.Name = "Display1";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Display1);
        oprot.WriteFieldEnd();
      }
      if (Display2 != null && __isset.Display2) {
        field.Name = "Display2";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Display2);
        oprot.WriteFieldEnd();
      }
      if (Display3 != null && __isset.Display3) {
        field.Name = "Display3";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Display3);
        oprot.WriteFieldEnd();
      }
      if (Display4 != null && __isset.Display4) {
        field.Name = "Display4";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Display4);
        oprot.WriteFieldEnd();
      }
      if (Display5 != null && __isset.Display5) {
        field.Name = "Display5";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Display5);
        oprot.WriteFieldEnd();
      }
      if (ExtraInformation1 != null && __isset.ExtraInformation1) {
        field.Name = "ExtraInformation1";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExtraInformation1);
        oprot.WriteFieldEnd();
      }
      if (ExtraInformation2 != null && __isset.ExtraInformation2) {
        field.Name = "ExtraInformation2";
        field.Type = TType.String;
        field.ID = 10;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExtraInformation2);
        oprot.WriteFieldEnd();
      }
      if (ExtraInformation3 != null && __isset.ExtraInformation3) {
        field.Name = "ExtraInformation3";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExtraInformation3);
        oprot.WriteFieldEnd();
      }
      if (ExtraInformation4 != null && __isset.ExtraInformation4) {
        field.Name = "ExtraInformation4";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExtraInformation4);
        oprot.WriteFieldEnd();
      }
      if (ExtraInformation5 != null && __isset.ExtraInformation5) {
        field.Name = "ExtraInformation5";
        field.Type = TType.String;
        field.ID = 13;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExtraInformation5);
        oprot.WriteFieldEnd();
      }
      field.Name = "Status";
      field.Type = TType.I32;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteI32(Status);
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
    StringBuilder __sb = new StringBuilder("TRELSearchStruct(");
    bool __first = true;
    if (PointerTable != null && __isset.PointerTable) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PointerTable: ");
      __sb.Append(PointerTable);
    }
    if (PointerCd != null && __isset.PointerCd) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PointerCd: ");
      __sb.Append(PointerCd);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("PointerId: ");
    __sb.Append(PointerId);
    if (Display1 != null && __isset.Display1) {
      __sb.Append(", Display1: ");
      __sb.Append(Display1);
    }
    if (Display2 != null && __isset.Display2) {
      __sb.Append(", Display2: ");
      __sb.Append(Display2);
    }
    if (Display3 != null && __isset.Display3) {
      __sb.Append(", Display3: ");
      __sb.Append(Display3);
    }
    if (Display4 != null && __isset.Display4) {
      __sb.Append(", Display4: ");
      __sb.Append(Display4);
    }
    if (Display5 != null && __isset.Display5) {
      __sb.Append(", Display5: ");
      __sb.Append(Display5);
    }
    if (ExtraInformation1 != null && __isset.ExtraInformation1) {
      __sb.Append(", ExtraInformation1: ");
      __sb.Append(ExtraInformation1);
    }
    if (ExtraInformation2 != null && __isset.ExtraInformation2) {
      __sb.Append(", ExtraInformation2: ");
      __sb.Append(ExtraInformation2);
    }
    if (ExtraInformation3 != null && __isset.ExtraInformation3) {
      __sb.Append(", ExtraInformation3: ");
      __sb.Append(ExtraInformation3);
    }
    if (ExtraInformation4 != null && __isset.ExtraInformation4) {
      __sb.Append(", ExtraInformation4: ");
      __sb.Append(ExtraInformation4);
    }
    if (ExtraInformation5 != null && __isset.ExtraInformation5) {
      __sb.Append(", ExtraInformation5: ");
      __sb.Append(ExtraInformation5);
    }
    __sb.Append(", Status: ");
    __sb.Append(Status);
    __sb.Append(")");
    return __sb.ToString();
  }

}
