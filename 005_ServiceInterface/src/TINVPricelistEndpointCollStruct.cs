using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Wrapper around a list of TINVPricelistEndpointStruct with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TINVPricelistEndpointCollStruct : TBase
{
  private List<TINVPricelistEndpointStruct> _FlxTINVPricelistEndpointStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool FlxTINVPricelistEndpointStructColl;
  }

  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public List<TINVPricelistEndpointStruct> FlxTINVPricelistEndpointStructColl
  {
    get
    {
      return _FlxTINVPricelistEndpointStructColl;
    }
    set
    {
      __isset.FlxTINVPricelistEndpointStructColl = true;
      this._FlxTINVPricelistEndpointStructColl = value;
    }
  }

  public Isset __isset;

  public TINVPricelistEndpointCollStruct() {
  }

  public TINVPricelistEndpointCollStruct(TGLBReturnStruct FlxTGLBReturn) : this() {
    this.FlxTGLBReturn = FlxTGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_FlxTGLBReturn = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Struct) {
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_FlxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List) {
              {
                FlxTINVPricelistEndpointStructColl = new List<TINVPricelistEndpointStruct>();
                TList _list1 = iprot.ReadListBegin();
                for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                {
                  TINVPricelistEndpointStruct _elem2;
                  _elem2 = new TINVPricelistEndpointStruct();
                  _elem2.Read(iprot);
                  FlxTINVPricelistEndpointStructColl.Add(_elem2);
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
      if (!isset_FlxTGLBReturn)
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
      TStruct struc = new TStruct("TINVPricelistEndpointCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (FlxTINVPricelistEndpointStructColl != null && __isset.FlxTINVPricelistEndpointStructColl) {
        field.Name = "flxTINVPricelistEndpointStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, FlxTINVPricelistEndpointStructColl.Count));
          foreach (TINVPricelistEndpointStruct _iter3 in FlxTINVPricelistEndpointStructColl)
          {
            _iter3.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TINVPricelistEndpointCollStruct(");
    __sb.Append("FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    if (FlxTINVPricelistEndpointStructColl != null && __isset.FlxTINVPricelistEndpointStructColl) {
      __sb.Append(", FlxTINVPricelistEndpointStructColl: ");
      __sb.Append(FlxTINVPricelistEndpointStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
