using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// An image fetched by the service, as raw bytes, with the call status. The status is required.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TImageStruct : TBase
{
  private byte[] _Image;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool Image;
  }

  public TGLBReturnStruct TGLBReturnStruct { get; set; }

  public byte[] Image
  {
    get
    {
      return _Image;
    }
    set
    {
      __isset.Image = true;
      this._Image = value;
    }
  }

  public Isset __isset;

  public TImageStruct() {
  }

  public TImageStruct(TGLBReturnStruct TGLBReturnStruct) : this() {
    this.TGLBReturnStruct = TGLBReturnStruct;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_TGLBReturnStruct = false;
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
              TGLBReturnStruct = new TGLBReturnStruct();
              TGLBReturnStruct.Read(iprot);
              isset_TGLBReturnStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              Image = iprot.ReadBinary();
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
      if (!isset_TGLBReturnStruct)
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
      TStruct struc = new TStruct("TImageStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturnStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturnStruct.Write(oprot);
      oprot.WriteFieldEnd();
      if (Image != null && __isset.Image) {
        field.Name = "Image";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteBinary(Image);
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
    StringBuilder __sb = new StringBuilder("TImageStruct(");
    __sb.Append("TGLBReturnStruct: ");
    __sb.Append(TGLBReturnStruct== null ? "<null>" : TGLBReturnStruct.ToString());
    if (Image != null && __isset.Image) {
      __sb.Append(", Image: ");
      __sb.Append(Image);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
