/*
 * Wraps an order record (TORDORDEDStruct), an article record (TARTARTICStruct) and four boolean
 * price indicators into one Thrift struct. Read and Write delegate the two nested records to their
 * own Read and Write methods, so nesting depth and required-field checks apply at each level. All
 * six fields are required on read, and all of them are written unconditionally, in ID order 1 to
 * 6.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Another TBase record. It has no __isset struct because none of its fields is optional.
/// </summary>
[Serializable]
public class TORDORDEDStructExt : TBase
{
  /// <summary>
  /// The property has the same name as its type. C# resolves new TORDORDEDStruct() to the type and
  /// this.TORDORDEDStruct to the property.
  /// </summary>
  public TORDORDEDStruct TORDORDEDStruct { get; set; }

  public TARTARTICStruct TARTArtic { get; set; }

  /// <summary>
  /// Wire fields 3 to 6. The code never enforces any relation between a Has and HasNot pair: all
  /// four are set, read and written independently.
  /// </summary>
  public bool HasCommittedPrice { get; set; }

  public bool HasNotCommittedPrice { get; set; }

  public bool HasBrutoPrice { get; set; }

  public bool HasNotBrutoPrice { get; set; }

  public TORDORDEDStructExt()
  {
  }

  /// <summary>
  /// Assigns all six members as given; nothing is validated, so null records are accepted here but
  /// make Write throw later.
  /// </summary>
  public TORDORDEDStructExt(TORDORDEDStruct TORDORDEDStruct, TARTARTICStruct TARTArtic, bool HasCommittedPrice, bool HasNotCommittedPrice, bool HasBrutoPrice, bool HasNotBrutoPrice) : this()
  {
    this.TORDORDEDStruct = TORDORDEDStruct;
    this.TARTArtic = TARTArtic;
    this.HasCommittedPrice = HasCommittedPrice;
    this.HasNotCommittedPrice = HasNotCommittedPrice;
    this.HasBrutoPrice = HasBrutoPrice;
    this.HasNotBrutoPrice = HasNotBrutoPrice;
  }

  /// <summary>
  /// Reads the wrapper, creating new nested instances as their fields arrive. A failure inside a
  /// nested Read, such as the order record missing field 3, propagates out of this method. The
  /// outer finally still decrements the recursion depth.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_TORDORDEDStruct = false;
      bool isset_TARTArtic = false;
      bool isset_HasCommittedPrice = false;
      bool isset_HasNotCommittedPrice = false;
      bool isset_HasBrutoPrice = false;
      bool isset_HasNotBrutoPrice = false;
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
              this.TORDORDEDStruct = new TORDORDEDStruct();
              this.TORDORDEDStruct.Read(iprot);
              isset_TORDORDEDStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Struct) {
              TARTArtic = new TARTARTICStruct();
              TARTArtic.Read(iprot);
              isset_TARTArtic = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            // Booleans must arrive as Bool on the wire; any other type is skipped and then caught
            // by the required checks after the loop.
            if (field.Type == TType.Bool) {
              HasCommittedPrice = iprot.ReadBool();
              isset_HasCommittedPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Bool) {
              HasNotCommittedPrice = iprot.ReadBool();
              isset_HasNotCommittedPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Bool) {
              HasBrutoPrice = iprot.ReadBool();
              isset_HasBrutoPrice = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Bool) {
              HasNotBrutoPrice = iprot.ReadBool();
              isset_HasNotBrutoPrice = true;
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
      // All six fields are required. For example, a stream that carries only fields 1 to 5 fails
      // here on isset_HasNotBrutoPrice with INVALID_DATA.
      if (!isset_TORDORDEDStruct)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TARTArtic)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_HasCommittedPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_HasNotCommittedPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_HasBrutoPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_HasNotBrutoPrice)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Requires both nested records to be non-null, because their Write methods are called without a
  /// null check. The recursion depth rises once here and again inside each nested Write.
  /// </summary>
  public void Write(TProtocol oprot)
  {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TORDORDEDStructExt");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      field.Name = "TORDORDEDStruct";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      this.TORDORDEDStruct.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TARTArtic";
      field.Type = TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      TARTArtic.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "HasCommittedPrice";
      field.Type = TType.Bool;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(HasCommittedPrice);
      oprot.WriteFieldEnd();
      field.Name = "HasNotCommittedPrice";
      field.Type = TType.Bool;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(HasNotCommittedPrice);
      oprot.WriteFieldEnd();
      field.Name = "HasBrutoPrice";
      field.Type = TType.Bool;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(HasBrutoPrice);
      oprot.WriteFieldEnd();
      field.Name = "HasNotBrutoPrice";
      field.Type = TType.Bool;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      oprot.WriteBool(HasNotBrutoPrice);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Delegates to the nested records' ToString, which yields their optional-field filtering, and
  /// prints "&lt;null&gt;" for a missing nested record.
  /// </summary>
  public override string ToString()
  {
    StringBuilder __sb = new StringBuilder("TORDORDEDStructExt(");
    __sb.Append(", TORDORDEDStruct: ");
    __sb.Append(this.TORDORDEDStruct== null ? "<null>" : this.TORDORDEDStruct.ToString());
    __sb.Append(", TARTArtic: ");
    __sb.Append(TARTArtic== null ? "<null>" : TARTArtic.ToString());
    __sb.Append(", HasCommittedPrice: ");
    __sb.Append(HasCommittedPrice);
    __sb.Append(", HasNotCommittedPrice: ");
    __sb.Append(HasNotCommittedPrice);
    __sb.Append(", HasBrutoPrice: ");
    __sb.Append(HasBrutoPrice);
    __sb.Append(", HasNotBrutoPrice: ");
    __sb.Append(HasNotBrutoPrice);
    __sb.Append(")");
    return __sb.ToString();
  }
}
