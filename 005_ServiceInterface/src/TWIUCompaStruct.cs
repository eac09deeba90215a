using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#if (!SILVERLIGHT)
[Serializable]
#endif
public class TWIUCompaStruct : TBase
{
  private string _flxWiuseRegistrationEMail;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool flxWiuseRegistrationEMail;
  }

  public string FlxWiuseRegistrationEMail
  {
    get
    {
      return _flxWiuseRegistrationEMail;
    }
    set
    {
      __isset.flxWiuseRegistrationEMail = true;
      this._flxWiuseRegistrationEMail = value;
    }
  }

  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public TRELCOMPAStruct_V1 FlxTRELCOMPAStruct_V1 { get; set; }

  public Isset __isset;

  public TWIUCompaStruct()
  {
  }

  public TWIUCompaStruct(TGLBReturnStruct flxTGLBReturn, TRELCOMPAStruct_V1 flxTRELCOMPAStruct_V1) : this()
  {
    this.FlxTGLBReturn = flxTGLBReturn;
    this.FlxTRELCOMPAStruct_V1 = flxTRELCOMPAStruct_V1;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_flxTGLBReturn = false;
      bool isset_flxTRELCOMPAStruct_V1 = false;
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
              FlxWiuseRegistrationEMail = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Struct) {
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_flxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Struct) {
              FlxTRELCOMPAStruct_V1 = new TRELCOMPAStruct_V1();
              FlxTRELCOMPAStruct_V1.Read(iprot);
              isset_flxTRELCOMPAStruct_V1 = true;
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
      if (!isset_flxTGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxTRELCOMPAStruct_V1)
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
      TStruct struc = new TStruct("TWIUCompaStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (FlxWiuseRegistrationEMail != null && __isset.flxWiuseRegistrationEMail) {
        field.Name = "flxWiuseRegistrationEMail";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxWiuseRegistrationEMail);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "flxTRELCOMPAStruct_V1";
      field.Type = TType.Struct;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      FlxTRELCOMPAStruct_V1.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TWIUCompaStruct(");
    bool __first = true;
    if (FlxWiuseRegistrationEMail != null && __isset.flxWiuseRegistrationEMail) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxWiuseRegistrationEMail: ");
      __sb.Append(FlxWiuseRegistrationEMail);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    __sb.Append(", FlxTRELCOMPAStruct_V1: ");
    __sb.Append(FlxTRELCOMPAStruct_V1== null ? "<null>" : FlxTRELCOMPAStruct_V1.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
