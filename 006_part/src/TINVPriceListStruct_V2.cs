/*
 * Carries the second form of the price-list record over Thrift. It adds a required double,
 * FlxDateTimeReg, which shifts the other IDs: brand 1, date 2, password 3, version 4,
 * return-status struct 5, file-copy struct 6. The optional strings are tracked through isset flags
 * raised by their setters. The date and both nested structs are required: Read rejects input
 * missing any of them, and Write emits them every time. ToString lists the optional fields that
 * are set plus all required ones.
 */
using System;
using System.Text;
using System.IO;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

 /// <summary>
 ///Record Structure of [TINVPriceListStruct_V2]
 /// </summary> 

[Serializable]
public class TINVPriceListStruct_V2 : TBase
{

 /// <summary>
 /// Field declaration for [FlxBrand]
 /// BC-IN0035 Brand
 /// </summary>
 private string _flxBrand;

 /// <summary>
 /// Field declaration for [FlxPassword]
 /// Password
 /// </summary>
 private string _flxPassword;

 /// <summary>
 /// Field declaration for [FlxVersion]
 /// DEVELOPMENT/GROUP/UPDATE
 /// </summary>
 private string _flxVersion;

 /// <summary>
 /// Field declaration for [FlxTGLBReturn]
 /// GLBReturn struct
 /// </summary>
 public TGLBReturnStruct FlxTGLBReturn
 {
  get;
  set;
 }

 /// <summary>
 /// Field declaration for [FlxTFileCopyStruct]
 /// File Copy Struct
 /// </summary>
 public TFileCopyStruct FlxTFileCopyStruct
 {
  get;
  set;
 }
 
 /// <summary>
 /// Flags exist for the three strings only; FlxDateTimeReg is a plain double with no flag, so it
 /// defaults to 0 and is written even if never assigned.
 /// </summary>
 public Isset __isset;
 
 [Serializable]
 public struct Isset {
    public bool flxBrand; 
    public bool flxPassword; 
    public bool flxVersion; 
 }
 
 public TINVPriceListStruct_V2() {
 }

 /// <summary>
 /// Sets exactly the three required fields.
 /// </summary>
 public TINVPriceListStruct_V2(double flxDateTimeReg, TGLBReturnStruct flxTGLBReturn, TFileCopyStruct flxTFileCopyStruct) : this() {
  this.FlxDateTimeReg = flxDateTimeReg;
  this.FlxTGLBReturn = flxTGLBReturn;
  this.FlxTFileCopyStruct = flxTFileCopyStruct;
 }

 /// </summary>
 ///[Brand] Field["flxBrand"] Get Set Property Methods
 /// </summary>
 public string FlxBrand{
     get{return _flxBrand;}
     set {
       __isset.flxBrand = true;
       this._flxBrand = value;
     }
  }


 /// </summary>
 ///[Tanggal] Field["flxDateTimeReg"] Get Set Property Methods
 /// </summary>
 public double FlxDateTimeReg{ get; set; }

 /// </summary>
 ///[Password] Field["flxPassword"] Get Set Property Methods
 /// </summary>
 public string FlxPassword{
     get{return _flxPassword;}
     set {
       __isset.flxPassword = true;
       this._flxPassword = value;
     }
  }

 /// </summary>
 ///[Version] Field["flxVersion"] Get Set Property Methods
 /// </summary>
 public string FlxVersion{
     get{return _flxVersion;}
     set {
       __isset.flxVersion = true;
       this._flxVersion = value;
     }
  }


 /// <summary>
 /// Read data from the TProtocol object.
 /// </summary> 
 /// <param name="iprot">TProtocol to read data from</param> 
 public void Read (TProtocol iprot)
 {
   iprot.IncrementRecursionDepth();
   try
   {
    TField field;
    // These local flags record which required fields were seen in this pass; they are not stored
    // on the instance.
    bool isset_FlxDateTimeReg = false; 
    bool isset_FlxTGLBReturn = false; 
    bool isset_FlxTFileCopyStruct = false; 
    iprot.ReadStructBegin();
            while (true)
            {
                field = iprot.ReadFieldBegin();
                if (field.Type == TType.Stop) { 
                    break;
                }
                // The IDs differ from TINVPriceListStruct, so that struct's data does not map
                // field for field. Its password at ID 2 is a string and is skipped here, because
                // ID 2 expects a Double. Its version at ID 3 lands in FlxPassword, its struct at
                // ID 5 becomes FlxTGLBReturn, and the read then fails because the date is missing.
                switch (field.ID)
                {
                 case 1:
                  if (field.Type == TType.String) {
                    FlxBrand = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 2:
                  // The date is read only when the wire type is Double; any other type is skipped
                  // and leaves isset_FlxDateTimeReg false, which fails the read later.
                  if (field.Type == TType.Double) {
                    FlxDateTimeReg = iprot.ReadDouble();
                    isset_FlxDateTimeReg = true;
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 3:
                  if (field.Type == TType.String) {
                    FlxPassword = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 4:
                  if (field.Type == TType.String) {
                    FlxVersion = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 5:
                  if (field.Type == TType.Struct) {
                    FlxTGLBReturn = new TGLBReturnStruct();
                    FlxTGLBReturn.Read(iprot);
                    isset_FlxTGLBReturn = true;
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 6:
                  if (field.Type == TType.Struct) {
                    FlxTFileCopyStruct = new TFileCopyStruct();
                    FlxTFileCopyStruct.Read(iprot);
                    isset_FlxTFileCopyStruct = true;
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
    // The checks run after ReadStructEnd in the order date, return struct, file copy, and each
    // miss raises the same INVALID_DATA, so the exception does not tell which field was absent.
    if (!isset_FlxDateTimeReg) {
     throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    if (!isset_FlxTGLBReturn) {
     throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    if (!isset_FlxTFileCopyStruct) {
     throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
   }
   finally
   {
     iprot.DecrementRecursionDepth();
   }
   return;
 }

 /// <summary>
 /// Writes data to the TProtocol object.
 /// </summary> 
 /// <param name="oprot">TProtocol to write data to </param> 
 public void Write (TProtocol oprot)
 {
   oprot.IncrementRecursionDepth();
   try
   {
   TStruct struc = new TStruct("TINVPriceListStruct_V2");
    oprot.WriteStructBegin(struc);
    TField field = new TField();
    if (FlxBrand != null && __isset.flxBrand) {
     field.Name = "flxBrand";
     field.Type = TType.String;
     field.ID = 1;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxBrand);
     oprot.WriteFieldEnd();
    }
    // The date has no null or flag test, so it is always written at ID 2, between brand and
    // password, which keeps the ascending ID order.
    field.Name = "flxDateTimeReg";
    field.Type = TType.Double;
    field.ID = 2;
    oprot.WriteFieldBegin(field);
    oprot.WriteDouble(FlxDateTimeReg);
    oprot.WriteFieldEnd();
    if (FlxPassword != null && __isset.flxPassword) {
     field.Name = "flxPassword";
     field.Type = TType.String;
     field.ID = 3;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxPassword);
     oprot.WriteFieldEnd();
    }
    if (FlxVersion != null && __isset.flxVersion) {
     field.Name = "flxVersion";
     field.Type = TType.String;
     field.ID = 4;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxVersion);
     oprot.WriteFieldEnd();
    }
    field.Name = "flxTGLBReturn";
    field.Type = TType.Struct;
    field.ID = 5;
    oprot.WriteFieldBegin(field);
    // Both nested structs must be non-null before Write, since their Write is called directly.
    FlxTGLBReturn.Write(oprot);
    oprot.WriteFieldEnd();
    field.Name = "flxTFileCopyStruct";
    field.Type = TType.Struct;
    field.ID = 6;
    oprot.WriteFieldBegin(field);
    FlxTFileCopyStruct.Write(oprot);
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
  StringBuilder __sb = new StringBuilder("TINVPriceListStruct_V2(");
  bool __first = true;
  if (FlxBrand != null && __isset.flxBrand) {
   if(!__first) { __sb.Append(", "); }
   __first = false;
   __sb.Append("FlxBrand: ");
   __sb.Append(FlxBrand);
  }
  // Because the date is always printed, the later optional entries can prefix ", " without
  // checking __first.
  if(!__first) { __sb.Append(", "); }
  __sb.Append("FlxDateTimeReg: ");
  __sb.Append(FlxDateTimeReg);
  if (FlxPassword != null && __isset.flxPassword) {
   __sb.Append(", FlxPassword: ");
   __sb.Append(FlxPassword);
  }
  if (FlxVersion != null && __isset.flxVersion) {
   __sb.Append(", FlxVersion: ");
   __sb.Append(FlxVersion);
  }
  // Each required struct prints as <null> when unassigned rather than throwing.
  __sb.Append(", FlxTGLBReturn: ");
  __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
  __sb.Append(", FlxTFileCopyStruct: ");
  __sb.Append(FlxTFileCopyStruct== null ? "<null>" : FlxTFileCopyStruct.ToString());
  __sb.Append(")");
  return __sb.ToString();
 }
}
