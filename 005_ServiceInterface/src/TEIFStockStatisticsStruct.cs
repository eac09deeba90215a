using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Reply of EIF00_GetStockStatistics_V0: the call status.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TEIFStockStatisticsStruct : TBase
{
  public TGLBReturnStruct TGLBReturn { get; set; }

  public TEIFStockStatisticsStruct() {
  }

  public TEIFStockStatisticsStruct(TGLBReturnStruct TGLBReturn) : this() {
    this.TGLBReturn = TGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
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
      TStruct struc = new TStruct("TEIFStockStatisticsStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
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
    StringBuilder __sb = new StringBuilder("TEIFStockStatisticsStruct(");
    __sb.Append("TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
