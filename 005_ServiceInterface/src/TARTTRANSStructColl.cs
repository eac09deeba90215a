/** <summary> 
 * TARTTRANSStructColl represents the collected TARTTRANSStruct
 * </summary> 
 */


#pragma warning disable 1591

using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;


/// <summary>
/// Wraps a required TGLBReturnStruct (field 1) and an optional list of TARTTRANSStruct (field 2).
/// Note that TGLBReturn has ID 1 here but ID 8 inside each element.
/// </summary>
[Serializable]
public class TARTTRANSStructColl : TBase
{
  /// <summary>
  /// The setter raises the flag even when assigned null; Write then still omits the list because it
  /// also tests for non-null.
  /// </summary>
  private List<TARTTRANSStruct> _TARTTRANSStructColl;

  public Isset __isset;

  public TGLBReturnStruct TGLBReturn { get; set; }

  public List<TARTTRANSStruct> TARTTRANSStructColl_
  {
    get
    {
      return _TARTTRANSStructColl;
    }
    set
    {
      __isset.TARTTRANSStructColl = true;
      this._TARTTRANSStructColl = value;
    }
  }

  public TARTTRANSStructColl()
  {
  }

  public TARTTRANSStructColl(TGLBReturnStruct TGLBReturn) : this()
  {
    this.TGLBReturn = TGLBReturn;
  }

  [Serializable]
  public struct Isset
  {
    public bool TARTTRANSStructColl;
  }

  /// <summary>
  /// Only TGLBReturn is required; a message without field 2 leaves TARTTRANSStructColl_ unchanged
  /// and its flag as it was.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop)
        {
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Struct)
            {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            }
            else
            {
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.List)
            {
              // Each arrival of field 2 replaces the current list with a new one sized from the
              // list header's count. Every element is parsed by TARTTRANSStruct.Read, so one
              // element missing its own required members throws and abandons the whole read.
              TARTTRANSStructColl_ = new List<TARTTRANSStruct>();
              TList _list3262 = iprot.ReadListBegin();
              for( int _i3263 = 0; _i3263 < _list3262.Count; ++_i3263)
              {
                TARTTRANSStruct _elem3264;
                _elem3264 = new TARTTRANSStruct();
                _elem3264.Read(iprot);
                TARTTRANSStructColl_.Add(_elem3264);
              }
              iprot.ReadListEnd();
            }
            else
            {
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

  /// <summary>
  /// TGLBReturn is written first and must be non-null, since its Write is called without a check.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TARTTRANSStructColl");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TARTTRANSStructColl_ != null && __isset.TARTTRANSStructColl)
      {
        field.Name = "TARTTRANSStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          // The header carries the element type and List.Count, which the reader uses as its loop
          // bound. Every element must have a non-null TGLBReturn of its own, or its Write throws
          // partway through the list.
          oprot.WriteListBegin(new TList(TType.Struct, TARTTRANSStructColl_.Count));
          foreach (TARTTRANSStruct _iter3265 in TARTTRANSStructColl_)
          {
            _iter3265.Write(oprot);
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

  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TARTTRANSStructColl(");
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    if (TARTTRANSStructColl_ != null && __isset.TARTTRANSStructColl)
    {
      __sb.Append(", TARTTRANSStructColl_: ");
      // List<T>.ToString returns the list's type name, so this prints the type and not the
      // elements.
      __sb.Append(TARTTRANSStructColl_);
    }
    __sb.Append(")");
    return __sb.ToString();
  }
}
