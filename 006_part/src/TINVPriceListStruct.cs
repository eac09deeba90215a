/*
 * Carries a price-list record over Thrift: three optional strings (brand, password and version at
 * IDs 1-3) and two required nested structs, a return-status struct at ID 4 and a file-copy struct
 * at ID 5. The string setters raise per-field isset flags, and Write and ToString check each flag
 * together with a null test. The two nested structs are always written and must be present when
 * reading. Read accepts fields in any order until Stop, skips unknown IDs or wrong wire types, and
 * rejects input that lacks ID 4 or ID 5 with a TProtocolException.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

 /// <summary>
 ///Record Structure of [TINVPriceListStruct]
 /// </summary> 

[Serializable]
public class TINVPriceListStruct : TBase
{

 /// <summary>
 /// Field declaration for [FlxBrand]
 /// The Brand Couder Code.
 /// </summary>
 private string _flxBrand;

 /// <summary>
 /// Field declaration for [FlxPassword]
 /// Password
 /// </summary>
 private string _flxPassword;

 /// <summary>
 /// Field declaration for [FlxVersion]
 /// Version type. GROUP=Group/DEVELOPMENT=Development/UPDATE=Live Update
 /// </summary>
 private string _flxVersion;

 /// <summary>
 /// Field declaration for [FlxTGLBReturn]
 /// GLib return struct
 /// </summary>
 public TGLBReturnStruct FlxTGLBReturn
 {
  get;
  set;
 }

 /// <summary>
 /// Field declaration for [FlxTFileCopyStruct]
 /// GLib file copy struct
 /// </summary>
 public TFileCopyStruct FlxTFileCopyStruct
 {
  get;
  set;
 }
 
 /// <summary>
 /// Only the three optional strings have flags; the required structs are verified in Read by local
 /// booleans instead.
 /// </summary>
 public Isset __isset;
 
 [Serializable]
 public struct Isset {
    public bool flxBrand; 
    public bool flxPassword; 
    public bool flxVersion; 
 }
 
 public TINVPriceListStruct() {
 }

 /// <summary>
 /// Takes exactly the two required structs, which Write calls directly and so needs to be non-null.
 /// </summary>
 public TINVPriceListStruct(TGLBReturnStruct flxTGLBReturn, TFileCopyStruct flxTFileCopyStruct) : this() {
  this.FlxTGLBReturn = flxTGLBReturn;
  this.FlxTFileCopyStruct = flxTFileCopyStruct;
 }

 /// </summary>
 ///[Brand] Field["flxBrand"] Get Set Property Methods
 /// </summary>
 public string FlxBrand{
     get{return _flxBrand;}
     set {
       // Assigning null still sets the flag, but the field is then neither written nor shown,
       // because both of those paths also test for null.
       __isset.flxBrand = true;
       this._flxBrand = value;
     }
  }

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
   // Incremented before any reading and decremented in finally, so nested struct reads leave the
   // protocol's depth count correct whether they succeed or throw.
   iprot.IncrementRecursionDepth();
   try
   {
    TField field;
    bool isset_FlxTGLBReturn = false; 
    bool isset_FlxTFileCopyStruct = false; 
    // Read does not clear any property first, so when an instance is reused, any field absent from
    // the stream keeps its previous value.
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
                  // A field whose wire type differs from the expected one is skipped rather than
                  // read, so FlxBrand keeps its earlier value in that case.
                  if (field.Type == TType.String) {
                    FlxBrand = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 2:
                  if (field.Type == TType.String) {
                    FlxPassword = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 3:
                  if (field.Type == TType.String) {
                    FlxVersion = iprot.ReadString();
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 4:
                  if (field.Type == TType.Struct) {
                    // A new struct is created on each occurrence, so a repeated ID 4 replaces the
                    // earlier instance.
                    FlxTGLBReturn = new TGLBReturnStruct();
                    FlxTGLBReturn.Read(iprot);
                    isset_FlxTGLBReturn = true;
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 5:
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
    // Both required checks run after ReadStructEnd, so the struct is fully consumed before
    // INVALID_DATA is thrown.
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
   TStruct struc = new TStruct("TINVPriceListStruct");
    oprot.WriteStructBegin(struc);
    TField field = new TField();
    // An optional string is written only when it is non-null and was assigned through its
    // property; fields go out in ascending ID order.
    if (FlxBrand != null && __isset.flxBrand) {
     field.Name = "flxBrand";
     field.Type = TType.String;
     field.ID = 1;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxBrand);
     oprot.WriteFieldEnd();
    }
    if (FlxPassword != null && __isset.flxPassword) {
     field.Name = "flxPassword";
     field.Type = TType.String;
     field.ID = 2;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxPassword);
     oprot.WriteFieldEnd();
    }
    if (FlxVersion != null && __isset.flxVersion) {
     field.Name = "flxVersion";
     field.Type = TType.String;
     field.ID = 3;
     oprot.WriteFieldBegin(field);
     oprot.WriteString(FlxVersion);
     oprot.WriteFieldEnd();
    }
    field.Name = "flxTGLBReturn";
    field.Type = TType.Struct;
    field.ID = 4;
    oprot.WriteFieldBegin(field);
    // Called with no null check, so FlxTGLBReturn and FlxTFileCopyStruct must both be assigned
    // before Write.
    FlxTGLBReturn.Write(oprot);
    oprot.WriteFieldEnd();
    field.Name = "flxTFileCopyStruct";
    field.Type = TType.Struct;
    field.ID = 5;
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
  StringBuilder __sb = new StringBuilder("TINVPriceListStruct(");
  // __first puts separators only between entries; for example, with only FlxVersion set, the
  // output begins "TINVPriceListStruct(FlxVersion: X, FlxTGLBReturn: ".
  bool __first = true;
  if (FlxBrand != null && __isset.flxBrand) {
   if(!__first) { __sb.Append(", "); }
   __first = false;
   __sb.Append("FlxBrand: ");
   __sb.Append(FlxBrand);
  }
  if (FlxPassword != null && __isset.flxPassword) {
   if(!__first) { __sb.Append(", "); }
   __first = false;
   __sb.Append("FlxPassword: ");
   __sb.Append(FlxPassword);
  }
  if (FlxVersion != null && __isset.flxVersion) {
   if(!__first) { __sb.Append(", "); }
   __first = false;
   __sb.Append("FlxVersion: ");
   __sb.Append(FlxVersion);
  }
  // The required structs are always listed, and each prints as <null> when unassigned.
  if(!__first) { __sb.Append(", "); }
  __sb.Append("FlxTGLBReturn: ");
  __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
  __sb.Append(", FlxTFileCopyStruct: ");
  __sb.Append(FlxTFileCopyStruct== null ? "<null>" : FlxTFileCopyStruct.ToString());
  __sb.Append(")");
  return __sb.ToString();
 }
}
