using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// One price-list endpoint: its id, address and the brands it serves.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TINVPricelistEndpointStruct : TBase
{
  private string _FlxEndpoint;
  private List<string> _FlxBrandCollObs;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool FlxEndpoint;
    public bool FlxBrandCollObs;
  }

  public long FlxEndpointId { get; set; }

  public string FlxEndpoint
  {
    get
    {
      return _FlxEndpoint;
    }
    set
    {
      __isset.FlxEndpoint = true;
      this._FlxEndpoint = value;
    }
  }

  public List<string> FlxBrandCollObs
  {
    get
    {
      return _FlxBrandCollObs;
    }
    set
    {
      __isset.FlxBrandCollObs = true;
      this._FlxBrandCollObs = value;
    }
  }

  public Isset __isset;

  public TINVPricelistEndpointStruct() {
  }

  public TINVPricelistEndpointStruct(long FlxEndpointId) : this() {
    this.FlxEndpointId = FlxEndpointId;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_FlxEndpointId = false;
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
              FlxEndpointId = iprot.ReadI64();
              isset_FlxEndpointId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              FlxEndpoint = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.List) {
              {
                FlxBrandCollObs = new List<string>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  string _elem2;
                  _elem2 = iprot.ReadString();
                  FlxBrandCollObs.Add(_elem2);
                }
                iprot.ReadListEnd();
              }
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
      if (!isset_FlxEndpointId)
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
      TStruct struc = new TStruct("TINVPricelistEndpointStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "flxEndpointId";
      field.Type = TType.I64;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(FlxEndpointId);
      oprot.WriteFieldEnd();
      if (FlxEndpoint != null && __isset.FlxEndpoint) {
        field.Name = "flxEndpoint";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxEndpoint);
        oprot.WriteFieldEnd();
      }
      if (FlxBrandCollObs != null && __isset.FlxBrandCollObs) {
        field.Name = "flxBrandCollObs";
        field.Type = TType.List;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.String, FlxBrandCollObs.Count));
          foreach (string _iter3 in FlxBrandCollObs)
          {
            oprot.WriteString(_iter3);
          }
          oprot.WriteListEnd();
        }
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
    StringBuilder __sb = new StringBuilder("TINVPricelistEndpointStruct(");
    __sb.Append("FlxEndpointId: ");
    __sb.Append(FlxEndpointId);
    if (FlxEndpoint != null && __isset.FlxEndpoint) {
      __sb.Append(", FlxEndpoint: ");
      __sb.Append(FlxEndpoint);
    }
    if (FlxBrandCollObs != null && __isset.FlxBrandCollObs) {
      __sb.Append(", FlxBrandCollObs: ");
      __sb.Append(FlxBrandCollObs);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
