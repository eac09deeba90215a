/*
 * Carries a status struct, an optional request identifier and an optional list of
 * TINVArticlePriceInfoStruct entries, and maps them to and from Thrift fields 1 to 3. Read accepts
 * the fields in any order and builds the list by calling Read on a new element for each announced
 * entry. After the stop marker it throws INVALID_DATA if field 2 never arrived. Write always emits
 * field 2 and emits fields 1 and 3 only when they are non-null and flagged in __isset, and
 * ToString applies the same rule.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;
using Com.Fenrofen.WMSArtiklServiceV101;

/// <summary>
/// Only FlxTGLBReturn is required. The constructor that takes it leaves both optional fields unset.
/// </summary>
[Serializable]
public class TINVArticlePriceInfoCollStruct : TBase
{
  private string _flxAlternativesRequestUid;
  private List<TINVArticlePriceInfoStruct> _flxTINVArticlePriceInfoStructColl;

  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool flxAlternativesRequestUid;
    /// <summary>
    /// Set by the list property's setter on any assignment, including null. Adding to or removing
    /// from the list in place does not touch the flag.
    /// </summary>
    public bool flxTINVArticlePriceInfoStructColl;
  }

  public string FlxAlternativesRequestUid {
    get
    {
      return _flxAlternativesRequestUid;
    }
    set
    {
      __isset.flxAlternativesRequestUid = true;
      this._flxAlternativesRequestUid = value;
    }
  }

  /// <summary>
  /// Required field ID 2. Write calls its Write method with no null check, so it must be assigned
  /// before serializing.
  /// </summary>
  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public List<TINVArticlePriceInfoStruct> FlxTINVArticlePriceInfoStructColl {
    get
    {
      return _flxTINVArticlePriceInfoStructColl;
    }
    set
    {
      __isset.flxTINVArticlePriceInfoStructColl = true;
      this._flxTINVArticlePriceInfoStructColl = value;
    }
  }

  public TINVArticlePriceInfoCollStruct() {
  }

  public TINVArticlePriceInfoCollStruct(TGLBReturnStruct flxTGLBReturn) : this() {
    this.FlxTGLBReturn = flxTGLBReturn;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_flxTGLBReturn = false;
      TField field;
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
            if (field.Type == TType.String) {
              FlxAlternativesRequestUid = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Struct) {
              FlxTGLBReturn = new TGLBReturnStruct();
              FlxTGLBReturn.Read(iprot);
              isset_flxTGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.List) {
              {
                // A fresh list replaces any earlier one each time field 3 arrives, so a repeated
                // field keeps only the last list. The element type declared in the list header is
                // not checked; each entry is read as a struct.
                FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct>();
                TList _list4 = iprot.ReadListBegin();
                // The Count from the header drives the loop. With a count of 0 the property ends
                // up as an empty list rather than null, and Write then emits it as an empty list.
                for( int _i5 = 0; _i5 < _list4.Count; ++_i5)
                {
                  TINVArticlePriceInfoStruct _elem6;
                  _elem6 = new TINVArticlePriceInfoStruct();
                  _elem6.Read(iprot);
                  FlxTINVArticlePriceInfoStructColl.Add(_elem6);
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
      // Only field 2 is validated. A message holding nothing but the stop marker fails here.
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
      TStruct struc = new TStruct("TINVArticlePriceInfoCollStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      if (FlxAlternativesRequestUid != null && __isset.flxAlternativesRequestUid) {
        field.Name = "flxAlternativesRequestUid";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(FlxAlternativesRequestUid);
        oprot.WriteFieldEnd();
      }
      field.Name = "flxTGLBReturn";
      field.Type = TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      FlxTGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (FlxTINVArticlePriceInfoStructColl != null && __isset.flxTINVArticlePriceInfoStructColl) {
        field.Name = "flxTINVArticlePriceInfoStructColl";
        field.Type = TType.List;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        {
          // The header declares Struct elements and the current Count, so the list must not change
          // while the loop writes it.
          oprot.WriteListBegin(new TList(TType.Struct, FlxTINVArticlePriceInfoStructColl.Count));
          foreach (TINVArticlePriceInfoStruct _iter7 in FlxTINVArticlePriceInfoStructColl)
          {
            _iter7.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TINVArticlePriceInfoCollStruct(");
    bool __first = true;
    if (FlxAlternativesRequestUid != null && __isset.flxAlternativesRequestUid) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("FlxAlternativesRequestUid: ");
      __sb.Append(FlxAlternativesRequestUid);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("FlxTGLBReturn: ");
    __sb.Append(FlxTGLBReturn== null ? "<null>" : FlxTGLBReturn.ToString());
    if (FlxTINVArticlePriceInfoStructColl != null && __isset.flxTINVArticlePriceInfoStructColl) {
      __sb.Append(", FlxTINVArticlePriceInfoStructColl: ");
      // Appending the list object uses List<T>.ToString, which yields the type name and not the
      // entries.
      __sb.Append(FlxTINVArticlePriceInfoStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
