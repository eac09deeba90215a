/*
 * Wraps one TWMSRETRNStruct together with two optional text fields, Reason and RejectedReason, and
 * serializes them as a Thrift struct. The inner record is field 1 and is required, so Read throws
 * INVALID_DATA if it is missing. The inner record's own Read enforces its required fields, and a
 * failure there propagates out of this Read. The strings follow the same flag-plus-non-null rule
 * for writing as the inner record's strings.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Retour
/// </summary>
[Serializable]
public class TWMSRETRNStructExt : TBase
{
  private string _Reason;
  private string _RejectedReason;

  public Isset __isset;

  [Serializable]
  public struct Isset {
    public bool Reason;
    public bool RejectedReason;
  }

  public TWMSRETRNStructExt()
  {
  }

  /// <summary>
  /// Sets only the inner record. Both strings stay unflagged and are not written until they are
  /// assigned.
  /// </summary>
  public TWMSRETRNStructExt(TWMSRETRNStruct TWMSRETRNStruct) : this()
  {
    this.TWMSRETRNStruct = TWMSRETRNStruct;
  }

  /// <summary>
  /// Basisstruct voor de tabellen
  /// </summary>
  public TWMSRETRNStruct TWMSRETRNStruct { get; set; }

  /// <summary>
  /// Reden retour
  /// </summary>
  public string Reason
  {
    get
    {
      return _Reason;
    }
    set
    {
      __isset.Reason = true;
      this._Reason = value;
    }
  }


  /// <summary>
  /// Afgekeurde reden
  /// </summary>
  public string RejectedReason
  {
    get
    {
      return _RejectedReason;
    }
    set
    {
      __isset.RejectedReason = true;
      this._RejectedReason = value;
    }
  }


  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_TWMSRETRNStruct = false;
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
              // The property has the same name as its type: this. refers to the property, while
              // the new expression names the type.
              this.TWMSRETRNStruct = new TWMSRETRNStruct();
              // The inner Read runs on the same protocol and adds a recursion level. A missing
              // required field of the inner record throws from there.
              this.TWMSRETRNStruct.Read(iprot);
              isset_TWMSRETRNStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              Reason = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              RejectedReason = iprot.ReadString();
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
      // Only the inner record is required here; Reason and RejectedReason may be absent.
      if (!isset_TWMSRETRNStruct) {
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
      TStruct struc = new TStruct("TWMSRETRNStructExt");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TWMSRETRNStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // Dereferenced without a null check, so the inner record must be assigned before Write.
      this.TWMSRETRNStruct.Write(oprot);
      oprot.WriteFieldEnd();
      if (Reason != null && __isset.Reason) {
        field.Name = "Reason";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Reason);
        oprot.WriteFieldEnd();
      }
      if (RejectedReason != null && __isset.RejectedReason) {
        field.Name = "RejectedReason";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(RejectedReason);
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
    StringBuilder __sb = new StringBuilder("TWMSRETRNStructExt(");
    __sb.Append(", TWMSRETRNStruct: ");
    // The inner record is printed through its own ToString, or as <null> when it is unassigned.
    __sb.Append(this.TWMSRETRNStruct == null ? "<null>" : this.TWMSRETRNStruct.ToString());
    if (Reason != null && __isset.Reason) {
      __sb.Append(", Reason: ");
      __sb.Append(Reason);
    }
    if (RejectedReason != null && __isset.RejectedReason) {
      __sb.Append(", RejectedReason: ");
      __sb.Append(RejectedReason);
    }
    __sb.Append(")");
    return __sb.ToString();
  }
}
