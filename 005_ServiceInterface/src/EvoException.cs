using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// The service's own error: a _Process method catches it from the handler and sends it as field 1
/// of the result, and the client's recv_ method throws it again. ErrorMessage (field 1) is
/// optional and is what Message returns.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class EvoException : TException, TBase
{
  private string _ErrorMessage;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool ErrorMessage;
  }

  public string ErrorMessage
  {
    get
    {
      return _ErrorMessage;
    }
    set
    {
      __isset.ErrorMessage = true;
      this._ErrorMessage = value;
    }
  }

  public Isset __isset;

  public EvoException() {
  }

  public EvoException(string message) : this() {
    this.ErrorMessage = message;
  }

  public override string Message
  {
    get
    {
      return ErrorMessage ?? base.Message;
    }
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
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
              ErrorMessage = iprot.ReadString();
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
      TStruct struc = new TStruct("EvoException");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (ErrorMessage != null && __isset.ErrorMessage) {
        field.Name = "ErrorMessage";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ErrorMessage);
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
    StringBuilder __sb = new StringBuilder("EvoException(");
    if (ErrorMessage != null && __isset.ErrorMessage) {
      __sb.Append("ErrorMessage: ");
      __sb.Append(ErrorMessage);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
