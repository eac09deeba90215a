/*
 * Pairs a required TRELDOCARStruct record with an optional raw byte payload and moves both across
 * a Thrift protocol. Read hands field 1 to TRELDOCARStruct.Read, so that record's own
 * required-field checks run inside this read and its exceptions pass through unchanged. The
 * Document setter raises an isset flag, and Write and ToString check it together with a null test.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Protocol;
using Thrift.Transport;

#pragma warning disable 162

[Serializable]
public class TRELDOCARStructExt : TBase, TAbstractBase
{

  /// <summary>
  /// Required field 1. Write calls its Write without a null check, so it must be assigned first,
  /// for example through the one-argument constructor.
  /// </summary>
  public TRELDOCARStruct TRELDOCARStruct { get; set; }

  private byte[] _Document;
  public byte[] Document
  {
    get
    {
      return _Document;
    }
    set
    {
      // Raised even for null. Write still omits a null array.
      __isset.Document = true;
      this._Document = value;
    }
  }


  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool Document;
  }

  public TRELDOCARStructExt() {
  }

  public TRELDOCARStructExt(TRELDOCARStruct TRELDOCARStruct) : this() {
    this.TRELDOCARStruct = TRELDOCARStruct;
  }

  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_TRELDOCARStruct = false;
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
              // A fresh instance per occurrence, so a repeated field 1 replaces the earlier
              // record.
              TRELDOCARStruct = new TRELDOCARStruct();
              TRELDOCARStruct.Read(iprot);
              isset_TRELDOCARStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              // Binary data shares the String wire type, so the check tests TType.String while
              // ReadBinary returns the raw bytes.
              Document = iprot.ReadBinary();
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
      // Checked after the struct end, so a payload that arrived without the record is read fully
      // and then rejected.
      if (!isset_TRELDOCARStruct)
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
      TStruct struc = new TStruct("TRELDOCARStructExt");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TRELDOCARStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      TRELDOCARStruct.Write(oprot);
      oprot.WriteFieldEnd();
      // A flagged empty array is still written, as binary of length 0.
      if (Document != null && __isset.Document) {
        field.Name = "Document";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteBinary(Document);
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
    StringBuilder __sb = new StringBuilder("TRELDOCARStructExt(");
    __sb.Append(", TRELDOCARStruct: ");
    __sb.Append(TRELDOCARStruct== null ? "<null>" : TRELDOCARStruct.ToString());
    if (Document != null && __isset.Document) {
      __sb.Append(", Document: ");
      // Appending a byte array yields its type name, not its contents.
      __sb.Append(Document);
    }
    __sb.Append(")");
    return __sb.ToString();
  }

}
