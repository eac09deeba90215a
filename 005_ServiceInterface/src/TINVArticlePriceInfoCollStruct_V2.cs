/*
 * Carries a status struct, an optional request identifier and an optional list of
 * TINVArticlePriceInfoStruct_V2 entries as Thrift fields 1 to 3. Read takes the fields in any
 * order, skips unknown or mistyped ones, and fills the list by reading each announced element into
 * a new instance. It fails with INVALID_DATA if field 2 was absent. Write emits field 2 every time
 * and fields 1 and 3 only when they are non-null and flagged in __isset, which ToString mirrors.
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

/// <summary>
/// FlxTGLBReturn is the only required field. The other two depend on their __isset flags for
/// output.
/// </summary>
[Serializable]
public class TINVArticlePriceInfoCollStruct_V2 : TBase
{
  private string _flxAlternativesRequestUid;
  private List<TINVArticlePriceInfoStruct_V2> _flxTINVArticlePriceInfoStructColl;

  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool flxAlternativesRequestUid;
    /// <summary>
    /// Becomes true on any assignment to the list property, null included. In-place changes to the
    /// list leave it as it is.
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
  /// Required field ID 2. Write dereferences it directly, so it must be non-null when Write is
  /// called.
  /// </summary>
  public TGLBReturnStruct FlxTGLBReturn { get; set; }

  public List<TINVArticlePriceInfoStruct_V2> FlxTINVArticlePriceInfoStructColl {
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

  public TINVArticlePriceInfoCollStruct_V2() {
  }

  public TINVArticlePriceInfoCollStruct_V2(TGLBReturnStruct flxTGLBReturn) : this() {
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
                // Each arrival of field 3 starts a new list, discarding any earlier one. The
                // header's element type is not checked, and every entry is read as a
                // TINVArticlePriceInfoStruct_V2.
                FlxTINVArticlePriceInfoStructColl = new List<TINVArticlePriceInfoStruct_V2>();
                TList _list8 = iprot.ReadListBegin();
                // The loop runs exactly Count times. A count of 0 gives an empty, non-null list,
                // which Write later emits again as an empty list.
                for( int _i9 = 0; _i9 < _list8.Count; ++_i9)
                {
                  TINVArticlePriceInfoStruct_V2 _elem10;
                  _elem10 = new TINVArticlePriceInfoStruct_V2();
                  _elem10.Read(iprot);
                  FlxTINVArticlePriceInfoStructColl.Add(_elem10);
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
      // Only field 2 is checked after the struct ends. Missing fields 1 and 3 are accepted.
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
      TStruct struc = new TStruct("TINVArticlePriceInfoCollStruct_V2");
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
          // The Count written in the header must match the entries that follow, so the list must
          // stay unchanged during this loop.
          oprot.WriteListBegin(new TList(TType.Struct, FlxTINVArticlePriceInfoStructColl.Count));
          foreach (TINVArticlePriceInfoStruct_V2 _iter11 in FlxTINVArticlePriceInfoStructColl)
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
    StringBuilder __sb = new StringBuilder("TINVArticlePriceInfoCollStruct_V2(");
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
      // The list is appended through List<T>.ToString, which produces its type name and not its
      // elements.
      __sb.Append(FlxTINVArticlePriceInfoStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
