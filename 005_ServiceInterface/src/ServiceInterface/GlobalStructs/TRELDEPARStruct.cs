/*
 * Holds a record made of a required long FldId, fifteen optional strings and a required
 * TGLBReturnStruct, and reads and writes it as a Thrift struct through a TProtocol. The field IDs
 * are 1 for FldId, 2 to 16 for the strings in declaration order, and 17 for TGLBReturn, and Write
 * emits them in that ascending order. Each string setter raises a matching flag in __isset, and
 * Write and ToString include a string only when it is non-null and flagged. Read accepts fields in
 * any order, skips unknown IDs or wrong wire types, and throws TProtocolException if field 1 or 17
 * never arrived.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

namespace ServiceInterface.GlobalStructs
{
  [Serializable]
  public class TRELDEPARStruct : TBase
  {
    /// <summary>
    /// Backing fields for the fifteen optional strings, which use field IDs 2 to 16 in the order
    /// declared here.
    /// </summary>
    private string _fldStateCd;
    private string _fldLanguageCd;
    private string _fldName;
    private string _fldDescription;
    private string _fldComment;
    private string _fldCountryIsoCd;
    private string _fldState;
    private string _fldPostalCode;
    private string _fldCityName;
    private string _fldPostBox;
    private string _fldAddressLine1;
    private string _fldAddressLine2;
    private string _fldAddressLine3;
    private string _fldCostCentre;
    private string _fldDummy200;

    /// <summary>
    /// Flags default to false for a new instance. Setting any string property, even to null, raises
    /// its flag, and clearing a flag by hand hides that string from Write and ToString.
    /// </summary>
    public Isset __isset;

    /// <summary>
    /// Required field 1 has no flag, so 0 is sent when it was never assigned.
    /// </summary>
    public long FldId { get; set; }

    public string FldStateCd
    {
      get
      {
        return _fldStateCd;
      }
      set
      {
        // The flag is set first, then the value. Every string setter below follows this pattern,
        // so Read, which assigns through these properties, marks each string it receives.
        __isset.fldStateCd = true;
        this._fldStateCd = value;
      }
    }

    public string FldLanguageCd
    {
      get
      {
        return _fldLanguageCd;
      }
      set
      {
        __isset.fldLanguageCd = true;
        this._fldLanguageCd = value;
      }
    }

    public string FldName
    {
      get
      {
        return _fldName;
      }
      set
      {
        // Field 4. An empty string is non-null, so it is still written and shown, unlike null.
        __isset.fldName = true;
        this._fldName = value;
      }
    }

    public string FldDescription
    {
      get
      {
        return _fldDescription;
      }
      set
      {
        __isset.fldDescription = true;
        this._fldDescription = value;
      }
    }

    public string FldComment
    {
      get
      {
        return _fldComment;
      }
      set
      {
        __isset.fldComment = true;
        this._fldComment = value;
      }
    }

    /// <summary>
    /// Field 7, stored as given, with no check on length or content.
    /// </summary>
    public string FldCountryIsoCd
    {
      get
      {
        return _fldCountryIsoCd;
      }
      set
      {
        __isset.fldCountryIsoCd = true;
        this._fldCountryIsoCd = value;
      }
    }

    public string FldState
    {
      get
      {
        return _fldState;
      }
      set
      {
        __isset.fldState = true;
        // Field 8, separate from FldStateCd in field 2; each has its own flag and its own presence
        // on the wire.
        this._fldState = value;
      }
    }

    public string FldPostalCode
    {
      get
      {
        return _fldPostalCode;
      }
      set
      {
        __isset.fldPostalCode = true;
        this._fldPostalCode = value;
      }
    }

    public string FldCityName
    {
      get
      {
        return _fldCityName;
      }
      set
      {
        __isset.fldCityName = true;
        this._fldCityName = value;
      }
    }

    public string FldPostBox
    {
      get
      {
        return _fldPostBox;
      }
      set
      {
        __isset.fldPostBox = true;
        this._fldPostBox = value;
      }
    }

    public string FldAddressLine1
    {
      get
      {
        return _fldAddressLine1;
      }
      set
      {
        __isset.fldAddressLine1 = true;
        this._fldAddressLine1 = value;
      }
    }

    public string FldAddressLine2
    {
      get
      {
        return _fldAddressLine2;
      }
      set
      {
        __isset.fldAddressLine2 = true;
        this._fldAddressLine2 = value;
      }
    }

    public string FldAddressLine3
    {
      get
      {
        return _fldAddressLine3;
      }
      set
      {
        __isset.fldAddressLine3 = true;
        this._fldAddressLine3 = value;
      }
    }

    public string FldCostCentre
    {
      get
      {
        return _fldCostCentre;
      }
      set
      {
        __isset.fldCostCentre = true;
        this._fldCostCentre = value;
      }
    }

    /// <summary>
    /// Field 16, the last of the strings, handled exactly like the rest.
    /// </summary>
    public string FldDummy200
    {
      get
      {
        return _fldDummy200;
      }
      set
      {
        __isset.fldDummy200 = true;
        this._fldDummy200 = value;
      }
    }

    /// <summary>
    /// Required field 17. Write uses it directly, so assign it before writing.
    /// </summary>
    public TGLBReturnStruct TGLBReturn { get; set; }

    public TRELDEPARStruct()
    {
    }

    /// <summary>
    /// Sets only the two required values; all fifteen strings stay null and unflagged.
    /// </summary>
    public TRELDEPARStruct(long fldId, TGLBReturnStruct TGLBReturn) : this()
    {
      this.FldId = fldId;
      this.TGLBReturn = TGLBReturn;
    }

    public void Read(TProtocol iprot)
    {
      // The depth is raised before any read and lowered in finally, so a throw from the nested
      // TGLBReturn read or from the final checks still leaves the protocol's counter balanced.
      iprot.IncrementRecursionDepth();
      try
      {
        // Local flags exist only for the two required fields and are not copied into __isset.
        bool isset_fldId = false;
        bool isset_TGLBReturn = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          // Each pass consumes one field header, and a header of type Stop ends the struct.
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop)
          { 
            break;
          }
          switch (field.ID)
          {
            case 1:
              // Field 1 must be I64. Any other type is skipped, and unless a later I64 copy
              // follows, the check after the loop throws.
              if (field.Type == TType.I64)
              {
                FldId = iprot.ReadI64();
                isset_fldId = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            // Cases 2 to 16 all read strings the same way. A wrong wire type skips the value and
            // leaves both the property and its flag untouched.
            case 2:
              if (field.Type == TType.String)
              {
                FldStateCd = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 3:
              if (field.Type == TType.String)
              {
                FldLanguageCd = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == TType.String)
              {
                FldName = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 5:
              if (field.Type == TType.String)
              {
                FldDescription = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 6:
              if (field.Type == TType.String)
              {
                FldComment = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 7:
              if (field.Type == TType.String)
              {
                FldCountryIsoCd = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 8:
              if (field.Type == TType.String)
              {
                FldState = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 9:
              if (field.Type == TType.String)
              {
                FldPostalCode = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 10:
              if (field.Type == TType.String)
              {
                FldCityName = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 11:
              if (field.Type == TType.String)
              {
                FldPostBox = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 12:
              if (field.Type == TType.String)
              {
                FldAddressLine1 = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 13:
              if (field.Type == TType.String)
              {
                FldAddressLine2 = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 14:
              if (field.Type == TType.String)
              {
                FldAddressLine3 = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 15:
              if (field.Type == TType.String)
              {
                FldCostCentre = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 16:
              if (field.Type == TType.String)
              {
                FldDummy200 = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 17:
              if (field.Type == TType.Struct)
              {
                // A new nested struct is made for each field 17, so a repeated field replaces the
                // earlier one.
                TGLBReturn = new TGLBReturnStruct();
                TGLBReturn.Read(iprot);
                isset_TGLBReturn = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            // Unknown IDs, such as 18, are skipped together with their payload, so the rest of the
            // struct still lines up.
            default: 
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        // For example, a message carrying only field 17 reads to the end and then throws
        // INVALID_DATA for the missing FldId. On a reused instance, strings absent from the
        // message keep their earlier values.
        iprot.ReadStructEnd();
        if (!isset_fldId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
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
        TStruct struc = new TStruct("TRELDEPARStruct");
        oprot.WriteStructBegin(struc);
        // A single TField is reused, with its name, type and ID rewritten before each header.
        TField field = new TField();
        field.Name = "fldId";
        field.Type = TType.I64;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(FldId);
        oprot.WriteFieldEnd();
        // A string is written only when both tests pass. For example, after FldStateCd = "" the
        // field goes out as an empty string, but after FldStateCd = null it is omitted even though
        // it is flagged.
        if (FldStateCd != null && __isset.fldStateCd)
        {
          field.Name = "fldStateCd";
          field.Type = TType.String;
          field.ID = 2;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldStateCd);
          oprot.WriteFieldEnd();
        }
        if (FldLanguageCd != null && __isset.fldLanguageCd)
        {
          field.Name = "fldLanguageCd";
          field.Type = TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldLanguageCd);
          oprot.WriteFieldEnd();
        }
        if (FldName != null && __isset.fldName)
        {
          field.Name = "fldName";
          field.Type = TType.String;
          field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldName);
          oprot.WriteFieldEnd();
        }
        if (FldDescription != null && __isset.fldDescription)
        {
          field.Name = "fldDescription";
          field.Type = TType.String;
          field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldDescription);
          oprot.WriteFieldEnd();
        }
        if (FldComment != null && __isset.fldComment)
        {
          field.Name = "fldComment";
          field.Type = TType.String;
          field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldComment);
          oprot.WriteFieldEnd();
        }
        if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
        {
          field.Name = "fldCountryIsoCd";
          field.Type = TType.String;
          field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldCountryIsoCd);
          oprot.WriteFieldEnd();
        }
        if (FldState != null && __isset.fldState)
        {
          field.Name = "fldState";
          field.Type = TType.String;
          field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldState);
          oprot.WriteFieldEnd();
        }
        if (FldPostalCode != null && __isset.fldPostalCode)
        {
          field.Name = "fldPostalCode";
          field.Type = TType.String;
          field.ID = 9;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldPostalCode);
          oprot.WriteFieldEnd();
        }
        if (FldCityName != null && __isset.fldCityName)
        {
          field.Name = "fldCityName";
          field.Type = TType.String;
          field.ID = 10;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldCityName);
          oprot.WriteFieldEnd();
        }
        if (FldPostBox != null && __isset.fldPostBox)
        {
          field.Name = "fldPostBox";
          field.Type = TType.String;
          field.ID = 11;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldPostBox);
          oprot.WriteFieldEnd();
        }
        if (FldAddressLine1 != null && __isset.fldAddressLine1)
        {
          field.Name = "fldAddressLine1";
          field.Type = TType.String;
          field.ID = 12;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldAddressLine1);
          oprot.WriteFieldEnd();
        }
        if (FldAddressLine2 != null && __isset.fldAddressLine2)
        {
          field.Name = "fldAddressLine2";
          field.Type = TType.String;
          field.ID = 13;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldAddressLine2);
          oprot.WriteFieldEnd();
        }
        if (FldAddressLine3 != null && __isset.fldAddressLine3)
        {
          field.Name = "fldAddressLine3";
          field.Type = TType.String;
          field.ID = 14;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldAddressLine3);
          oprot.WriteFieldEnd();
        }
        if (FldCostCentre != null && __isset.fldCostCentre)
        {
          field.Name = "fldCostCentre";
          field.Type = TType.String;
          field.ID = 15;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldCostCentre);
          oprot.WriteFieldEnd();
        }
        if (FldDummy200 != null && __isset.fldDummy200)
        {
          field.Name = "fldDummy200";
          field.Type = TType.String;
          field.ID = 16;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldDummy200);
          oprot.WriteFieldEnd();
        }
        // Field 17 is written after all the strings, which keeps the IDs in ascending order.
        field.Name = "TGLBReturn";
        field.Type = TType.Struct;
        field.ID = 17;
        oprot.WriteFieldBegin(field);
        TGLBReturn.Write(oprot);
        oprot.WriteFieldEnd();
        // The stop marker ends the receiver's read loop. Without it, Read would treat the next
        // bytes as another field header.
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
      // Each segment, the first included, begins with a comma, so FldId 7 prints as
      // "TRELDEPARStruct(, FldId: 7, ...".
      StringBuilder __sb = new StringBuilder("TRELDEPARStruct(");
      __sb.Append(", FldId: ");
      __sb.Append(FldId);
      // Strings are shown under the same non-null-and-flagged rule as Write, so ToString reflects
      // what would be sent.
      if (FldStateCd != null && __isset.fldStateCd)
      {
        __sb.Append(", FldStateCd: ");
        __sb.Append(FldStateCd);
      }
      if (FldLanguageCd != null && __isset.fldLanguageCd)
      {
        __sb.Append(", FldLanguageCd: ");
        __sb.Append(FldLanguageCd);
      }
      if (FldName != null && __isset.fldName)
      {
        __sb.Append(", FldName: ");
        __sb.Append(FldName);
      }
      if (FldDescription != null && __isset.fldDescription)
      {
        __sb.Append(", FldDescription: ");
        __sb.Append(FldDescription);
      }
      if (FldComment != null && __isset.fldComment)
      {
        __sb.Append(", FldComment: ");
        __sb.Append(FldComment);
      }
      if (FldCountryIsoCd != null && __isset.fldCountryIsoCd)
      {
        __sb.Append(", FldCountryIsoCd: ");
        __sb.Append(FldCountryIsoCd);
      }
      if (FldState != null && __isset.fldState)
      {
        __sb.Append(", FldState: ");
        __sb.Append(FldState);
      }
      if (FldPostalCode != null && __isset.fldPostalCode)
      {
        __sb.Append(", FldPostalCode: ");
        __sb.Append(FldPostalCode);
      }
      if (FldCityName != null && __isset.fldCityName)
      {
        __sb.Append(", FldCityName: ");
        __sb.Append(FldCityName);
      }
      if (FldPostBox != null && __isset.fldPostBox)
      {
        __sb.Append(", FldPostBox: ");
        __sb.Append(FldPostBox);
      }
      if (FldAddressLine1 != null && __isset.fldAddressLine1)
      {
        __sb.Append(", FldAddressLine1: ");
        __sb.Append(FldAddressLine1);
      }
      if (FldAddressLine2 != null && __isset.fldAddressLine2)
      {
        __sb.Append(", FldAddressLine2: ");
        __sb.Append(FldAddressLine2);
      }
      if (FldAddressLine3 != null && __isset.fldAddressLine3)
      {
        __sb.Append(", FldAddressLine3: ");
        __sb.Append(FldAddressLine3);
      }
      if (FldCostCentre != null && __isset.fldCostCentre)
      {
        __sb.Append(", FldCostCentre: ");
        __sb.Append(FldCostCentre);
      }
      if (FldDummy200 != null && __isset.fldDummy200)
      {
        __sb.Append(", FldDummy200: ");
        __sb.Append(FldDummy200);
      }
      __sb.Append(", TGLBReturn: ");
      // Null-checked, so ToString works before TGLBReturn is assigned.
      __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }

    /// <summary>
    /// One flag for each optional string, fifteen in all. FldId and TGLBReturn have none because
    /// Write always sends them.
    /// </summary>
    [Serializable]
    public struct Isset
    {
      public bool fldStateCd;
      public bool fldLanguageCd;
      public bool fldName;
      public bool fldDescription;
      public bool fldComment;
      public bool fldCountryIsoCd;
      public bool fldState;
      public bool fldPostalCode;
      public bool fldCityName;
      public bool fldPostBox;
      public bool fldAddressLine1;
      public bool fldAddressLine2;
      public bool fldAddressLine3;
      public bool fldCostCentre;
      public bool fldDummy200;
    }
  }
}
