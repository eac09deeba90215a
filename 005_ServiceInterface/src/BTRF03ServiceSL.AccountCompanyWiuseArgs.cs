/*
 * Encodes the parameters and replies of BTRF03ServiceSL calls over Thrift, with one _args and one
 * _result class per call. Read loops over incoming fields until the stop marker, dispatches on
 * field id, skips unknown ids and mistyped values, then throws INVALID_DATA if a required field
 * never arrived. Write always emits the fields Read requires, and emits string fields only when
 * they are non-null and their setter has raised the __isset flag. Each _result holds a success
 * value at id 0 or an EvoException at id 1, and Write sends at most one of them.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  [Serializable]
  public partial class REL00_UpdateAccount_V1_args : TBase
  {
    /// <summary>
    /// Backing fields for the two optional strings. The properties below assign them and raise the
    /// matching __isset flag.
    /// </summary>
    private string _pEmail;
    private string _pPassword;

    /// <summary>
    /// The four structure parameters have no __isset flag. Write sends each of them on every call
    /// and calls its Write without a null check, so all four must be assigned before writing, and
    /// Read rejects a message that lacks any of them.
    /// </summary>
    public TRELCOMPAStruct_V1 PTRELCOMPA { get; set; }
    public TRELDEPARStruct PTRELDEPAR { get; set; }
    public TRELEMPLOStruct PTRELEMPLO { get; set; }
    public TRELCONTAStructColl PTRELCONTAStructColl { get; set; }
    /// <summary>
    /// The setter raises __isset.pEmail even when the assigned value is null. Write still leaves
    /// the field out in that case, because it needs both a non-null value and the raised flag.
    /// </summary>
    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }
    public string PPassword { get { return _pPassword; } set { __isset.pPassword = true; this._pPassword = value; } }

    /// <summary>
    /// Records which optional strings were assigned. A fresh instance has both flags false, so an
    /// unassigned PEmail or PPassword stays out of the message.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
      public bool pPassword;
    }

    public void Read(TProtocol iprot)
    {
      // Raises the protocol's depth count so nested structs stay within its limit. The finally
      // block lowers it again even when reading throws, which keeps the count balanced after a
      // failed read.
      iprot.IncrementRecursionDepth();
      try
      {
        // Local presence flags for the four required fields. Each is set only when its id arrives
        // with the struct type, so a field with the right id but the wrong wire type counts as
        // missing.
        bool isset_pTRELCOMPA = false;
        bool isset_pTRELDEPAR = false;
        bool isset_pTRELEMPLO = false;
        bool isset_pTRELCONTAStructColl = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          // Fields may arrive in any order, and the loop ends only at the stop marker. If an id
          // appears twice, the later value replaces the earlier one.
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // Each nested structure is created fresh and then reads its own fields from the same
              // protocol, continuing at the current position.
              if (field.Type == TType.Struct) { PTRELCOMPA = new TRELCOMPAStruct_V1(); PTRELCOMPA.Read(iprot); isset_pTRELCOMPA = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.Struct) { PTRELDEPAR = new TRELDEPARStruct(); PTRELDEPAR.Read(iprot); isset_pTRELDEPAR = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.Struct) { PTRELEMPLO = new TRELEMPLOStruct(); PTRELEMPLO.Read(iprot); isset_pTRELEMPLO = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.Struct) { PTRELCONTAStructColl = new TRELCONTAStructColl(); PTRELCONTAStructColl.Read(iprot); isset_pTRELCONTAStructColl = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // PEmail is assigned through its setter, so a received email also raises
              // __isset.pEmail. Writing the same instance back then sends it again.
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PPassword = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              // Unknown ids are skipped whole, value included, so a message that carries extra
              // fields can still be read.
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          // ReadFieldEnd runs after every field, whether it was read or skipped, to keep the
          // protocol's field framing in step.
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked only after the stop marker, so field order doesn't matter. For example, a
        // message with ids 3, 4 and 6 but no 5 throws here at the PTRELEMPLO check, after
        // PTRELCOMPA and PTRELDEPAR have already been assigned.
        if (!isset_pTRELCOMPA)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTRELDEPAR)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTRELEMPLO)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTRELCONTAStructColl)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    public void Write(TProtocol oprot)
    {
      // Same depth bracketing as in Read, undone in the finally block whatever happens.
      oprot.IncrementRecursionDepth();
      try
      {
        // One TField instance is reused for every field, with its name, type and id overwritten
        // before each WriteFieldBegin. Ids 3 to 6 always go out in order, and ids 7 and 8 follow
        // only when set.
        var struc = new TStruct("REL00_UpdateAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        field.Name = "pTRELCOMPA"; field.Type = TType.Struct; field.ID = 3;
        oprot.WriteFieldBegin(field);
        // Throws if PTRELCOMPA was never assigned, since nothing here checks it for null. The same
        // holds for the three structures after it.
        PTRELCOMPA.Write(oprot);
        oprot.WriteFieldEnd();
        field.Name = "pTRELDEPAR"; field.Type = TType.Struct; field.ID = 4;
        oprot.WriteFieldBegin(field);
        PTRELDEPAR.Write(oprot);
        oprot.WriteFieldEnd();
        field.Name = "pTRELEMPLO"; field.Type = TType.Struct; field.ID = 5;
        oprot.WriteFieldBegin(field);
        PTRELEMPLO.Write(oprot);
        oprot.WriteFieldEnd();
        field.Name = "pTRELCONTAStructColl"; field.Type = TType.Struct; field.ID = 6;
        oprot.WriteFieldBegin(field);
        PTRELCONTAStructColl.Write(oprot);
        oprot.WriteFieldEnd();
        // For example, PEmail = null leaves __isset.pEmail true, yet the field is still omitted.
        // An unassigned PEmail is omitted because its flag is false.
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
          oprot.WriteFieldEnd();
        }
        if (PPassword != null && __isset.pPassword) {
          field.Name = "pPassword"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPassword);
          oprot.WriteFieldEnd();
        }
        // The stop marker closes the struct, and a reader's loop relies on it to end.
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
      // Builds a text such as REL00_UpdateAccount_V1_args(PTRELCOMPA: ..., PTRELDEPAR: ..., ...).
      // __first keeps a comma from preceding the first entry and puts one before each later entry.
      // Null structures print as <null>.
      var __sb = new StringBuilder("REL00_UpdateAccount_V1_args(");
      bool __first = true;
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTRELCOMPA: ").Append(PTRELCOMPA == null ? "<null>" : PTRELCOMPA.ToString());
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTRELDEPAR: ").Append(PTRELDEPAR == null ? "<null>" : PTRELDEPAR.ToString());
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTRELEMPLO: ").Append(PTRELEMPLO == null ? "<null>" : PTRELEMPLO.ToString());
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTRELCONTAStructColl: ").Append(PTRELCONTAStructColl == null ? "<null>" : PTRELCONTAStructColl.ToString());
      // Optional strings appear only when both assigned and non-null, matching what Write would
      // send.
      if (PEmail != null && __isset.pEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEmail: ").Append(PEmail);
      }
      if (PPassword != null && __isset.pPassword) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPassword: ").Append(PPassword);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_UpdateAccount_V1_result : TBase
  {
    /// <summary>
    /// Reply of the account update: a TGLBReturnStruct on success or an EvoException on failure.
    /// Each has an __isset flag that its setter raises.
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
      // Neither reply field is required. A reply holding only the stop marker reads without error
      // and leaves both properties null and both flags false.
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
              // A mistyped id 0 or 1 is skipped rather than rejected, which leaves that property
              // unset.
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
        var struc = new TStruct("REL00_UpdateAccount_V1_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success takes precedence, and when its flag is set the error branch is never reached.
        // For example, assigning Success = null and then an Error writes only the stop marker,
        // because the success branch finds null and skips it.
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
      // Prints only entries that are both assigned and non-null, so an empty reply prints
      // REL00_UpdateAccount_V1_result().
      var __sb = new StringBuilder("REL00_UpdateAccount_V1_result(");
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
  public partial class REL00_GetAccount_V1_args : TBase
  {
    /// <summary>
    /// The one parameter is a required 64-bit value. As a value type it needs no __isset flag, and
    /// Write always sends it, a default 0 included.
    /// </summary>
    public long PCompanyId { get; set; }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Becomes true only when id 3 arrives as an I64, so a missing company id and a mistyped
        // one both fail the check after the loop.
        bool isset_pCompanyId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.I64) { PCompanyId = iprot.ReadI64(); isset_pCompanyId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // For example, a message with only the stop marker throws INVALID_DATA here, and
        // PCompanyId keeps its prior value.
        if (!isset_pCompanyId)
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
        var struc = new TStruct("REL00_GetAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Id 3 is the id Read matches. Changing it on one side alone would make the other side
        // skip the field and reject the message.
        field.Name = "pCompanyId"; field.Type = TType.I64; field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCompanyId);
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
      // Always prints the id, for example REL00_GetAccount_V1_args(PCompanyId: 42).
      var __sb = new StringBuilder("REL00_GetAccount_V1_args(");
      bool __first = true;
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PCompanyId: ").Append(PCompanyId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_GetAccount_V1_result : TBase
  {
    /// <summary>
    /// Reply of the account lookup: a TRELInfoStruct at id 0 or an EvoException at id 1.
    /// </summary>
    private TRELInfoStruct _success;
    private EvoException _error;

    public TRELInfoStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // Assigned through the setter, so reading a success also raises __isset.success for
              // any later Write of this instance.
              if (field.Type == TType.Struct) { Success = new TRELInfoStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("REL00_GetAccount_V1_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The same precedence as the other replies applies: a raised success flag suppresses the
        // error even when Success is null.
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
      var __sb = new StringBuilder("REL00_GetAccount_V1_result(");
      bool __first = true;
      // An unassigned or null entry is left out, so a reply carrying only an error prints just
      // Error: ... inside the parentheses.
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
  public partial class REL00_SearchForRelation_V1_args : TBase
  {
    /// <summary>
    /// Backing fields for the three optional strings that sit between the required numeric
    /// parameters.
    /// </summary>
    private string _pPointerTable;
    private string _pPointerCd;
    private string _pSearchText;

    /// <summary>
    /// PSearchOn, PcategoryId, PPropertyId and PLimit are required. Read fails without any of them,
    /// and Write always sends them, a default 0 included.
    /// </summary>
    public short PSearchOn { get; set; }
    public long PcategoryId { get; set; }
    public string PPointerTable { get { return _pPointerTable; } set { __isset.pPointerTable = true; this._pPointerTable = value; } }
    public string PPointerCd { get { return _pPointerCd; } set { __isset.pPointerCd = true; this._pPointerCd = value; } }
    public long PPropertyId { get; set; }
    public string PSearchText { get { return _pSearchText; } set { __isset.pSearchText = true; this._pSearchText = value; } }
    public int PLimit { get; set; }

    /// <summary>
    /// Flags exist only for the three strings, because the numeric parameters are always present on
    /// the wire.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pPointerTable;
      public bool pPointerCd;
      public bool pSearchText;
    }

    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Local flags for the four required numbers, each set only when its id arrives with the
        // expected wire type.
        bool isset_pSearchOn = false;
        bool isset_pcategoryId = false;
        bool isset_pPropertyId = false;
        bool isset_pLimit = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // PSearchOn travels as a 16-bit value, PLimit as a 32-bit value and the two ids as
              // 64-bit values. A field whose wire type differs is skipped and then counts as
              // missing.
              if (field.Type == TType.I16) { PSearchOn = iprot.ReadI16(); isset_pSearchOn = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.I64) { PcategoryId = iprot.ReadI64(); isset_pcategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // The strings have no local flag. When one is absent, the property and its __isset
              // flag keep what they held before, so reading into a fresh instance leaves it null.
              if (field.Type == TType.String) { PPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.String) { PPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.I64) { PPropertyId = iprot.ReadI64(); isset_pPropertyId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PSearchText = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              if (field.Type == TType.I32) { PLimit = iprot.ReadI32(); isset_pLimit = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // For example, a message with ids 3, 4, 7 and 8 but no 9 throws at the PLimit check,
        // although PSearchOn, PcategoryId, PPropertyId and PSearchText were already assigned.
        if (!isset_pSearchOn)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pcategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pPropertyId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pLimit)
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
        var struc = new TStruct("REL00_SearchForRelation_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Fields go out in id order from 3 to 9, and ids 5, 6 and 8 drop out when unset. For
        // example, with only PSearchText of the strings assigned, the message carries ids 3, 4, 7,
        // 8 and 9.
        field.Name = "pSearchOn"; field.Type = TType.I16; field.ID = 3;
        oprot.WriteFieldBegin(field);
        oprot.WriteI16(PSearchOn);
        oprot.WriteFieldEnd();
        field.Name = "pcategoryId"; field.Type = TType.I64; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PcategoryId);
        oprot.WriteFieldEnd();
        // Both the flag and a non-null value are needed, so an assigned null is left out just like
        // an unassigned value.
        if (PPointerTable != null && __isset.pPointerTable) {
          field.Name = "pPointerTable"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PPointerCd != null && __isset.pPointerCd) {
          field.Name = "pPointerCd"; field.Type = TType.String; field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pPropertyId"; field.Type = TType.I64; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PPropertyId);
        oprot.WriteFieldEnd();
        if (PSearchText != null && __isset.pSearchText) {
          field.Name = "pSearchText"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSearchText);
          oprot.WriteFieldEnd();
        }
        field.Name = "pLimit"; field.Type = TType.I32; field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteI32(PLimit);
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
      var __sb = new StringBuilder("REL00_SearchForRelation_V1_args(");
      bool __first = true;
      // Required values always print and optional strings print only when assigned and non-null.
      // For example, the output is REL00_SearchForRelation_V1_args(PSearchOn: 1, PcategoryId: 5,
      // PPropertyId: 0, PLimit: 20) when no string is set.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSearchOn: ").Append(PSearchOn);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PcategoryId: ").Append(PcategoryId);
      if (PPointerTable != null && __isset.pPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPointerTable: ").Append(PPointerTable);
      }
      if (PPointerCd != null && __isset.pPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPointerCd: ").Append(PPointerCd);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PPropertyId: ").Append(PPropertyId);
      if (PSearchText != null && __isset.pSearchText) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSearchText: ").Append(PSearchText);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PLimit: ").Append(PLimit);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_SearchForRelation_V1_result : TBase
  {
    /// <summary>
    /// Reply of the relation search: a TRELSearchCollStruct at id 0 or an EvoException at id 1.
    /// </summary>
    private TRELSearchCollStruct _success;
    private EvoException _error;

    public TRELSearchCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
        // No field is required here. The caller tells the outcome by which property is non-null
        // and which flag is raised.
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 0:
              // A fresh TRELSearchCollStruct is created for each id 0 that arrives, so a repeated
              // id 0 replaces the earlier one.
              if (field.Type == TType.Struct) { Success = new TRELSearchCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("REL00_SearchForRelation_V1_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Sends at most one field: the success if its flag is raised, otherwise the error if its
        // flag is raised.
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
      var __sb = new StringBuilder("REL00_SearchForRelation_V1_result(");
      bool __first = true;
      // Prints only what is both assigned and non-null, in the order success then error.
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
  public partial class GetCompanyOfPRPRelationUId_V1_args : TBase
  {
    /// <summary>
    /// Its single parameter is an optional string. Read doesn't require it, so a message holding
    /// only the stop marker reads without error and leaves PRelationUid null.
    /// </summary>
    private string _pRelationUid;

    public string PRelationUid { get { return _pRelationUid; } set { __isset.pRelationUid = true; this._pRelationUid = value; } }

    /// <summary>
    /// One flag, raised by the PRelationUid setter and checked by Write and ToString.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRelationUid;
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
            case 3:
              // A non-string value at id 3 is skipped, which has the same effect as the field
              // being absent.
              if (field.Type == TType.String) { PRelationUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetCompanyOfPRPRelationUId_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // When the id is unassigned or null, the struct is written as the stop marker alone.
        if (PRelationUid != null && __isset.pRelationUid) {
          field.Name = "pRelationUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRelationUid);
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
      // Prints GetCompanyOfPRPRelationUId_V1_args() when the id is unassigned or null.
      var __sb = new StringBuilder("GetCompanyOfPRPRelationUId_V1_args(");
      bool __first = true;
      if (PRelationUid != null && __isset.pRelationUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRelationUid: ").Append(PRelationUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetCompanyOfPRPRelationUId_V1_result : TBase
  {
    /// <summary>
    /// Reply holding either a TRELCOMPAStruct_V1, the same type that REL00_UpdateAccount_V1_args
    /// sends as PTRELCOMPA, or an EvoException.
    /// </summary>
    private TRELCOMPAStruct_V1 _success;
    private EvoException _error;

    public TRELCOMPAStruct_V1 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // The struct type at id 0 must be TRELCOMPAStruct_V1 here. This differs from
              // GetCompanyOfPRPRelationUId_result, which reads a TRELCOMPAStruct.
              if (field.Type == TType.Struct) { Success = new TRELCOMPAStruct_V1(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetCompanyOfPRPRelationUId_V1_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The same precedence as the other replies: a raised success flag wins even when Success
        // is null, and then nothing but the stop marker is written.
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
      // Prints only entries that are assigned and non-null.
      var __sb = new StringBuilder("GetCompanyOfPRPRelationUId_V1_result(");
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
  public partial class GetRELResouEndpointByRelationGuid_args : TBase
  {
    /// <summary>
    /// Three optional strings at ids 3, 4 and 5. Read requires none of them, and Write sends each
    /// one independently.
    /// </summary>
    private string _pRELUid;
    private string _pResourceGroup;
    private string _pResource;

    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    public string PResourceGroup { get { return _pResourceGroup; } set { __isset.pResourceGroup = true; this._pResourceGroup = value; } }
    public string PResource { get { return _pResource; } set { __isset.pResource = true; this._pResource = value; } }

    /// <summary>
    /// One flag per string, each raised by its own setter.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
      public bool pResourceGroup;
      public bool pResource;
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
            case 3:
              // Each id is matched only as a string. Any other wire type at ids 3 to 5 is skipped
              // and leaves that property as it was.
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PResourceGroup = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PResource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetRELResouEndpointByRelationGuid_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // For example, assigning PRELUid and PResource but not PResourceGroup sends ids 3 and 5
        // only, and the reader then leaves PResourceGroup null.
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        if (PResourceGroup != null && __isset.pResourceGroup) {
          field.Name = "pResourceGroup"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PResourceGroup);
          oprot.WriteFieldEnd();
        }
        if (PResource != null && __isset.pResource) {
          field.Name = "pResource"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PResource);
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
      // Lists only the assigned non-null strings, comma-separated, for example
      // GetRELResouEndpointByRelationGuid_args(PRELUid: a, PResource: b).
      var __sb = new StringBuilder("GetRELResouEndpointByRelationGuid_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      if (PResourceGroup != null && __isset.pResourceGroup) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PResourceGroup: ").Append(PResourceGroup);
      }
      if (PResource != null && __isset.pResource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PResource: ").Append(PResource);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetRELResouEndpointByRelationGuid_result : TBase
  {
    /// <summary>
    /// Unlike the structure replies, success here is a plain string at id 0, read with ReadString
    /// and written with WriteString.
    /// </summary>
    private string _success;
    private EvoException _error;

    public string Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // An id 0 that arrives as anything but a string is skipped, which leaves Success
              // unset.
              if (field.Type == TType.String) { Success = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetRELResouEndpointByRelationGuid_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // An empty string counts as non-null and is written. Only null is left out.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.String; field.ID = 0;
            oprot.WriteFieldBegin(field);
            oprot.WriteString(Success);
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
      var __sb = new StringBuilder("GetRELResouEndpointByRelationGuid_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        // The string is appended directly, because the enclosing check has already excluded null.
        __sb.Append("Success: ").Append(Success);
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
  public partial class GetCompanyOfPRPRelationUId_args : TBase
  {
    /// <summary>
    /// Same layout as the V1 args: one optional string at id 3. Only the struct name that Write
    /// emits differs.
    /// </summary>
    private string _pRelationUid;

    public string PRelationUid { get { return _pRelationUid; } set { __isset.pRelationUid = true; this._pRelationUid = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRelationUid;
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
            case 3:
              // A missing id 3 is not an error here either, so PRelationUid stays null on a fresh
              // instance.
              if (field.Type == TType.String) { PRelationUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetCompanyOfPRPRelationUId_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // With the id unassigned or null, only the stop marker is sent.
        if (PRelationUid != null && __isset.pRelationUid) {
          field.Name = "pRelationUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRelationUid);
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
      // Prints GetCompanyOfPRPRelationUId_args(PRelationUid: ...) when set, and empty parentheses
      // otherwise.
      var __sb = new StringBuilder("GetCompanyOfPRPRelationUId_args(");
      bool __first = true;
      if (PRelationUid != null && __isset.pRelationUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRelationUid: ").Append(PRelationUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetCompanyOfPRPRelationUId_result : TBase
  {
    /// <summary>
    /// Unlike the V1 reply, success here is a TRELCOMPAStruct rather than a TRELCOMPAStruct_V1, so
    /// each of the two calls needs its own result class to read its reply.
    /// </summary>
    private TRELCOMPAStruct _success;
    private EvoException _error;

    public TRELCOMPAStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // The value at id 0 is read as a TRELCOMPAStruct. Any other wire type at that id is
              // skipped.
              if (field.Type == TType.Struct) { Success = new TRELCOMPAStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetCompanyOfPRPRelationUId_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success is checked first, and the error is considered only when the success flag was
        // never raised.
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
      var __sb = new StringBuilder("GetCompanyOfPRPRelationUId_result(");
      bool __first = true;
      // Prints success before error, each only when assigned and non-null.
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
  public partial class WIU00_SetCurrentWiuseVersionForRELCompa_args : TBase
  {
    /// <summary>
    /// Two optional strings at ids 3 and 4. Read requires neither of them.
    /// </summary>
    private string _pRequestSource;
    private string _pTCurrentVersion;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PTCurrentVersion { get { return _pTCurrentVersion; } set { __isset.pTCurrentVersion = true; this._pTCurrentVersion = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pTCurrentVersion;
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
            case 3:
              // PRequestSource and PTCurrentVersion are matched only as strings, and any other
              // wire type at these ids is skipped.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PTCurrentVersion = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_SetCurrentWiuseVersionForRELCompa_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Each string is sent only when assigned and non-null. For example, setting only
        // PTCurrentVersion sends just id 4.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PTCurrentVersion != null && __isset.pTCurrentVersion) {
          field.Name = "pTCurrentVersion"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PTCurrentVersion);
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
      // Lists the assigned non-null strings in id order.
      var __sb = new StringBuilder("WIU00_SetCurrentWiuseVersionForRELCompa_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PTCurrentVersion != null && __isset.pTCurrentVersion) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PTCurrentVersion: ").Append(PTCurrentVersion);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_SetCurrentWiuseVersionForRELCompa_result : TBase
  {
    /// <summary>
    /// Reply with either a TGLBReturnStruct at id 0, the same type REL00_UpdateAccount_V1_result
    /// returns, or an EvoException at id 1.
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
              // A fresh TGLBReturnStruct reads its own fields. Assigning it through the setter
              // raises __isset.success.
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
        var struc = new TStruct("WIU00_SetCurrentWiuseVersionForRELCompa_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // A raised success flag suppresses the error branch, even when Success is null.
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
      var __sb = new StringBuilder("WIU00_SetCurrentWiuseVersionForRELCompa_result(");
      bool __first = true;
      // Prints only entries that are assigned and non-null.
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
  public partial class WIU00_GetNews_args : TBase
  {
    /// <summary>
    /// PRequestSource at id 3 and PLanguage at id 4, both optional strings, which is the same shape
    /// as WIU00_GetBatteriesWebPageSource_V1_args.
    /// </summary>
    private string _pRequestSource;
    private string _pLanguage;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PLanguage { get { return _pLanguage; } set { __isset.pLanguage = true; this._pLanguage = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pLanguage;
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
            case 3:
              // Neither string is required. An absent one leaves its property and flag unchanged.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PLanguage = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetNews_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // For example, assigning PLanguage alone writes only id 4, and the reader then keeps
        // PRequestSource null.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PLanguage != null && __isset.pLanguage) {
          field.Name = "pLanguage"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PLanguage);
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
      var __sb = new StringBuilder("WIU00_GetNews_args(");
      bool __first = true;
      // Lists only the assigned non-null strings.
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PLanguage != null && __isset.pLanguage) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PLanguage: ").Append(PLanguage);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetNews_result : TBase
  {
    /// <summary>
    /// Success here is a string at id 0, with an EvoException at id 1.
    /// </summary>
    private string _success;
    private EvoException _error;

    public string Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // Only a string at id 0 is taken as the success value. Any other type there is
              // skipped.
              if (field.Type == TType.String) { Success = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetNews_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // A set success flag means only the string is considered, so an empty string is sent while
        // a null sends nothing.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.String; field.ID = 0;
            oprot.WriteFieldBegin(field);
            oprot.WriteString(Success);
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
      var __sb = new StringBuilder("WIU00_GetNews_result(");
      bool __first = true;
      // Appends the string itself, which the surrounding check guarantees is non-null.
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success);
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
  public partial class WIU00_GetBatteriesWebPageSource_V1_args : TBase
  {
    /// <summary>
    /// Two optional strings at ids 3 and 4, neither of them required on read.
    /// </summary>
    private string _pRequestSource;
    private string _pLanguage;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PLanguage { get { return _pLanguage; } set { __isset.pLanguage = true; this._pLanguage = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pLanguage;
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
            case 3:
              // Matched by id and wire type. A mismatch at either id is skipped.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PLanguage = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetBatteriesWebPageSource_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Each string is sent only when assigned and non-null, in id order.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PLanguage != null && __isset.pLanguage) {
          field.Name = "pLanguage"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PLanguage);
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
      var __sb = new StringBuilder("WIU00_GetBatteriesWebPageSource_V1_args(");
      bool __first = true;
      // Lists the assigned non-null strings in id order.
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PLanguage != null && __isset.pLanguage) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PLanguage: ").Append(PLanguage);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetBatteriesWebPageSource_V1_result : TBase
  {
    /// <summary>
    /// Success is a string at id 0, and the error is an EvoException at id 1.
    /// </summary>
    private string _success;
    private EvoException _error;

    public string Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // The success string is assigned through its setter, so writing this instance back
              // sends it again.
              if (field.Type == TType.String) { Success = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetBatteriesWebPageSource_V1_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The error is written only when no success was assigned.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.String; field.ID = 0;
            oprot.WriteFieldBegin(field);
            oprot.WriteString(Success);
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
      var __sb = new StringBuilder("WIU00_GetBatteriesWebPageSource_V1_result(");
      bool __first = true;
      // An entry prints only when both assigned and non-null.
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success);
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
  public partial class WIU00_GetFtpPathForOrderImages_args : TBase
  {
    /// <summary>
    /// Single optional string at id 3. A message without it reads without error.
    /// </summary>
    private string _pRequestSource;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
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
            case 3:
              // A non-string value at id 3 is skipped, leaving PRequestSource as it was.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetFtpPathForOrderImages_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // When unassigned or null, the struct carries only the stop marker.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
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
      // Prints empty parentheses when PRequestSource is unassigned or null.
      var __sb = new StringBuilder("WIU00_GetFtpPathForOrderImages_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetFtpPathForOrderImages_result : TBase
  {
    /// <summary>
    /// Success is a string at id 0, and the error is an EvoException at id 1.
    /// </summary>
    private string _success;
    private EvoException _error;

    public string Success { get { return _success; } set { __isset.success = true; this._success = value; } }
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
              // A string at id 0 becomes Success. Any other type there is skipped.
              if (field.Type == TType.String) { Success = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetFtpPathForOrderImages_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success wins when its flag is raised, even if its value is null, in which case no field
        // is written.
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.String; field.ID = 0;
            oprot.WriteFieldBegin(field);
            oprot.WriteString(Success);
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
      var __sb = new StringBuilder("WIU00_GetFtpPathForOrderImages_result(");
      bool __first = true;
      // Prints the string directly, because null has already been excluded.
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ").Append(Success);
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
  public partial class WIU00_GetEndpointForDownloads_V0_args : TBase
  {
    /// <summary>
    /// Single optional string at id 3, with the same layout as WIU00_GetFtpPathForOrderImages_args
    /// but a different struct name.
    /// </summary>
    private string _pRequestSource;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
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
            case 3:
              // A missing or mistyped id 3 is not an error and leaves PRequestSource as it was.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetEndpointForDownloads_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Sent only when assigned and non-null. Otherwise the struct holds the stop marker alone.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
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
      // Prints empty parentheses when the string is unassigned or null.
      var __sb = new StringBuilder("WIU00_GetEndpointForDownloads_V0_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetEndpointForDownloads_V0_result : TBase
  {
    /// <summary>
    /// Unlike the other WIU00 replies that return strings, success here is a TGLBReturnStruct at id
    /// 0, with an EvoException at id 1.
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
              // A fresh TGLBReturnStruct is created for each id 0 that arrives and reads its own
              // fields.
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
        var struc = new TStruct("WIU00_GetEndpointForDownloads_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // At most one field is written, success first. If the success flag is raised with a null
        // value, the struct carries only the stop marker.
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
      var __sb = new StringBuilder("WIU00_GetEndpointForDownloads_V0_result(");
      bool __first = true;
      // Prints only entries that are assigned and non-null, success before error.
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
