/*
 * Bundles a required TGLBReturnStruct with an optional list of extended return records and moves
 * both through a Thrift protocol. Read demands field 1 and builds the list from field 2, handing
 * each element to TWMSRETRNStructExt.Read. Write always emits field 1, and emits the list only
 * when it was assigned and is non-null.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Bundelstruct ivm de structuur met extra foutstruct
/// </summary>
[Serializable]
public class TWMSRETRNStructCollExt : TBase
{
  /// <summary>
  /// Backed by a field so that the setter can record presence; nothing clears the flag afterwards.
  /// </summary>
  private List<TWMSRETRNStructExt> _TWMSRETRNStructColl;

  public Isset __isset;

  [Serializable]
  public struct Isset {
    public bool TWMSRETRNStructColl;
  }

  public TWMSRETRNStructCollExt()
  {
  }

  /// <summary>
  /// Sets only the required nested struct. The list stays null and unflagged, so Write leaves it
  /// out.
  /// </summary>
  public TWMSRETRNStructCollExt(TGLBReturnStruct TGLBReturn) : this()
  {
    this.TGLBReturn = TGLBReturn;
  }

  /// <summary>
  /// TBase-struct met general return values
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  /// <summary>
  /// Return-LyTRET-tabelstruct + fout
  /// </summary>
  public List<TWMSRETRNStructExt> TWMSRETRNStructColl
  {
    get
    {
      return _TWMSRETRNStructColl;
    }
    set
    {
      __isset.TWMSRETRNStructColl = true;
      this._TWMSRETRNStructColl = value;
    }
  }

  public void Read (TProtocol iprot)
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
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Struct) {
              // A repeated field 1 replaces the earlier nested object with a fresh one.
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
                // A new list replaces any earlier one and raises the presence flag through the
                // setter, even when the wire count is 0. An empty list that was read is therefore
                // written back as an empty list.
                TWMSRETRNStructColl = new List<TWMSRETRNStructExt>();
                TList _list131 = iprot.ReadListBegin();
                // Elements are read in wire order. If an element read throws, the loop stops and
                // the property keeps the elements read so far.
                for( int _i132 = 0; _i132 < _list131.Count; ++_i132)
                {
                  TWMSRETRNStructExt _elem133 = new TWMSRETRNStructExt();
                  _elem133.Read(iprot);
                  TWMSRETRNStructColl.Add(_elem133);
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
      // Checked after the struct end, so a message that carries only the list still fails here.
      if (!isset_TGLBReturn) {
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TWMSRETRNStructCollExt");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // Dereferenced without a null check, so TGLBReturn must be assigned before Write.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      if (TWMSRETRNStructColl != null && __isset.TWMSRETRNStructColl) {
        field.Name = "TWMSRETRNStructColl";
        field.Type = TType.List;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        {
          // The header declares struct elements and the list's current count. The list must not
          // change during the loop, and every element must be non-null for its Write call.
          oprot.WriteListBegin(new TList(TType.Struct, TWMSRETRNStructColl.Count));
          foreach (TWMSRETRNStructExt _iter134 in TWMSRETRNStructColl)
          {
            _iter134.Write(oprot);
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
    StringBuilder __sb = new StringBuilder("TWMSRETRNStructCollExt(");
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn == null ? "<null>" : TGLBReturn.ToString());
    if (TWMSRETRNStructColl != null && __isset.TWMSRETRNStructColl) {
      __sb.Append(", TWMSRETRNStructColl: ");
      __sb.Append(TWMSRETRNStructColl);
    }
    __sb.Append(")");
    return __sb.ToString();
  }
}
