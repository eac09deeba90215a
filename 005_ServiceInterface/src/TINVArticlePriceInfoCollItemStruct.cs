using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// One alternative article in a TINVArticlePriceInfoStruct, by name.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TINVArticlePriceInfoCollItemStruct : TBase
{
  private string _FlxArticleName;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool FlxArticleName;
  }

  public string FlxArticleName
  {
    get
    {
      return _FlxArticleName;
    }
    set
    {
      __isset.FlxArticleName = true;
      this._FlxArticleName = value;
    }
  }

  public Isset __isset;

  public TINVArticlePriceInfoCollItemStruct() {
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
              FlxArticleName = iprot.ReadString();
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
      TStruct struc = new TStruct("TINVArticlePriceInfoCollItemStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (FlxArticleName != null && __isset.FlxArticleName) {
        field.Name = "flxArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxArticleName);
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
    StringBuilder __sb = new StringBuilder("TINVArticlePriceInfoCollItemStruct(");
    bool __first = true;
    if (FlxArticleName != null && __isset.FlxArticleName) {
      __first = false;
      __sb.Append("FlxArticleName: ");
      __sb.Append(FlxArticleName);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
