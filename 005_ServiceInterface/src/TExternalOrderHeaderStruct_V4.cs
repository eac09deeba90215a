using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Header of an order sent by the client: vehicle, dates (OLE Automation doubles), remark, search
/// method, reference tag and delivery relation.
/// </summary>
#if (!SILVERLIGHT)
[Serializable]
#endif
public class TExternalOrderHeaderStruct_V4 : TBase
{
  private string _File;
  private string _Licenseplate;
  private string _Make;
  private string _Model;
  private string _Remark;
  private string _SearchMethod;
  private string _Tag;
  private string _VIN;
  private string _DeliveryRELPointerTable;
  private string _DeliveryRELPointerCd;

  #if (!SILVERLIGHT)
  [Serializable]
  #endif
  public struct Isset {
    public bool File;
    public bool Licenseplate;
    public bool Make;
    public bool Model;
    public bool Remark;
    public bool SearchMethod;
    public bool Tag;
    public bool VIN;
    public bool DeliveryRELPointerTable;
    public bool DeliveryRELPointerCd;
  }

  public string File
  {
    get
    {
      return _File;
    }
    set
    {
      __isset.File = true;
      this._File = value;
    }
  }

  public string Licenseplate
  {
    get
    {
      return _Licenseplate;
    }
    set
    {
      __isset.Licenseplate = true;
      this._Licenseplate = value;
    }
  }

  public string Make
  {
    get
    {
      return _Make;
    }
    set
    {
      __isset.Make = true;
      this._Make = value;
    }
  }

  public string Model
  {
    get
    {
      return _Model;
    }
    set
    {
      __isset.Model = true;
      this._Model = value;
    }
  }

  public double OrderDate { get; set; }

  public double PreferredSupplyDate { get; set; }

  public string Remark
  {
    get
    {
      return _Remark;
    }
    set
    {
      __isset.Remark = true;
      this._Remark = value;
    }
  }

  public string SearchMethod
  {
    get
    {
      return _SearchMethod;
    }
    set
    {
      __isset.SearchMethod = true;
      this._SearchMethod = value;
    }
  }

  public string Tag
  {
    get
    {
      return _Tag;
    }
    set
    {
      __isset.Tag = true;
      this._Tag = value;
    }
  }

  public string VIN
  {
    get
    {
      return _VIN;
    }
    set
    {
      __isset.VIN = true;
      this._VIN = value;
    }
  }

  public string DeliveryRELPointerTable
  {
    get
    {
      return _DeliveryRELPointerTable;
    }
    set
    {
      __isset.DeliveryRELPointerTable = true;
      this._DeliveryRELPointerTable = value;
    }
  }

  public string DeliveryRELPointerCd
  {
    get
    {
      return _DeliveryRELPointerCd;
    }
    set
    {
      __isset.DeliveryRELPointerCd = true;
      this._DeliveryRELPointerCd = value;
    }
  }

  public long DeliveryRELPointerId { get; set; }

  public bool HasIncomingImages { get; set; }

  public Isset __isset;

  public TExternalOrderHeaderStruct_V4() {
  }

  public TExternalOrderHeaderStruct_V4(double OrderDate, double PreferredSupplyDate, long DeliveryRELPointerId, bool HasIncomingImages) : this() {
    this.OrderDate = OrderDate;
    this.PreferredSupplyDate = PreferredSupplyDate;
    this.DeliveryRELPointerId = DeliveryRELPointerId;
    this.HasIncomingImages = HasIncomingImages;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      TField field;
      iprot.ReadStructBegin();
      bool isset_OrderDate = false;
      bool isset_PreferredSupplyDate = false;
      bool isset_DeliveryRELPointerId = false;
      bool isset_HasIncomingImages = false;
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
              File = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              Licenseplate = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              Make = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.String) {
              Model = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Double) {
              OrderDate = iprot.ReadDouble();
              isset_OrderDate = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Double) {
              PreferredSupplyDate = iprot.ReadDouble();
              isset_PreferredSupplyDate = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              Remark = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              SearchMethod = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              Tag = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.String) {
              VIN = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              DeliveryRELPointerTable = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              DeliveryRELPointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.I64) {
              DeliveryRELPointerId = iprot.ReadI64();
              isset_DeliveryRELPointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.Bool) {
              HasIncomingImages = iprot.ReadBool();
              isset_HasIncomingImages = true;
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
      if (!isset_OrderDate)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_PreferredSupplyDate)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_DeliveryRELPointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_HasIncomingImages)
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
      TStruct struc = new TStruct("TExternalOrderHeaderStruct_V4");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (File != null && __isset.File) {
        field.Name = "File";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(File);
        oprot.WriteFieldEnd();
      }
      if (Licenseplate != null && __isset.Licenseplate) {
        field.Name = "Licenseplate";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Licenseplate);
        oprot.WriteFieldEnd();
      }
      if (Make != null && __isset.Make) {
        field.Name = "Make";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Make);
        oprot.WriteFieldEnd();
      }
      if (Model != null && __isset.Model) {
        field.Name = "Model";
        field.Type = TType.String;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Model);
        oprot.WriteFieldEnd();
      }
      field.Name = "OrderDate";
      field.Type = TType.Double;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(OrderDate);
      oprot.WriteFieldEnd();
      field.Name = "PreferredSupplyDate";
      field.Type = TType.Double;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteDouble(PreferredSupplyDate);
      oprot.WriteFieldEnd();
      if (Remark != null && __isset.Remark) {
        field.Name = "Remark";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Remark);
        oprot.WriteFieldEnd();
      }
      if (SearchMethod != null && __isset.SearchMethod) {
        field.Name = "SearchMethod";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(SearchMethod);
        oprot.WriteFieldEnd();
      }
      if (Tag != null && __isset.Tag) {
        field.Name = "Tag";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Tag);
        oprot.WriteFieldEnd();
      }
      if (VIN != null && __isset.VIN) {
        field.Name = "VIN";
        field.Type = TType.String;
        field.ID = 10;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(VIN);
        oprot.WriteFieldEnd();
      }
      if (DeliveryRELPointerTable != null && __isset.DeliveryRELPointerTable) {
        field.Name = "DeliveryRELPointerTable";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(DeliveryRELPointerTable);
        oprot.WriteFieldEnd();
      }
      if (DeliveryRELPointerCd != null && __isset.DeliveryRELPointerCd) {
        field.Name = "DeliveryRELPointerCd";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(DeliveryRELPointerCd);
        oprot.WriteFieldEnd();
      }
      field.Name = "DeliveryRELPointerId";
      field.Type = TType.I64;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(DeliveryRELPointerId);
      oprot.WriteFieldEnd();
      field.Name = "HasIncomingImages";
      field.Type = TType.Bool;
      field.ID = 14;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(HasIncomingImages);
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
    StringBuilder __sb = new StringBuilder("TExternalOrderHeaderStruct_V4(");
    bool __first = true;
    if (File != null && __isset.File) {
      __first = false;
      __sb.Append("File: ");
      __sb.Append(File);
    }
    if (Licenseplate != null && __isset.Licenseplate) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("Licenseplate: ");
      __sb.Append(Licenseplate);
    }
    if (Make != null && __isset.Make) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("Make: ");
      __sb.Append(Make);
    }
    if (Model != null && __isset.Model) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("Model: ");
      __sb.Append(Model);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("OrderDate: ");
    __sb.Append(OrderDate);
    __sb.Append(", PreferredSupplyDate: ");
    __sb.Append(PreferredSupplyDate);
    if (Remark != null && __isset.Remark) {
      __sb.Append(", Remark: ");
      __sb.Append(Remark);
    }
    if (SearchMethod != null && __isset.SearchMethod) {
      __sb.Append(", SearchMethod: ");
      __sb.Append(SearchMethod);
    }
    if (Tag != null && __isset.Tag) {
      __sb.Append(", Tag: ");
      __sb.Append(Tag);
    }
    if (VIN != null && __isset.VIN) {
      __sb.Append(", VIN: ");
      __sb.Append(VIN);
    }
    if (DeliveryRELPointerTable != null && __isset.DeliveryRELPointerTable) {
      __sb.Append(", DeliveryRELPointerTable: ");
      __sb.Append(DeliveryRELPointerTable);
    }
    if (DeliveryRELPointerCd != null && __isset.DeliveryRELPointerCd) {
      __sb.Append(", DeliveryRELPointerCd: ");
      __sb.Append(DeliveryRELPointerCd);
    }
    __sb.Append(", DeliveryRELPointerId: ");
    __sb.Append(DeliveryRELPointerId);
    __sb.Append(", HasIncomingImages: ");
    __sb.Append(HasIncomingImages);
    __sb.Append(")");
    return __sb.ToString();
  }

}
