/*
 * Wraps a list of TRELCONTAStruct records together with a required TGLBReturnStruct and moves both
 * over a Thrift TProtocol. Read requires field 1 and throws TProtocolException without it, while
 * the list in field 2 is optional. Each list element is decoded by TRELCONTAStruct.Read, so that
 * type's own required-field checks also apply to every element. Write sends the list only when it
 * is non-null and its __isset flag is raised, which the property setter does.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

namespace ServiceInterface.GlobalStructs
{
  [Serializable]
  public class TRELCONTAStructColl : TBase
  {
      /// <summary>
      /// Backing list. Assigning through TRELCONTAStructColl_ also raises
      /// __isset.TRELCONTAStructColl.
      /// </summary>
      private List<TRELCONTAStruct> _TRELCONTAStructColl;

    public Isset __isset;

    public TGLBReturnStruct TGLBReturn { get; set; }

    public List<TRELCONTAStruct> TRELCONTAStructColl_
    {
      get
      {
        return _TRELCONTAStructColl;
      }
      set
      {
        __isset.TRELCONTAStructColl = true;
        this._TRELCONTAStructColl = value;
      }
    }

    public TRELCONTAStructColl()
    {
    }

    /// <summary>
    /// Sets only the required TGLBReturn; the list stays null and unflagged, so Write omits it.
    /// </summary>
    public TRELCONTAStructColl(TGLBReturnStruct TGLBReturn) : this()
    {
      this.TGLBReturn = TGLBReturn;
    }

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
                // A new nested struct replaces any earlier one if field 1 repeats.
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
                {
                  // A new list is built each time field 2 occurs, replacing any previous one. A
                  // count of 0 still yields an empty, flagged list, which Write will send back as
                  // an empty list.
                  TRELCONTAStructColl_ = new List<TRELCONTAStruct>();
                  TList _list23 = iprot.ReadListBegin();
                  // The element count comes from the list header, and each element is read as a
                  // full nested struct. If any element lacks one of its required fields, its Read
                  // throws and the whole read stops.
                  for( int _i24 = 0; _i24 < _list23.Count; ++_i24)
                  {
                    TRELCONTAStruct _elem25 = new TRELCONTAStruct();
                    _elem25.Read(iprot);
                    TRELCONTAStructColl_.Add(_elem25);
                  }
                  iprot.ReadListEnd();
                }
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
        // Only TGLBReturn is checked. A message without field 2 is valid and leaves the list as it
        // was.
        if (!isset_TGLBReturn)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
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
        TStruct struc = new TStruct("TRELCONTAStructColl");
        oprot.WriteStructBegin(struc);
        TField field = new TField();
        field.Name = "TGLBReturn";
        field.Type = TType.Struct;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        // TGLBReturn must be non-null here, because Write calls into it without a check.
        TGLBReturn.Write(oprot);
        oprot.WriteFieldEnd();
        if (TRELCONTAStructColl_ != null && __isset.TRELCONTAStructColl)
        {
          field.Name = "TRELCONTAStructColl";
          field.Type = TType.List;
          field.ID = 2;
          oprot.WriteFieldBegin(field);
          {
            // The header declares Struct elements and the list's current Count, so the list must
            // not change while it is being written.
            oprot.WriteListBegin(new TList(TType.Struct, TRELCONTAStructColl_.Count));
            {
              foreach (TRELCONTAStruct _iter27 in TRELCONTAStructColl_)
              {
                _iter27.Write(oprot);
              }
              oprot.WriteListEnd();
            }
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
      StringBuilder __sb = new StringBuilder("TRELCONTAStructColl(");
      __sb.Append(", TGLBReturn: ");
      __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
      if (TRELCONTAStructColl_ != null && __isset.TRELCONTAStructColl)
      {
        __sb.Append(", TRELCONTAStructColl_: ");
        __sb.Append(TRELCONTAStructColl_);
      }
      __sb.Append(")");
      return __sb.ToString();
    }

    [Serializable]
    public struct Isset
    {
      public bool TRELCONTAStructColl;
    }
  }

}
