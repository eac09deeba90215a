/*
 * Holds a Thrift struct that pairs a required return-status struct (field 1) with an optional list
 * of TINVPRLSTStruct records (field 2), and moves it to and from any TProtocol. Read walks the
 * incoming fields until the Stop marker, fills the properties, and skips unknown IDs or mismatched
 * wire types. It then fails if field 1 never arrived. Write emits field 1 every time, but emits
 * field 2 only when the list is non-null and its isset flag is on; that flag is raised only by the
 * list property's setter.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

 /// <summary>
 ///Record Structure of [TINVPRLSTCollStruct]
 /// </summary> 

[Serializable]
public class TINVPRLSTCollStruct : TBase
{

 /// <summary>
 /// Field declaration for [TGLBReturn]
 /// GLb return struct
 /// </summary>
 public TGLBReturnStruct TGLBReturn
 {
  get;
  set;
 }

 /// <summary>
 /// Field declaration for [TINVPRLSTStructColl]
 /// Parameter for process to automatically upload or download Price list data. Data the date type
 /// </summary>
 private List<TINVPRLSTStruct> _TINVPRLSTStructColl;
 
 /// <summary>
 /// Only the optional list has a flag here; the required TGLBReturn is checked in Read through a
 /// local boolean instead.
 /// </summary>
 public Isset __isset;
 
 [Serializable]
 public struct Isset {
    public bool TINVPRLSTStructColl; 
 }
 
 public TINVPRLSTCollStruct() {
 }

 public TINVPRLSTCollStruct(TGLBReturnStruct TGLBReturn) : this() {
  this.TGLBReturn = TGLBReturn;
 }


 /// </summary>
 ///[TINVPRLSTStructColl] Field["TINVPRLSTStructColl"] Get Set Property Methods
 /// </summary>
 public List<TINVPRLSTStruct> TINVPRLSTStructColl{
     get{return _TINVPRLSTStructColl;}
     set {
       // The flag is raised even when value is null, but Write and ToString also test for null, so
       // a null list is never emitted.
       __isset.TINVPRLSTStructColl = true;
       this._TINVPRLSTStructColl = value;
     }
  }


 /// <summary>
 /// Read data from the TProtocol object.
 /// </summary> 
 /// <param name="iprot">TProtocol to read data from</param> 
 public void Read (TProtocol iprot)
 {
   // Paired with the decrement in finally, so the protocol's depth counter stays balanced even
   // when a nested Read or the required-field check throws.
   iprot.IncrementRecursionDepth();
   try
   {
    TField field;
    bool isset_TGLBReturn = false; 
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
                  if (field.Type == TType.Struct) {
                    TGLBReturn = new TGLBReturnStruct();
                    TGLBReturn.Read(iprot);
                    isset_TGLBReturn = true;
                  } else { 
                    TProtocolUtil.Skip(iprot, field.Type);
                  }
                  break;
                 case 2:
                  if (field.Type == TType.List) {
                  {
                    // A fresh list replaces any earlier one, so a repeated field 2 in the stream
                    // keeps only the last list; a count of 0 leaves an empty list with its flag
                    // set.
                    TINVPRLSTStructColl = new List<TINVPRLSTStruct>();
                    TList _list8 = iprot.ReadListBegin();
                    for( int _i9 = 0; _i9 < _list8.Count; ++_i9)
                    {
                      TINVPRLSTStruct _elem10 = new TINVPRLSTStruct();
                      _elem10.Read(iprot);
                      TINVPRLSTStructColl.Add(_elem10);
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
    // Runs only after ReadStructEnd, so the whole struct is consumed before a missing field 1
    // raises INVALID_DATA.
    if (!isset_TGLBReturn) {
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
   TStruct struc = new TStruct("TINVPRLSTCollStruct");
    oprot.WriteStructBegin(struc);
    TField field = new TField();
    field.Name = "TGLBReturn";
    field.Type = TType.Struct;
    field.ID = 1;
    oprot.WriteFieldBegin(field);
    // Called with no null check, so TGLBReturn must be assigned before Write.
    TGLBReturn.Write(oprot);
    oprot.WriteFieldEnd();
    if (TINVPRLSTStructColl != null && __isset.TINVPRLSTStructColl) {
     field.Name = "TINVPRLSTStructColl";
     field.Type = TType.List;
     field.ID = 2;
     oprot.WriteFieldBegin(field);
     {
      // The header carries the element type and count, which Read's loop depends on; for example,
      // a list of 3 records writes TList(Struct, 3) followed by three nested structs.
      oprot.WriteListBegin(new TList(TType.Struct, TINVPRLSTStructColl.Count));
      foreach (TINVPRLSTStruct _iter11 in TINVPRLSTStructColl)
      {
       _iter11.Write(oprot);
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
  StringBuilder __sb = new StringBuilder("TINVPRLSTCollStruct(");
  __sb.Append(", TGLBReturn: ");
  __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
  if (TINVPRLSTStructColl != null && __isset.TINVPRLSTStructColl) {
   __sb.Append(", TINVPRLSTStructColl: ");
   __sb.Append(TINVPRLSTStructColl);
  }
  __sb.Append(")");
  return __sb.ToString();
 }
}
