using System;
using System.Collections.Generic;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

namespace ServiceInterface.GlobalStructs
{
  /// <summary>
  /// Wrapper around a list of TRELDEPARStruct (departments: the delivery addresses of a relation)
  /// with the call status. The status is required.
  /// </summary>
#if (!SILVERLIGHT)
  [Serializable]
#endif
  public class TRELDEPARStructColl : TBase
  {
    private List<TRELDEPARStruct> _TRELDEPARStructColl_;

    #if (!SILVERLIGHT)
    [Serializable]
    #endif
    public struct Isset {
      public bool TRELDEPARStructColl_;
    }

    public TGLBReturnStruct TGLBReturn { get; set; }

    public List<TRELDEPARStruct> TRELDEPARStructColl_
    {
      get
      {
        return _TRELDEPARStructColl_;
      }
      set
      {
        __isset.TRELDEPARStructColl_ = true;
        this._TRELDEPARStructColl_ = value;
      }
    }

    public Isset __isset;

    public TRELDEPARStructColl() {
    }

    public TRELDEPARStructColl(TGLBReturnStruct TGLBReturn) : this() {
      this.TGLBReturn = TGLBReturn;
    }

    public void Read (TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        bool isset_TGLBReturn = false;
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
                  TRELDEPARStructColl_ = new List<TRELDEPARStruct>();
                  TList _list1 = iprot.ReadListBegin();
                  for( int _i2 = 0; _i2 < _list1.Count; ++_i2)
                  {
                    TRELDEPARStruct _elem2;
                    _elem2 = new TRELDEPARStruct();
                    _elem2.Read(iprot);
                    TRELDEPARStructColl_.Add(_elem2);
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
        if (!isset_TGLBReturn)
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
        TStruct struc = new TStruct("TRELDEPARStructColl");
        oprot.WriteStructBegin(struc);
        TField field = new TField();
        field.Name = "TGLBReturn";
        field.Type = TType.Struct;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        TGLBReturn.Write(oprot);
        oprot.WriteFieldEnd();
        if (TRELDEPARStructColl_ != null && __isset.TRELDEPARStructColl_) {
          field.Name = "TRELDEPARStructColl_";
          field.Type = TType.List;
          field.ID = 2;
          oprot.WriteFieldBegin(field);
          {
            oprot.WriteListBegin(new TList(TType.Struct, TRELDEPARStructColl_.Count));
            foreach (TRELDEPARStruct _iter3 in TRELDEPARStructColl_)
            {
              _iter3.Write(oprot);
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
      StringBuilder __sb = new StringBuilder("TRELDEPARStructColl(");
      __sb.Append("TGLBReturn: ");
      __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
      if (TRELDEPARStructColl_ != null && __isset.TRELDEPARStructColl_) {
        __sb.Append(", TRELDEPARStructColl_: ");
        __sb.Append(TRELDEPARStructColl_);
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }
}
