using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// One supplier stock entry.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TEIFStockInfoStruct : TBase
{
  public double QuantityInStock { get; set; }

  public TEIFStockInfoStruct() {
  }

  public TEIFStockInfoStruct(double QuantityInStock) : this() {
    this.QuantityInStock = QuantityInStock;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_QuantityInStock = false;
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Double) {
              QuantityInStock = iprot.ReadDouble();
              isset_QuantityInStock = true;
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
      if (!isset_QuantityInStock)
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
      TStruct struc = new TStruct("TEIFStockInfoStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "QuantityInStock";
      field.Type = TType.Double;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(QuantityInStock);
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
    StringBuilder __sb = new StringBuilder("TEIFStockInfoStruct(");
    __sb.Append("QuantityInStock: ");
    __sb.Append(QuantityInStock);
    __sb.Append(")");
    return __sb.ToString();
  }

}
