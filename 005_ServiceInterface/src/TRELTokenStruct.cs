using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#if (!SILVERLIGHT)
[Serializable]
#endif
public class TRELTokenStruct : TBase
{
  private string _EmailAddress;
  private string _Token;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool EmailAddress;
    public bool Token;
  }

  public string EmailAddress
  {
    get
    {
      return _EmailAddress;
    }
    set
    {
      __isset.EmailAddress = true;
      this._EmailAddress = value;
    }
  }

  public string Token
  {
    get
    {
      return _Token;
    }
    set
    {
      __isset.Token = true;
      this._Token = value;
    }
  }

  public double TokenValidUntil { get; set; }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public Isset __isset;

  public TRELTokenStruct()
  {
  }

  public TRELTokenStruct(double TokenValidUntil, TGLBReturnStruct TGLBReturn) : this()
  {
    this.TokenValidUntil = TokenValidUntil;
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TokenValidUntil = false;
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
            if (field.Type == TType.String) {
              EmailAddress = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              Token = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Double) {
              TokenValidUntil = iprot.ReadDouble();
              isset_TokenValidUntil = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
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
      if (!isset_TokenValidUntil)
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
      TStruct struc = new TStruct("TRELTokenStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (EmailAddress != null && __isset.EmailAddress) {
        field.Name = "EmailAddress";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(EmailAddress);
        oprot.WriteFieldEnd();
      }
      if (Token != null && __isset.Token) {
        field.Name = "Token";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Token);
        oprot.WriteFieldEnd();
      }
      field.Name = "TokenValidUntil";
      field.Type = TType.Double;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(TokenValidUntil);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 4;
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
    StringBuilder __sb = new StringBuilder("TRELTokenStruct(");
    bool __first = true;
    if (EmailAddress != null && __isset.EmailAddress) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("EmailAddress: ");
      __sb.Append(EmailAddress);
    }
    if (Token != null && __isset.Token) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("Token: ");
      __sb.Append(Token);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("TokenValidUntil: ");
    __sb.Append(TokenValidUntil);
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
