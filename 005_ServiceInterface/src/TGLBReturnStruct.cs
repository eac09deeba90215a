using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Outcome of a service call: ReturnCode 0 is success; Message carries the text (or a value such as a
/// request id). ReturnCode is required; Message is optional.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TGLBReturnStruct : TBase
{
  private string _Message;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool Message;
  }

  public short ReturnCode { get; set; }

  public string Message
  {
    get
    {
      return _Message;
    }
    set
    {
      __isset.Message = true;
      this._Message = value;
    }
  }

  public Isset __isset;

  public TGLBReturnStruct() {
  }

  public TGLBReturnStruct(short ReturnCode) : this() {
    this.ReturnCode = ReturnCode;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_ReturnCode = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.I16) {
              ReturnCode = iprot.ReadI16();
              isset_ReturnCode = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              Message = iprot.ReadString();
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
      if (!isset_ReturnCode)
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
      TStruct struc = new TStruct("TGLBReturnStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "ReturnCode";
      field.Type = TType.I16;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(ReturnCode);
      oprot.WriteFieldEnd();
      if (Message != null && __isset.Message) {
        field.Name = "Message";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Message);
        oprot.WriteFieldEnd();
      }
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TGLBReturnStruct(");
    __sb.Append("ReturnCode: ");
    __sb.Append(ReturnCode);
    if (Message != null && __isset.Message) {
      __sb.Append(", Message: ");
      __sb.Append(Message);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
