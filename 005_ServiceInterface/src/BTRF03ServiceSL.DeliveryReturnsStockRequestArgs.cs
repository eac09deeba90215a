/*
 * Holds the Thrift argument and result containers for eleven request/response pairs nested in
 * BTRF03ServiceSL. Each _args class carries a request's parameters, and each _result class carries
 * either a reply struct or an EvoException. Assigning a property also raises the matching flag in
 * the public __isset struct. Write emits fields in ID order: optional reference fields only when
 * flagged and non-null, and required fields every time. Read loops over incoming fields by ID,
 * skips unknown or mistyped ones, and throws INVALID_DATA if a required field never arrived. Every
 * Read and Write raises and lowers the protocol's recursion depth inside try/finally, and ToString
 * builds a comma-separated text form using similar presence checks.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  [Serializable]
  public partial class WIU00_CreateRELDepar_V0_args : TBase
  {
    /// <summary>
    /// Backing field for PRELUid. It is only reached through the property, so every assignment also
    /// raises __isset.pRELUid.
    /// </summary>
    private string _pRELUid;

    /// <summary>
    /// Any assignment, null included, sets the presence flag. Write still omits the field when the
    /// value is null, so both conditions must hold for field 3 to be sent.
    /// </summary>
    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    /// <summary>
    /// Required field 4 with no presence flag. Read throws unless it arrives, and Write emits it
    /// every time by calling the struct's own Write, so it has to be assigned before writing.
    /// </summary>
    public TRELDEPARStruct PTRELDEPARStruct { get; set; }

    /// <summary>
    /// Presence flags for the optional fields only. Because this is a public field, a caller can
    /// reset a flag to false to keep an assigned value out of Write and ToString.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
    }

    /// <summary>
    /// Fills this instance from the protocol. It reads fields until Stop, dispatches on field ID,
    /// and afterwards checks that required field 4 was seen, throwing INVALID_DATA otherwise.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      // Raises the protocol's nesting counter for this struct. The nested PTRELDEPARStruct.Read
      // raises it again, so the protocol's depth limit applies across the whole tree.
      iprot.IncrementRecursionDepth();
      try
      {
        // A local rather than part of __isset, because the required field has no flag. It starts
        // false, so a payload without field 4 fails the check after the loop.
        bool isset_pTRELDEPARStruct = false;
        TField field;
        iprot.ReadStructBegin();
        // Fields may arrive in any order and any number of times; only the Stop marker ends the
        // loop.
        while (true)
        {
          field = iprot.ReadFieldBegin();
          // Stop carries no ID or payload, so the loop breaks before the switch and before
          // ReadFieldEnd.
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // A field 3 sent with any type other than String is skipped rather than rejected,
              // leaving PRELUid and its flag untouched.
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              // A fresh struct is built for each occurrence, so a repeated field 4 replaces the
              // earlier one. A field 4 of the wrong type is skipped, and the required check then
              // fails.
              if (field.Type == TType.Struct) { PTRELDEPARStruct = new TRELDEPARStruct(); PTRELDEPARStruct.Read(iprot); isset_pTRELDEPARStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              // Unknown IDs are consumed by type with TProtocolUtil.Skip, which keeps the stream
              // aligned for the next field header. A sender that adds new IDs therefore does not
              // break this reader.
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          // Closes each field to match the ReadFieldBegin above, keeping field-framed protocols in
          // step before the next header is read.
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked only after ReadStructEnd, so the position of field 4 in the stream does not
        // matter, only that it appeared.
        if (!isset_pTRELDEPARStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        // Runs after a normal read and after the INVALID_DATA throw alike, so a failed read does
        // not leave the shared depth counter raised.
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Serialises the fields in ascending ID order, 3 then 4, framed by struct begin/end and a Stop
    /// marker. Optional field 3 is subject to the flag and null checks; field 4 is not.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        // The reading side dispatches on field IDs only, so these names do not affect decoding
        // there, while changing an ID does.
        var struc = new TStruct("WIU00_CreateRELDepar_V0_args");
        oprot.WriteStructBegin(struc);
        // A single TField is reused for every field. Name, Type and ID are all overwritten before
        // each WriteFieldBegin, so nothing carries over from the previous field.
        var field = new TField();
        // Both checks are needed. The flag alone would try to write a null string, and the
        // non-null test alone would send a value whose flag a caller had cleared.
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        // Written unconditionally because it is the required field, after field 3 so the output
        // stays in ID order.
        field.Name = "pTRELDEPARStruct"; field.Type = TType.Struct; field.ID = 4;
        oprot.WriteFieldBegin(field);
        PTRELDEPARStruct.Write(oprot);
        oprot.WriteFieldEnd();
        // The Stop marker is what ends the reader's field loop. Without it, Read would treat the
        // following bytes as another field header.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a one-line text form: the class name, then comma-separated "Name: value" pairs,
    /// skipping optional fields that Write would also skip.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_CreateRELDepar_V0_args(");
      // Tracks whether a pair has already been appended, so the separator goes only between pairs
      // and never before the first.
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      // Field 4 is always printed. With PRELUid unset, the text starts
      // "WIU00_CreateRELDepar_V0_args(PTRELDEPARStruct: " with no leading comma.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      // A null struct is shown as "<null>" instead of throwing, unlike Write, which dereferences
      // the struct.
      __sb.Append("PTRELDEPARStruct: ").Append(PTRELDEPARStruct == null ? "<null>" : PTRELDEPARStruct.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_CreateRELDepar_V0_result : TBase
  {
    /// <summary>
    /// Holds the reply payload. Write sends at most one of _success and _error.
    /// </summary>
    private TGLBReturnStruct _success;
    private EvoException _error;

    /// <summary>
    /// Assigning sets __isset.success even for null, and that flag decides which branch Write
    /// takes.
    /// </summary>
    public TGLBReturnStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    /// <summary>
    /// Flags record which of the two reply slots was assigned. Write consults them in order,
    /// success first, then error.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads a reply in which no field is required. An empty struct yields an instance with both
    /// properties null and both flags false, so callers have to inspect the values or flags to tell
    /// the outcome.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            // ID 0 holds the success payload and ID 1 the EvoException. Assigning through the
            // properties sets the matching flag as each one is read.
            case 0:
              if (field.Type == TType.Struct) { Success = new TGLBReturnStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // A reply carrying both IDs sets both properties; Read does not check that only one
              // is present.
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        // Read does not reset flags or properties first. Calling it again on a used instance keeps
        // the values for any ID the new input lacks.
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes at most one payload field between struct begin and Stop, choosing by the flags rather
    /// than by which value is non-null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_CreateRELDepar_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success takes precedence: when __isset.success is true, the error branch is not
        // considered at all. If Success was flagged but is null, neither field is written and the
        // reply reaches the reader empty.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        // Stop is written even when no payload was, so an empty reply is still a well-formed
        // struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Unlike Write, this lists both Success and Error when both are flagged and non-null, so the
    /// text can show a state that Write reduces to Success alone.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_CreateRELDepar_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_UpdateRELDeparStateCd_V0_args : TBase
  {
    /// <summary>
    /// Backing fields for the two optional strings at IDs 3 and 4, each guarded by its own flag.
    /// </summary>
    private string _pRELUid;
    private string _pStateCd;

    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    public string PStateCd { get { return _pStateCd; } set { __isset.pStateCd = true; this._pStateCd = value; } }
    /// <summary>
    /// Required 64-bit value without a presence flag. Write always sends it, so an instance where
    /// it was never assigned sends 0.
    /// </summary>
    public long PDeparId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
      public bool pStateCd;
    }

    /// <summary>
    /// Same loop as the other argument readers, with field 5 required. A payload holding only the
    /// two strings is rejected after the loop.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Starts false and becomes true only when an I64-typed field 5 is decoded.
        bool isset_pDeparId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PStateCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // Field 5 must carry type I64. A sender that uses I32 for the same ID has it
              // skipped, and the required check then fails.
              if (field.Type == TType.I64) { PDeparId = iprot.ReadI64(); isset_pDeparId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // A missing field 5 raises TProtocolException with INVALID_DATA, and the finally block
        // below still lowers the depth count.
        if (!isset_pDeparId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes optional strings 3 and 4 if they are flagged and non-null, then field 5
    /// unconditionally.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_UpdateRELDeparStateCd_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        // Field 4 has its own flag, so PStateCd can be sent while PRELUid is left out, or the
        // reverse.
        if (PStateCd != null && __isset.pStateCd) {
          field.Name = "pStateCd"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PStateCd);
          oprot.WriteFieldEnd();
        }
        // Always written, even as 0, because the reader rejects a payload without it.
        field.Name = "pDeparId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PDeparId);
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
    /// Example: with only PStateCd set to "A" and PDeparId set to 42, the result is
    /// "WIU00_UpdateRELDeparStateCd_V0_args(PStateCd: A, PDeparId: 42)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_UpdateRELDeparStateCd_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      if (PStateCd != null && __isset.pStateCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PStateCd: ").Append(PStateCd);
      }
      // The separator check still runs before the required field, because both optional fields
      // ahead of it may have been skipped.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PDeparId: ").Append(PDeparId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_UpdateRELDeparStateCd_V0_result : TBase
  {
    /// <summary>
    /// Same TGLBReturnStruct reply type as the CreateRELDepar, AddRetourReasonWithExtraInfo and
    /// RequestStockByArticleName results in this class.
    /// </summary>
    private TGLBReturnStruct _success;
    private EvoException _error;

    public TGLBReturnStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads whichever of IDs 0 and 1 arrive. Any other ID is skipped, so a reply with extra fields
    /// still decodes.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // The nested struct's Read runs under the depth count raised above, and a repeated
              // ID 0 replaces the earlier payload.
              if (field.Type == TType.Struct) { Success = new TGLBReturnStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Same precedence as the other result writers: a flagged Success, even a null one, shuts out
    /// the error branch.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_UpdateRELDeparStateCd_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Worked case: assigning Error and never touching Success leaves __isset.success false, so
        // the else branch writes field 1. Assigning Success = null afterwards would make this
        // branch run and write nothing.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Text form for logging, listing each flagged, non-null payload in ID order.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_UpdateRELDeparStateCd_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetDeliveryAddressesByRELUid_V0_args : TBase
  {
    private string _pRELUid;

    /// <summary>
    /// The only input of this request, and optional: with it unset, Write sends an empty struct
    /// holding just the Stop marker.
    /// </summary>
    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
    }

    /// <summary>
    /// No required fields, so Read never throws INVALID_DATA here. A struct containing only Stop
    /// leaves PRELUid null and its flag false.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // Only a String-typed field 3 is taken. Everything else, including unknown IDs,
              // falls through to Skip.
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes at most one field. An unflagged or null PRELUid produces struct begin, Stop and
    /// struct end only.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_GetDeliveryAddressesByRELUid_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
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
      // With PRELUid unset, the output is just "WIU00_GetDeliveryAddressesByRELUid_V0_args()".
      var __sb = new StringBuilder("WIU00_GetDeliveryAddressesByRELUid_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetDeliveryAddressesByRELUid_V0_result : TBase
  {
    /// <summary>
    /// The success payload is a TRELDEPARStructColl rather than the single TRELDEPARStruct taken by
    /// the CreateRELDepar request.
    /// </summary>
    private TRELDEPARStructColl _success;
    private EvoException _error;

    public TRELDEPARStructColl Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Field 0 is decoded into a new TRELDEPARStructColl, which reads its own nested
              // content under the depth count raised above.
              if (field.Type == TType.Struct) { Success = new TRELDEPARStructColl(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("WIU00_GetDeliveryAddressesByRELUid_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Flag order matters: a flagged success slot is written or dropped on its own, and the
        // error slot is looked at only when success was never flagged.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Each payload is printed through its own ToString.
      var __sb = new StringBuilder("WIU00_GetDeliveryAddressesByRELUid_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetKeyPerformanceIndexes_V0_args : TBase
  {
    private string _pRELUid;

    /// <summary>
    /// Setting the property flags it. Clearing __isset.pRELUid afterwards keeps the value in memory
    /// but out of Write and ToString.
    /// </summary>
    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
    }

    /// <summary>
    /// Same shape as the GetDeliveryAddressesByRELUid request: one optional string at ID 3 and no
    /// required field.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Emits field 3 only when flagged and non-null; otherwise the struct holds only Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_GetKeyPerformanceIndexes_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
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
      var __sb = new StringBuilder("WIU00_GetKeyPerformanceIndexes_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetKeyPerformanceIndexes_V0_result : TBase
  {
    /// <summary>
    /// The success payload for this request is a TWIUKeyPerformanceIndexesStruct.
    /// </summary>
    private TWIUKeyPerformanceIndexesStruct _success;
    private EvoException _error;

    public TWIUKeyPerformanceIndexesStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // A mistyped ID 0 is skipped, leaving Success null and unflagged, exactly as if it
              // had not been sent.
              if (field.Type == TType.Struct) { Success = new TWIUKeyPerformanceIndexesStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("WIU00_GetKeyPerformanceIndexes_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Either zero fields or one field is written between struct begin and Stop, never both.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply; an empty reply prints
      // "WIU00_GetKeyPerformanceIndexes_V0_result()".
      var __sb = new StringBuilder("WIU00_GetKeyPerformanceIndexes_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWMSRETRSCollForCustomer_args : TBase
  {
    private string _pCustPointerTable;
    private string _pCustPointerCd;

    /// <summary>
    /// The two string inputs at IDs 3 and 4 are optional and flagged on assignment.
    /// </summary>
    public string PCustPointerTable { get { return _pCustPointerTable; } set { __isset.pCustPointerTable = true; this._pCustPointerTable = value; } }
    public string PCustPointerCd { get { return _pCustPointerCd; } set { __isset.pCustPointerCd = true; this._pCustPointerCd = value; } }
    /// <summary>
    /// Required 64-bit identifier. Unlike the two strings, it has no flag and is always sent, as 0
    /// if never set.
    /// </summary>
    public long PCustPointerId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pCustPointerTable;
      public bool pCustPointerCd;
    }

    /// <summary>
    /// Requires field 5; fields 3 and 4 are optional strings.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Tracks the only required field, since value-type properties have no presence flag.
        bool isset_pCustPointerId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PCustPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PCustPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // Only an I64-typed field 5 sets the local flag; any other type at ID 5 is skipped.
              if (field.Type == TType.I64) { PCustPointerId = iprot.ReadI64(); isset_pCustPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Throws after the struct has been fully consumed, so the stream position is past the
        // struct when the exception leaves.
        if (!isset_pCustPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes up to three fields in ID order 3, 4, 5. With both strings unset, only field 5 and
    /// Stop are written.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWMSRETRSCollForCustomer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PCustPointerTable != null && __isset.pCustPointerTable) {
          field.Name = "pCustPointerTable"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PCustPointerCd != null && __isset.pCustPointerCd) {
          field.Name = "pCustPointerCd"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustPointerCd);
          oprot.WriteFieldEnd();
        }
        // Sent every time because Read on the other side refuses a payload without it.
        field.Name = "pCustPointerId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCustPointerId);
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
    /// Example: PCustPointerTable "T", PCustPointerCd unset and PCustPointerId 7 give
    /// "GetWMSRETRSCollForCustomer_args(PCustPointerTable: T, PCustPointerId: 7)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetWMSRETRSCollForCustomer_args(");
      bool __first = true;
      if (PCustPointerTable != null && __isset.pCustPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustPointerTable: ").Append(PCustPointerTable);
      }
      if (PCustPointerCd != null && __isset.pCustPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustPointerCd: ").Append(PCustPointerCd);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PCustPointerId: ").Append(PCustPointerId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWMSRETRSCollForCustomer_result : TBase
  {
    /// <summary>
    /// TWMSRETRSCollStruct is also the success type of GetWMSRETRSCollOfLanguageCd_result.
    /// </summary>
    private TWMSRETRSCollStruct _success;
    private EvoException _error;

    public TWMSRETRSCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Builds a new collection struct per occurrence of ID 0 and lets it read its own
              // content.
              if (field.Type == TType.Struct) { Success = new TWMSRETRSCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("GetWMSRETRSCollForCustomer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success first, then error, in an if/else chain, so only one payload can reach the wire.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Both payloads can appear here, separated by ", ", when both are flagged and non-null.
      var __sb = new StringBuilder("GetWMSRETRSCollForCustomer_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetRetourCollOfCustomer_args : TBase
  {
    private string _pCustPointerTable;
    private string _pCustPointerCd;

    public string PCustPointerTable { get { return _pCustPointerTable; } set { __isset.pCustPointerTable = true; this._pCustPointerTable = value; } }
    public string PCustPointerCd { get { return _pCustPointerCd; } set { __isset.pCustPointerCd = true; this._pCustPointerCd = value; } }
    /// <summary>
    /// Required 64-bit identifier at ID 5, always written and defaulting to 0.
    /// </summary>
    public long PCustPointerId { get; set; }
    /// <summary>
    /// Required double at ID 6, written with WriteDouble and read only when the wire type is
    /// Double. Like the identifier, it has no flag and defaults to 0.
    /// </summary>
    public double PStartDate { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pCustPointerTable;
      public bool pCustPointerCd;
    }

    /// <summary>
    /// Two required fields, 5 and 6. Both must appear, in any order, or Read throws.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // One local flag per required field; both start false and are set only by correctly typed
        // fields.
        bool isset_pCustPointerId = false;
        bool isset_pStartDate = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PCustPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PCustPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.I64) { PCustPointerId = iprot.ReadI64(); isset_pCustPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // A value sent as I64 or String under ID 6 is skipped, which then trips the
              // pStartDate check.
              if (field.Type == TType.Double) { PStartDate = iprot.ReadDouble(); isset_pStartDate = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Both missing-field checks throw the same INVALID_DATA exception, so the exception alone
        // does not tell which field was absent. The ID check runs first.
        if (!isset_pCustPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pStartDate)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes optional fields 3 and 4 when flagged and non-null, then required fields 5 and 6
    /// unconditionally.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetRetourCollOfCustomer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PCustPointerTable != null && __isset.pCustPointerTable) {
          field.Name = "pCustPointerTable"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PCustPointerCd != null && __isset.pCustPointerCd) {
          field.Name = "pCustPointerCd"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pCustPointerId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCustPointerId);
        oprot.WriteFieldEnd();
        // Field 6 follows field 5 unconditionally, so every written instance carries both required
        // values.
        field.Name = "pStartDate"; field.Type = TType.Double; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteDouble(PStartDate);
        oprot.WriteFieldEnd();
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
      var __sb = new StringBuilder("GetRetourCollOfCustomer_args(");
      bool __first = true;
      if (PCustPointerTable != null && __isset.pCustPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustPointerTable: ").Append(PCustPointerTable);
      }
      if (PCustPointerCd != null && __isset.pCustPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustPointerCd: ").Append(PCustPointerCd);
      }
      // Both required fields print every time. An instance with nothing assigned prints
      // "GetRetourCollOfCustomer_args(PCustPointerId: 0, PStartDate: 0)".
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PCustPointerId: ").Append(PCustPointerId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PStartDate: ").Append(PStartDate);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetRetourCollOfCustomer_result : TBase
  {
    /// <summary>
    /// The success payload here is TWMSRETRNStructCollExt.
    /// </summary>
    private TWMSRETRNStructCollExt _success;
    private EvoException _error;

    public TWMSRETRNStructCollExt Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // A new TWMSRETRNStructCollExt is built per occurrence, so a repeated ID 0 replaces
              // the first one.
              if (field.Type == TType.Struct) { Success = new TWMSRETRNStructCollExt(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("GetRetourCollOfCustomer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // A null Success that is still flagged writes no payload and does not fall back to Error.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply, using "<null>" only where a checked value is null.
      var __sb = new StringBuilder("GetRetourCollOfCustomer_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class AddRetourReasonWithExtraInfo_args : TBase
  {
    /// <summary>
    /// Optional string inputs; each one's setter raises its own flag in __isset.
    /// </summary>
    private string _pUniqueId;
    private string _pReasonCode;
    private string _pCommentCust;
    /// <summary>
    /// Raw image bytes kept as a byte array; the setter flags it like the strings.
    /// </summary>
    private byte[] _pImageOfPacking;
    private byte[] _pImageOfPart;
    private string _pRetourOrderXML;

    public string PUniqueId { get { return _pUniqueId; } set { __isset.pUniqueId = true; this._pUniqueId = value; } }
    public string PReasonCode { get { return _pReasonCode; } set { __isset.pReasonCode = true; this._pReasonCode = value; } }
    public string PCommentCust { get { return _pCommentCust; } set { __isset.pCommentCust = true; this._pCommentCust = value; } }
    /// <summary>
    /// Required 16-bit quantity with a range of -32768 to 32767 and no presence flag.
    /// </summary>
    public short PQuantity { get; set; }
    public byte[] PImageOfPacking { get { return _pImageOfPacking; } set { __isset.pImageOfPacking = true; this._pImageOfPacking = value; } }
    public byte[] PImageOfPart { get { return _pImageOfPart; } set { __isset.pImageOfPart = true; this._pImageOfPart = value; } }
    public string PRetourOrderXML { get { return _pRetourOrderXML; } set { __isset.pRetourOrderXML = true; this._pRetourOrderXML = value; } }

    /// <summary>
    /// Six flags, one for each optional field; PQuantity has none because it is required.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pUniqueId;
      public bool pReasonCode;
      public bool pCommentCust;
      public bool pImageOfPacking;
      public bool pImageOfPart;
      public bool pRetourOrderXML;
    }

    /// <summary>
    /// Reads up to seven fields, IDs 3 to 9; only field 6 is required.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Set only by a correctly typed field 6, and checked once the loop has ended.
        bool isset_pQuantity = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PUniqueId = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PReasonCode = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PCommentCust = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // Field 6 must be typed I16. An I32 or I64 value under ID 6 is skipped, and the
              // required check then throws.
              if (field.Type == TType.I16) { PQuantity = iprot.ReadI16(); isset_pQuantity = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // Binary data travels under wire type String and is read with ReadBinary, so these
              // fields check for TType.String even though they hold bytes.
              if (field.Type == TType.String) { PImageOfPacking = iprot.ReadBinary(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PImageOfPart = iprot.ReadBinary(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              // Field 9 is a plain string read with ReadString; its content is not parsed here.
              if (field.Type == TType.String) { PRetourOrderXML = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // A payload with every optional field but no quantity is rejected here.
        if (!isset_pQuantity)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes fields 3 to 9 in ID order. The required quantity sits between the optional strings
    /// and the optional images.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("AddRetourReasonWithExtraInfo_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PUniqueId != null && __isset.pUniqueId) {
          field.Name = "pUniqueId"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PUniqueId);
          oprot.WriteFieldEnd();
        }
        if (PReasonCode != null && __isset.pReasonCode) {
          field.Name = "pReasonCode"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PReasonCode);
          oprot.WriteFieldEnd();
        }
        if (PCommentCust != null && __isset.pCommentCust) {
          field.Name = "pCommentCust"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCommentCust);
          oprot.WriteFieldEnd();
        }
        // Always written, so an instance whose quantity was never assigned sends 0.
        field.Name = "pQuantity"; field.Type = TType.I16; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI16(PQuantity);
        oprot.WriteFieldEnd();
        // Flagged, non-null byte arrays go out with WriteBinary under TType.String, matching the
        // ReadBinary path in Read. An empty array still counts as present.
        if (PImageOfPacking != null && __isset.pImageOfPacking) {
          field.Name = "pImageOfPacking"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteBinary(PImageOfPacking);
          oprot.WriteFieldEnd();
        }
        if (PImageOfPart != null && __isset.pImageOfPart) {
          field.Name = "pImageOfPart"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteBinary(PImageOfPart);
          oprot.WriteFieldEnd();
        }
        // The last optional field; it is written as a string like fields 3 to 5.
        if (PRetourOrderXML != null && __isset.pRetourOrderXML) {
          field.Name = "pRetourOrderXML"; field.Type = TType.String; field.ID = 9;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRetourOrderXML);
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

    /// <summary>
    /// Lists fields in ID order with the quantity always present and each optional field shown only
    /// when flagged and non-null.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("AddRetourReasonWithExtraInfo_args(");
      bool __first = true;
      if (PUniqueId != null && __isset.pUniqueId) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PUniqueId: ").Append(PUniqueId);
      }
      if (PReasonCode != null && __isset.pReasonCode) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PReasonCode: ").Append(PReasonCode);
      }
      if (PCommentCust != null && __isset.pCommentCust) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCommentCust: ").Append(PCommentCust);
      }
      // The quantity is printed unconditionally, with a separator only if one of the three strings
      // came before it.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PQuantity: ").Append(PQuantity);
      if (PImageOfPacking != null && __isset.pImageOfPacking) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PImageOfPacking: ").Append(PImageOfPacking);
      }
      if (PImageOfPart != null && __isset.pImageOfPart) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PImageOfPart: ").Append(PImageOfPart);
      }
      if (PRetourOrderXML != null && __isset.pRetourOrderXML) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRetourOrderXML: ").Append(PRetourOrderXML);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class AddRetourReasonWithExtraInfo_result : TBase
  {
    /// <summary>
    /// Same TGLBReturnStruct reply type as the other single-status results in this class.
    /// </summary>
    private TGLBReturnStruct _success;
    private EvoException _error;

    public TGLBReturnStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Reads ID 0 into a new TGLBReturnStruct; mistyped or unknown fields are skipped.
              if (field.Type == TType.Struct) { Success = new TGLBReturnStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("AddRetourReasonWithExtraInfo_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // With both flags false, nothing but Stop is written, the same as an empty reply.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form listing the flagged, non-null payloads.
      var __sb = new StringBuilder("AddRetourReasonWithExtraInfo_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetUNIASInformationForCustomer_args : TBase
  {
    private string _pRequestSource;
    private string _pUniqueId;

    /// <summary>
    /// Two optional strings, each with its own flag, so either can be sent alone.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PUniqueId { get { return _pUniqueId; } set { __isset.pUniqueId = true; this._pUniqueId = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pUniqueId;
    }

    /// <summary>
    /// No required field, so any combination is accepted, including neither string.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              // Field 4 is accepted only as type String; any other type is skipped and PUniqueId
              // stays as it was.
              if (field.Type == TType.String) { PUniqueId = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes fields 3 and 4 in order, each only when flagged and non-null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetUNIASInformationForCustomer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PUniqueId != null && __isset.pUniqueId) {
          field.Name = "pUniqueId"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PUniqueId);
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
      // With neither string set, the text is "GetUNIASInformationForCustomer_args()".
      var __sb = new StringBuilder("GetUNIASInformationForCustomer_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PUniqueId != null && __isset.pUniqueId) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PUniqueId: ").Append(PUniqueId);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetUNIASInformationForCustomer_result : TBase
  {
    /// <summary>
    /// The success payload here is TWMSReturnInfoCollStruct.
    /// </summary>
    private TWMSReturnInfoCollStruct _success;
    private EvoException _error;

    public TWMSReturnInfoCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Decodes ID 0 into a new TWMSReturnInfoCollStruct inside the current depth count.
              if (field.Type == TType.Struct) { Success = new TWMSReturnInfoCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("GetUNIASInformationForCustomer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Only one payload is written. The flags, not the non-null checks, pick the branch.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply; both payloads may appear when both are flagged.
      var __sb = new StringBuilder("GetUNIASInformationForCustomer_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWMSRETRSCollOfLanguageCd_args : TBase
  {
    private string _pLanguageCd;

    /// <summary>
    /// The single optional input, sent at ID 3 only when flagged and non-null.
    /// </summary>
    public string PLanguageCd { get { return _pLanguageCd; } set { __isset.pLanguageCd = true; this._pLanguageCd = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pLanguageCd;
    }

    /// <summary>
    /// No required field; an input holding only Stop leaves PLanguageCd null.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PLanguageCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes field 3 or nothing, followed by Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWMSRETRSCollOfLanguageCd_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PLanguageCd != null && __isset.pLanguageCd) {
          field.Name = "pLanguageCd"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PLanguageCd);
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
      // With PLanguageCd set to "X", the text is "GetWMSRETRSCollOfLanguageCd_args(PLanguageCd:
      // X)".
      var __sb = new StringBuilder("GetWMSRETRSCollOfLanguageCd_args(");
      bool __first = true;
      if (PLanguageCd != null && __isset.pLanguageCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PLanguageCd: ").Append(PLanguageCd);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWMSRETRSCollOfLanguageCd_result : TBase
  {
    /// <summary>
    /// Shares TWMSRETRSCollStruct as its success type with GetWMSRETRSCollForCustomer_result.
    /// </summary>
    private TWMSRETRSCollStruct _success;
    private EvoException _error;

    public TWMSRETRSCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // A new struct is built per occurrence of ID 0 and reads its own nested fields.
              if (field.Type == TType.Struct) { Success = new TWMSRETRSCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("GetWMSRETRSCollOfLanguageCd_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // A flagged success slot is written only if non-null. An error is written only when
        // success was never flagged.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply.
      var __sb = new StringBuilder("GetWMSRETRSCollOfLanguageCd_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class EIF00_RequestStockByArticleName_V0_args : TBase
  {
    private string _pRELUid;
    /// <summary>
    /// A list of strings that Read and the setter replace as a whole. Changing items in the list
    /// afterwards does not touch __isset.
    /// </summary>
    private List<string> _pArticleNameArray;

    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    /// <summary>
    /// The setter flags the list reference, not its items. An empty list still counts as present
    /// and is written with a count of 0.
    /// </summary>
    public List<string> PArticleNameArray { get { return _pArticleNameArray; } set { __isset.pArticleNameArray = true; this._pArticleNameArray = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
      public bool pArticleNameArray;
    }

    /// <summary>
    /// Field 4 is decoded as a list of strings; neither field is required.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              // The list header gives the element count, and exactly that many strings are read. A
              // repeated field 4 builds a new list that replaces the previous one.
              if (field.Type == TType.List) {
                {
                  // Assigning through the property before filling sets the flag even when the
                  // count is 0. An empty list on the wire therefore comes back as an empty,
                  // flagged list rather than null.
                  PArticleNameArray = new List<string>();
                  TList _list1 = iprot.ReadListBegin();
                  // Reads one string per counted element, in wire order, appending so the list
                  // keeps that order.
                  for( int _i1 = 0; _i1 < _list1.Count; ++_i1)
                  {
                    PArticleNameArray.Add(iprot.ReadString());
                  }
                  // ReadListEnd balances ReadListBegin before the enclosing ReadFieldEnd.
                  iprot.ReadListEnd();
                }
              } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional string at ID 3 and then the optional list at ID 4, each only when
    /// flagged and non-null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("EIF00_RequestStockByArticleName_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        if (PArticleNameArray != null && __isset.pArticleNameArray) {
          field.Name = "pArticleNameArray"; field.Type = TType.List; field.ID = 4;
          oprot.WriteFieldBegin(field);
          // The header declares String elements and the current Count. The foreach then writes one
          // string per element, so the list must not change while it is being written.
          oprot.WriteListBegin(new TList(TType.String, PArticleNameArray.Count));
          foreach (string _iter1 in PArticleNameArray)
          {
            oprot.WriteString(_iter1);
          }
          oprot.WriteListEnd();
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

    /// <summary>
    /// Text form; the list is appended as a single object after its label.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("EIF00_RequestStockByArticleName_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      if (PArticleNameArray != null && __isset.pArticleNameArray) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PArticleNameArray: ").Append(PArticleNameArray);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class EIF00_RequestStockByArticleName_V0_result : TBase
  {
    /// <summary>
    /// Same TGLBReturnStruct reply type as the other single-status results in this class.
    /// </summary>
    private TGLBReturnStruct _success;
    private EvoException _error;

    public TGLBReturnStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Field 0 becomes a new TGLBReturnStruct; a wrong wire type is skipped.
              if (field.Type == TType.Struct) { Success = new TGLBReturnStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("EIF00_RequestStockByArticleName_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The else-if keeps the error slot out whenever the success flag is set.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply.
      var __sb = new StringBuilder("EIF00_RequestStockByArticleName_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class EIF00_GetStockResultByRequestUid_V0_args : TBase
  {
    private string _pRELUid;
    private string _pRequestUid;

    /// <summary>
    /// Two optional strings at IDs 3 and 4, each flagged on assignment.
    /// </summary>
    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    public string PRequestUid { get { return _pRequestUid; } set { __isset.pRequestUid = true; this._pRequestUid = value; } }
    /// <summary>
    /// Required boolean at ID 5 with no flag. Write always sends it, as false when never assigned.
    /// </summary>
    public bool PSummarize { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
      public bool pRequestUid;
    }

    /// <summary>
    /// Requires field 5; the two strings are optional.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Local flag for the required boolean, raised only by a Bool-typed field 5.
        bool isset_pSummarize = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PRequestUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // Only a Bool-typed field 5 is accepted. Any other type is skipped, and the required
              // check after the loop then throws.
              if (field.Type == TType.Bool) { PSummarize = iprot.ReadBool(); isset_pSummarize = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Rejects a payload without field 5 with INVALID_DATA, after the whole struct has been
        // read.
        if (!isset_pSummarize)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional strings in ID order, then the boolean unconditionally.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("EIF00_GetStockResultByRequestUid_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        if (PRequestUid != null && __isset.pRequestUid) {
          field.Name = "pRequestUid"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestUid);
          oprot.WriteFieldEnd();
        }
        // Always sent, so the reader never sees this request without a summarize value.
        field.Name = "pSummarize"; field.Type = TType.Bool; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PSummarize);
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
    /// Example: PRELUid "R", PRequestUid unset and PSummarize true give
    /// "EIF00_GetStockResultByRequestUid_V0_args(PRELUid: R, PSummarize: True)", since a bool
    /// appends as True or False.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("EIF00_GetStockResultByRequestUid_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      if (PRequestUid != null && __isset.pRequestUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestUid: ").Append(PRequestUid);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSummarize: ").Append(PSummarize);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class EIF00_GetStockResultByRequestUid_V0_result : TBase
  {
    /// <summary>
    /// The success payload here is TEIFStockResultStruct.
    /// </summary>
    private TEIFStockResultStruct _success;
    private EvoException _error;

    public TEIFStockResultStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // Decodes ID 0 into a new TEIFStockResultStruct, which reads its nested fields under
              // the raised depth count.
              if (field.Type == TType.Struct) { Success = new TEIFStockResultStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              if (field.Type == TType.Struct) { Error = new EvoException(); Error.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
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
        var struc = new TStruct("EIF00_GetStockResultByRequestUid_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // As in every result writer, a flagged Success wins over Error, and a flagged null Success
        // writes neither.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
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
      // Text form of the reply, listing Success then Error when each is flagged and non-null.
      var __sb = new StringBuilder("EIF00_GetStockResultByRequestUid_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ").Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }
}
