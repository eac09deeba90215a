/*
 * Holds one relation record (a TGLBReturnStruct, pointer keys, identifiers, a status and optional
 * address and naming strings) and converts it to and from the Thrift wire format. Each optional
 * string property records that it was assigned by setting its flag in the public __isset struct.
 * Read fills the object through those same setters, so every string it decodes is flagged. Write
 * and ToString emit a string only when it is both non-null and flagged, while TGLBReturn,
 * PointerId, Id and Status are always emitted. Read rejects input that lacks any of those four.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

/// <summary>
/// Because __isset is an ordinary public field, serializing an instance carries the flags along
/// with the values.
/// </summary>
[Serializable]
public class TRELRelationInfoStruct : TBase
{

  /// <summary>
  /// Field 1 is required. Read throws if it is absent, and Write calls its Write method with no
  /// null check, so it must be assigned before writing.
  /// </summary>
  public TGLBReturnStruct TGLBReturn { get; set; }

  private string _PointerTableCd;
  /// <summary>
  /// Field 2. The setter sets __isset.PointerTableCd even when assigned null. Write still omits it
  /// in that case because it tests both the value and the flag. The other string properties below
  /// follow the same pattern.
  /// </summary>
  public string PointerTableCd
  {
    get
    {
      return _PointerTableCd;
    }
    set
    {
      __isset.PointerTableCd = true;
      this._PointerTableCd = value;
    }
  }

  private string _PointerCd;
  public string PointerCd
  {
    get
    {
      return _PointerCd;
    }
    set
    {
      __isset.PointerCd = true;
      this._PointerCd = value;
    }
  }

  /// <summary>
  /// Field 4 is required. As a value type it has no isset flag and is always written, as 0 if never
  /// assigned.
  /// </summary>
  public long PointerId { get; set; }

  private string _AddressLine1;
  public string AddressLine1
  {
    get
    {
      return _AddressLine1;
    }
    set
    {
      __isset.AddressLine1 = true;
      this._AddressLine1 = value;
    }
  }

  private string _AddressLine2;
  public string AddressLine2
  {
    get
    {
      return _AddressLine2;
    }
    set
    {
      __isset.AddressLine2 = true;
      this._AddressLine2 = value;
    }
  }

  private string _AddressLine3;
  public string AddressLine3
  {
    get
    {
      return _AddressLine3;
    }
    set
    {
      __isset.AddressLine3 = true;
      this._AddressLine3 = value;
    }
  }

  private string _CityName;
  public string CityName
  {
    get
    {
      return _CityName;
    }
    set
    {
      __isset.CityName = true;
      this._CityName = value;
    }
  }

  private string _Comment;
  public string Comment
  {
    get
    {
      return _Comment;
    }
    set
    {
      __isset.Comment = true;
      this._Comment = value;
    }
  }

  private string _CountryIsoCd;
  public string CountryIsoCd
  {
    get
    {
      return _CountryIsoCd;
    }
    set
    {
      __isset.CountryIsoCd = true;
      this._CountryIsoCd = value;
    }
  }

  private string _CountryName;
  public string CountryName
  {
    get
    {
      return _CountryName;
    }
    set
    {
      __isset.CountryName = true;
      this._CountryName = value;
    }
  }

  private string _Description;
  public string Description
  {
    get
    {
      return _Description;
    }
    set
    {
      __isset.Description = true;
      this._Description = value;
    }
  }

  /// <summary>
  /// Field 13 is required. Like PointerId, it has no flag and is always written.
  /// </summary>
  public long Id { get; set; }

  private string _Name;
  public string Name
  {
    get
    {
      return _Name;
    }
    set
    {
      __isset.Name = true;
      this._Name = value;
    }
  }

  private string _PostalCode;
  public string PostalCode
  {
    get
    {
      return _PostalCode;
    }
    set
    {
      __isset.PostalCode = true;
      this._PostalCode = value;
    }
  }

  private string _PostBox;
  public string PostBox
  {
    get
    {
      return _PostBox;
    }
    set
    {
      __isset.PostBox = true;
      this._PostBox = value;
    }
  }

  private string _State;
  public string State
  {
    get
    {
      return _State;
    }
    set
    {
      __isset.State = true;
      this._State = value;
    }
  }

  /// <summary>
  /// Field 18 is required and goes on the wire as a 16-bit integer. It has no flag, so it is always
  /// written.
  /// </summary>
  public short Status { get; set; }

  private string _VatCode;
  public string VatCode
  {
    get
    {
      return _VatCode;
    }
    set
    {
      __isset.VatCode = true;
      this._VatCode = value;
    }
  }

  private string _ExternalEclic;
  public string ExternalEclic
  {
    get
    {
      return _ExternalEclic;
    }
    set
    {
      __isset.ExternalEclic = true;
      this._ExternalEclic = value;
    }
  }


  /// <summary>
  /// Holds one flag per optional string, and all of them start false. Setting a property to null
  /// afterwards leaves its flag true. Code can also assign the flags directly, for example clearing
  /// one so that Write omits a value that is still held.
  /// </summary>
  public Isset __isset;
  [Serializable]
  public struct Isset {
    public bool PointerTableCd;
    public bool PointerCd;
    public bool AddressLine1;
    public bool AddressLine2;
    public bool AddressLine3;
    public bool CityName;
    public bool Comment;
    public bool CountryIsoCd;
    public bool CountryName;
    public bool Description;
    public bool Name;
    public bool PostalCode;
    public bool PostBox;
    public bool State;
    public bool VatCode;
    public bool ExternalEclic;
  }

  /// <summary>
  /// Leaves every member at its default: TGLBReturn null, numbers 0, strings null and all flags
  /// false.
  /// </summary>
  public TRELRelationInfoStruct() {
  }

  /// <summary>
  /// Sets only the four required members. Optional strings stay null and unflagged, so Write omits
  /// them until their setters are called.
  /// </summary>
  public TRELRelationInfoStruct(TGLBReturnStruct TGLBReturn, long PointerId, long Id, short Status) : this() {
    this.TGLBReturn = TGLBReturn;
    this.PointerId = PointerId;
    this.Id = Id;
    this.Status = Status;
  }

  /// <summary>
  /// Decodes fields in whatever order they arrive, assigning each through its property, then checks
  /// that every required field appeared.
  /// </summary>
  public void Read (TProtocol iprot)
  {
    // Counts nesting depth on the protocol, which matters because TGLBReturn.Read re-enters the
    // same protocol. The finally block below undoes the increment on every exit path.
    iprot.IncrementRecursionDepth();
    try
    {
      // These locals track which required fields appeared in this message. They are separate from
      // __isset, which has no entries for these four members.
      bool isset_TGLBReturn = false;
      bool isset_PointerId = false;
      bool isset_Id = false;
      bool isset_Status = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        // The Stop marker written by WriteFieldStop ends the field list.
        if (field.Type == TType.Stop) { 
          break;
        }
        // A known ID arriving with an unexpected wire type is skipped rather than rejected. For
        // example, field 2 sent as I32 is discarded, so PointerTableCd stays null and unflagged.
        // The same skip on field 4 leaves isset_PointerId false and makes the read fail below.
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.Struct) {
              // A new instance is created each time, so if field 1 appears twice, the later value
              // replaces the earlier one.
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              // Assigning through the property also sets __isset.PointerTableCd. An empty string
              // is therefore kept and written back later.
              PointerTableCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.String) {
              PointerCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.I64) {
              PointerId = iprot.ReadI64();
              isset_PointerId = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 5:
            if (field.Type == TType.String) {
              AddressLine1 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 6:
            if (field.Type == TType.String) {
              AddressLine2 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 7:
            if (field.Type == TType.String) {
              AddressLine3 = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 8:
            if (field.Type == TType.String) {
              CityName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 9:
            if (field.Type == TType.String) {
              Comment = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 10:
            if (field.Type == TType.String) {
              CountryIsoCd = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 11:
            if (field.Type == TType.String) {
              CountryName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 12:
            if (field.Type == TType.String) {
              Description = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 13:
            if (field.Type == TType.I64) {
              Id = iprot.ReadI64();
              isset_Id = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 14:
            if (field.Type == TType.String) {
              Name = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 15:
            if (field.Type == TType.String) {
              PostalCode = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 16:
            if (field.Type == TType.String) {
              PostBox = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 17:
            if (field.Type == TType.String) {
              State = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 18:
            if (field.Type == TType.I16) {
              Status = iprot.ReadI16();
              isset_Status = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 19:
            if (field.Type == TType.String) {
              VatCode = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 20:
            if (field.Type == TType.String) {
              ExternalEclic = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          // Unknown IDs are skipped, so a reader of this shape accepts messages that carry extra
          // fields.
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // The required-field checks run only after the whole struct is consumed. The object may
      // already hold the other decoded values when INVALID_DATA is thrown.
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_PointerId)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_Id)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_Status)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      // Runs whether decoding finished or threw, keeping the depth count balanced for the caller.
      iprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Emits fields in ascending ID order, from 1 to 20. Required fields are always written, and each
  /// optional string is written only when it is non-null and flagged.
  /// </summary>
  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      // The struct name passed here is the literal "TRELRelationInfoStruct".
      TStruct struc = new TStruct("TRELRelationInfoStruct");
      oprot.WriteStructBegin(struc);
      // One TField is reused for every field. Its Name, Type and ID are overwritten before each
      // WriteFieldBegin call.
      TField field = new TField();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 1;
      oprot.WriteFieldBegin(field);
      // TGLBReturn writes its own nested struct, including its own begin and stop markers, inside
      // field 1.
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      // Both tests are needed. A flagged null would otherwise reach WriteString, and an unflagged
      // value is deliberately omitted.
      if (PointerTableCd != null && __isset.PointerTableCd) {
        field.Name = "PointerTableCd";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PointerTableCd);
        oprot.WriteFieldEnd();
      }
      if (PointerCd != null && __isset.PointerCd) {
        field.Name = "PointerCd";
        field.Type = TType.String;
        field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PointerCd);
        oprot.WriteFieldEnd();
      }
      // PointerId is unconditional, so a default 0 goes on the wire and satisfies the reader's
      // presence check.
      field.Name = "PointerId";
      field.Type = TType.I64;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(PointerId);
      oprot.WriteFieldEnd();
      if (AddressLine1 != null && __isset.AddressLine1) {
        field.Name = "AddressLine1";
        field.Type = TType.String;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(AddressLine1);
        oprot.WriteFieldEnd();
      }
      if (AddressLine2 != null && __isset.AddressLine2) {
        field.Name = "AddressLine2";
        field.Type = TType.String;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(AddressLine2);
        oprot.WriteFieldEnd();
      }
      if (AddressLine3 != null && __isset.AddressLine3) {
        field.Name = "AddressLine3";
        field.Type = TType.String;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(AddressLine3);
        oprot.WriteFieldEnd();
      }
      if (CityName != null && __isset.CityName) {
        field.Name = "CityName";
        field.Type = TType.String;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(CityName);
        oprot.WriteFieldEnd();
      }
      if (Comment != null && __isset.Comment) {
        field.Name = "Comment";
        field.Type = TType.String;
        field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Comment);
        oprot.WriteFieldEnd();
      }
      if (CountryIsoCd != null && __isset.CountryIsoCd) {
        field.Name = "CountryIsoCd";
        field.Type = TType.String;
        field.ID = 10;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(CountryIsoCd);
        oprot.WriteFieldEnd();
      }
      if (CountryName != null && __isset.CountryName) {
        field.Name = "CountryName";
        field.Type = TType.String;
        field.ID = 11;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(CountryName);
        oprot.WriteFieldEnd();
      }
      if (Description != null && __isset.Description) {
        field.Name = "Description";
        field.Type = TType.String;
        field.ID = 12;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Description);
        oprot.WriteFieldEnd();
      }
      // Id is unconditional, for the same reason as PointerId.
      field.Name = "Id";
      field.Type = TType.I64;
      field.ID = 13;
      oprot.WriteFieldBegin(field);
      oprot.WriteI64(Id);
      oprot.WriteFieldEnd();
      if (Name != null && __isset.Name) {
        field.Name = "Name";
        field.Type = TType.String;
        field.ID = 14;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(Name);
        oprot.WriteFieldEnd();
      }
      if (PostalCode != null && __isset.PostalCode) {
        field.Name = "PostalCode";
        field.Type = TType.String;
        field.ID = 15;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PostalCode);
        oprot.WriteFieldEnd();
      }
      if (PostBox != null && __isset.PostBox) {
        field.Name = "PostBox";
        field.Type = TType.String;
        field.ID = 16;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(PostBox);
        oprot.WriteFieldEnd();
      }
      if (State != null && __isset.State) {
        field.Name = "State";
        field.Type = TType.String;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(State);
        oprot.WriteFieldEnd();
      }
      // Status is unconditional and written as I16, matching the type Read expects for field 18.
      field.Name = "Status";
      field.Type = TType.I16;
      field.ID = 18;
      oprot.WriteFieldBegin(field);
      oprot.WriteI16(Status);
      oprot.WriteFieldEnd();
      if (VatCode != null && __isset.VatCode) {
        field.Name = "VatCode";
        field.Type = TType.String;
        field.ID = 19;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(VatCode);
        oprot.WriteFieldEnd();
      }
      if (ExternalEclic != null && __isset.ExternalEclic) {
        field.Name = "ExternalEclic";
        field.Type = TType.String;
        field.ID = 20;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(ExternalEclic);
        oprot.WriteFieldEnd();
      }
      // This marker is what Read's loop stops on. Without it, a reader would treat the next bytes
      // as another field.
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      // Runs whether or not writing threw, matching the increment above.
      oprot.DecrementRecursionDepth();
    }
  }

  /// <summary>
  /// Builds a one-line description in field-ID order, using the same inclusion rule as Write. For
  /// example, with PointerId 5, Id 7, Status 1 and only CityName "Oslo" set, the text contains ",
  /// PointerId: 5, CityName: Oslo, Id: 7, Status: 1" after the TGLBReturn part.
  /// </summary>
  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TRELRelationInfoStruct(");
    __sb.Append(", TGLBReturn: ");
    // Unlike Write, this tolerates a missing TGLBReturn and prints "<null>" in its place.
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    // Unflagged or null strings are left out entirely rather than shown as empty, so an absent
    // field and a cleared one look the same here.
    if (PointerTableCd != null && __isset.PointerTableCd) {
      __sb.Append(", PointerTableCd: ");
      __sb.Append(PointerTableCd);
    }
    if (PointerCd != null && __isset.PointerCd) {
      __sb.Append(", PointerCd: ");
      __sb.Append(PointerCd);
    }
    __sb.Append(", PointerId: ");
    // Numeric members are always shown, including a default 0, because they have no flags.
    __sb.Append(PointerId);
    if (AddressLine1 != null && __isset.AddressLine1) {
      __sb.Append(", AddressLine1: ");
      __sb.Append(AddressLine1);
    }
    if (AddressLine2 != null && __isset.AddressLine2) {
      __sb.Append(", AddressLine2: ");
      __sb.Append(AddressLine2);
    }
    if (AddressLine3 != null && __isset.AddressLine3) {
      __sb.Append(", AddressLine3: ");
      __sb.Append(AddressLine3);
    }
    if (CityName != null && __isset.CityName) {
      __sb.Append(", CityName: ");
      __sb.Append(CityName);
    }
    if (Comment != null && __isset.Comment) {
      __sb.Append(", Comment: ");
      __sb.Append(Comment);
    }
    if (CountryIsoCd != null && __isset.CountryIsoCd) {
      __sb.Append(", CountryIsoCd: ");
      __sb.Append(CountryIsoCd);
    }
    if (CountryName != null && __isset.CountryName) {
      __sb.Append(", CountryName: ");
      __sb.Append(CountryName);
    }
    if (Description != null && __isset.Description) {
      __sb.Append(", Description: ");
      __sb.Append(Description);
    }
    __sb.Append(", Id: ");
    __sb.Append(Id);
    if (Name != null && __isset.Name) {
      __sb.Append(", Name: ");
      __sb.Append(Name);
    }
    if (PostalCode != null && __isset.PostalCode) {
      __sb.Append(", PostalCode: ");
      __sb.Append(PostalCode);
    }
    if (PostBox != null && __isset.PostBox) {
      __sb.Append(", PostBox: ");
      __sb.Append(PostBox);
    }
    if (State != null && __isset.State) {
      __sb.Append(", State: ");
      __sb.Append(State);
    }
    __sb.Append(", Status: ");
    __sb.Append(Status);
    if (VatCode != null && __isset.VatCode) {
      __sb.Append(", VatCode: ");
      __sb.Append(VatCode);
    }
    if (ExternalEclic != null && __isset.ExternalEclic) {
      __sb.Append(", ExternalEclic: ");
      __sb.Append(ExternalEclic);
    }
    // The closing parenthesis is appended after the last optional field, which may be
    // ExternalEclic or Status depending on which strings are set.
    __sb.Append(")");
    return __sb.ToString();
  }

}
