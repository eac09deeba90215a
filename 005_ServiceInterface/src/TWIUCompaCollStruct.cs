using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#if (!SILVERLIGHT)
[Serializable]
#endif
public class TWIUCompaCollStruct : TBase
{
  private List<TWIUCompaStruct> _flxTWIUCompaStructColl;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool flxTWIUCompaStructColl;
  }

  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public List<TWIUCompaStruct> FlxTWIUCompaStructColl
  {
    get
    {
      return _flxTWIUCompaStructColl;
    }
    set
    {
      __isset.flxTWIUCompaStructColl = true;
      this._flxTWIUCompaStructColl = value;
    }
  }

  public Isset __isset;

  public TWIUCompaCollStruct()
  {
  }

  public TWIUCompaCollStruct(TGLBReturnStruct flxTGLBReturn) : this()
  {
    this.FlxTGLBReturn = flxTGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_flxTGLBReturn = false;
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
              isset_flxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List) {
              {
                FlxTWIUCompaStructColl = new List<TWIUCompaStruct>();
                TList list = iprot.ReadListBegin();
                for( int i = 0; i < list.Count; ++i)
                {
                  TWIUCompaStruct elem;
                  elem = new TWIUCompaStruct();
                  elem.Read(iprot);
                  FlxTWIUCompaStructColl.Add(elem);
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
      if (!isset_flxTGLBReturn)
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
      TStruct struc = new TStruct("TWIUCompaCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (FlxTWIUCompaStructColl != null && __isset.flxTWIUCompaStructColl) {
        field.Name = "flxTWIUCompaStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          oprot.WriteListBegin(new TList(TType.Struct, FlxTWIUCompaStructColl.Count));
          foreach (TWIUCompaStruct item in FlxTWIUCompaStructColl)
          {
            item.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TWIUCompaCollStruct(");
    __sb.Append("FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    if (FlxTWIUCompaStructColl != null && __isset.flxTWIUCompaStructColl) {
      __sb.Append(", FlxTWIUCompaStructColl: ");
      __sb.Append(FlxTWIUCompaStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
