/*
 * Bundles one email string with five required nested records into a single Thrift struct and
 * serializes it in both directions. Read decodes each nested record by creating a new instance and
 * letting it read itself. It throws INVALID_DATA if any of the five nested records is missing.
 * Write expects all five to be non-null. It emits EmailAddress only when __isset marks the address
 * as assigned and the value is non-null.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;
using ServiceInterface.GlobalStructs;

[Serializable]
public class TRELInfoStruct : TBase
{
  private string _EmailAddress;

  /// <summary>
  /// Only EmailAddress is optional. Its setter raises this flag, and no shown code lowers it.
  /// </summary>
  public Isset __isset;

  public string EmailAddress
  {
    get
    {
      return _EmailAddress;
    }
    set
    {
      __isset.EmailAddress = true;
      this._EmailAddress = value;
    }
  }

  /// <summary>
  /// The five nested members are required. They have no isset flags, Write calls each one's Write
  /// directly, and Read rejects input without them.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  public TRELCOMPAStruct_V1 TRELCOMPA { get; set; }

  public TRELDEPARStruct TRELDEPAR { get; set; }

  public TRELEMPLOStruct TRELEMPLO { get; set; }

  public TRELCONTAStructColl TRELCONTAStructColl { get; set; }

  public TRELInfoStruct()
  {
  }

  /// <summary>
  /// Sets only the required members. EmailAddress stays unflagged, so it is not written.
  /// </summary>
  public TRELInfoStruct(TGLBReturnStruct TGLBReturn, TRELCOMPAStruct_V1 TRELCOMPA, TRELDEPARStruct TRELDEPAR, TRELEMPLOStruct TRELEMPLO, TRELCONTAStructColl TRELCONTAStructColl) : this()
  {
    this.TGLBReturn = TGLBReturn;
    this.TRELCOMPA = TRELCOMPA;
    this.TRELDEPAR = TRELDEPAR;
    this.TRELEMPLO = TRELEMPLO;
    this.TRELCONTAStructColl = TRELCONTAStructColl;
  }

  /// <summary>
  /// Decodes fields by ID in any order and skips mismatched types and unknown IDs. Every nested
  /// record after field 1 must appear, or the checks after the loop throw.
  /// </summary>
  public void Read(TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      bool isset_TGLBReturn = false;
      bool isset_TRELCOMPA = false;
      bool isset_TRELDEPAR = false;
      bool isset_TRELEMPLO = false;
      // Local flags for the required members. They are checked once the stop marker has been
      // consumed.
      bool isset_TRELCONTAStructColl = false;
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
              EmailAddress = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Struct) {
              TRELCOMPA = new TRELCOMPAStruct_V1();
              TRELCOMPA.Read(iprot);
              isset_TRELCOMPA = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Struct) {
              TRELDEPAR = new TRELDEPARStruct();
              TRELDEPAR.Read(iprot);
              isset_TRELDEPAR = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.Struct) {
              TRELEMPLO = new TRELEMPLOStruct();
              TRELEMPLO.Read(iprot);
              isset_TRELEMPLO = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.Struct) {
              // The collection is read as a struct field, through its own Read method.
              this.TRELCONTAStructColl = new TRELCONTAStructColl();
              this.TRELCONTAStructColl.Read(iprot);
              isset_TRELCONTAStructColl = true;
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
      // Input holding only field 1 fails here, at the first check, because field 2 is missing.
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TRELCOMPA)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TRELDEPAR)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TRELEMPLO)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TRELCONTAStructColl)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Requires all five nested members to be non-null, because each one is written without a null
  /// test. Writes in ID order and ends with the stop marker.
  /// </summary>
  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TRELInfoStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // An empty string is still sent, since only null or an unflagged value is left out.
      if (EmailAddress != null && __isset.EmailAddress) {
        field.Name = "EmailAddress";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(EmailAddress);
        oprot.WriteFieldEnd();
      }
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 2;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TRELCOMPA";
      field.Type = TType.Struct;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      TRELCOMPA.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TRELDEPAR";
      field.Type = TType.Struct;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      TRELDEPAR.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TRELEMPLO";
      field.Type = TType.Struct;
      field.ID = 5;
      oprot.WriteFieldBegin(field);
      TRELEMPLO.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TRELCONTAStructColl";
      field.Type = TType.Struct;
      field.ID = 6;
      oprot.WriteFieldBegin(field);
      this.TRELCONTAStructColl.Write(oprot);
      oprot.WriteFieldEnd();
      // Without the stop marker, the reader's loop would never end.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TRELInfoStruct(");
    // Tracks whether anything has been appended yet, so the separator appears only after the
    // email. With no email the text starts "TRELInfoStruct(TGLBReturn: ".
    bool __first = true;
    if (EmailAddress != null && __isset.EmailAddress) {
      __first = false;
      __sb.Append("EmailAddress: ");
      __sb.Append(EmailAddress);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(", TRELCOMPA: ");
    __sb.Append(TRELCOMPA== null ? "<null>" : TRELCOMPA.ToString());
    __sb.Append(", TRELDEPAR: ");
    __sb.Append(TRELDEPAR== null ? "<null>" : TRELDEPAR.ToString());
    __sb.Append(", TRELEMPLO: ");
    __sb.Append(TRELEMPLO== null ? "<null>" : TRELEMPLO.ToString());
    __sb.Append(", TRELCONTAStructColl: ");
    __sb.Append(this.TRELCONTAStructColl== null ? "<null>" : this.TRELCONTAStructColl.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

  [Serializable]
  public struct Isset {
    /// <summary>
    /// Set by the EmailAddress setter. It is read by Write and by ToString.
    /// </summary>
    public bool EmailAddress;
  }

}
