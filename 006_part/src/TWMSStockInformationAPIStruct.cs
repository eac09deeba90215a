/*
 * Carries stock figures for an article over a Thrift protocol. Central and local stock (fields 2
 * and 4) and a return-status struct (field 5) are required, and the article name and delivery time
 * (fields 1 and 3) are optional strings. Read accepts fields in any order and skips unknown IDs
 * and wrong types. It throws INVALID_DATA after the struct end when a required field never
 * arrived. Write emits fields 1 to 5 in order, writing each string only when it is non-null and
 * flagged in __isset by its setter.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TWMSStockInformationAPIStruct : TBase
{
  private string _flxArticleName;
  private string _flxEstimatedDeliveryTime;

  /// <summary>
  /// Raised by the two string setters and never lowered here; Write needs both the flag and a
  /// non-null value.
  /// </summary>
  public Isset __isset;

  public string FlxArticleName
  {
    get
    {
      return _flxArticleName;
    }
    set
    {
      __isset.flxArticleName = true;
      this._flxArticleName = value;
    }
  }

  public double FlxCentralStock { get; set; }

  public string FlxEstimatedDeliveryTime
  {
    get
    {
      return _flxEstimatedDeliveryTime;
    }
    set
    {
      // The flag is set even for null, which Write then ignores because of its null test.
      __isset.flxEstimatedDeliveryTime = true;
      this._flxEstimatedDeliveryTime = value;
    }
  }

  public double FlxLocalStock { get; set; }

  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public TWMSStockInformationAPIStruct()
  {
  }

  /// <summary>
  /// Sets the three required members; both strings stay unflagged and are omitted by Write until
  /// assigned.
  /// </summary>
  public TWMSStockInformationAPIStruct(double flxCentralStock, double flxLocalStock, TGLBReturnStruct flxTGLBReturn) : this()
  {
    this.FlxCentralStock = flxCentralStock;
    this.FlxLocalStock = flxLocalStock;
    this.FlxTGLBReturn = flxTGLBReturn;
  }

  [Serializable]
  public struct Isset
  {
    public bool flxArticleName;
    public bool flxEstimatedDeliveryTime;
  }

  public void Read(TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      // Per-call flags for the required fields, checked once the struct end has been read.
      bool isset_flxCentralStock = false;
      bool isset_flxLocalStock = false;
      bool isset_flxTGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        // A wrong wire type for a known ID is skipped; for fields 2, 4 or 5 this leaves the flag
        // false and ends in INVALID_DATA.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              FlxArticleName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Double) {
              FlxCentralStock = iprot.ReadDouble();
              isset_flxCentralStock = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              FlxEstimatedDeliveryTime = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Double) {
              FlxLocalStock = iprot.ReadDouble();
              isset_flxLocalStock = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Struct) {
              // Each occurrence builds a new instance, so a repeated field 5 replaces the earlier
              // one.
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_flxTGLBReturn = true;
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
      // Runs after ReadStructEnd, so the stream is fully consumed; members read before the failure
      // remain set.
      if (!isset_flxCentralStock)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_flxLocalStock)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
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
      TStruct struc = new TStruct("TWMSStockInformationAPIStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // Optional field 1 needs both a non-null value and its flag, so the output may start
      // directly with field 2.
      if (FlxArticleName != null && __isset.flxArticleName) {
        field.Name = "flxArticleName";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxArticleName);
        oprot.WriteFieldEnd();
      }
      // Required doubles have no presence flag and are written even when they hold the default 0.
      field.Name = "flxCentralStock";
      field.Type = TType.Double;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxCentralStock);
      oprot.WriteFieldEnd();
      if (FlxEstimatedDeliveryTime != null && __isset.flxEstimatedDeliveryTime) {
        field.Name = "flxEstimatedDeliveryTime";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxEstimatedDeliveryTime);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxLocalStock";
      field.Type = TType.Double;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(FlxLocalStock);
      oprot.WriteFieldEnd();
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      // No null test, so FlxTGLBReturn must be assigned before Write.
      FlxTGLBReturn.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TWMSStockInformationAPIStruct(");
    // __first adds the comma before FlxCentralStock only after an article name. Without one the
    // text starts TWMSStockInformationAPIStruct(FlxCentralStock: 0; with name X it starts
    // TWMSStockInformationAPIStruct(FlxArticleName: X, FlxCentralStock: 0.
    bool __first = true;
    if (FlxArticleName != null && __isset.flxArticleName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxArticleName: ");
      __sb.Append(FlxArticleName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxCentralStock: ");
    __sb.Append(FlxCentralStock);
    if (FlxEstimatedDeliveryTime != null && __isset.flxEstimatedDeliveryTime) {
      __sb.Append(", FlxEstimatedDeliveryTime: ");
      __sb.Append(FlxEstimatedDeliveryTime);
    }
    __sb.Append(", FlxLocalStock: ");
    __sb.Append(FlxLocalStock);
    __sb.Append(", FlxTGLBReturn: ");
    // Null-safe, unlike Write, so an unfilled object can still be printed.
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
