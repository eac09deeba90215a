/*
 * Serializes the argument and reply messages of a set of Thrift service calls, as one _args and
 * one _result class per call, all nested in BTRF03ServiceSL. Each class writes its fields through
 * a TProtocol under fixed numeric field IDs, and reads them back by switching on the ID, skipping
 * unknown IDs or mismatched types so the stream stays aligned. Optional fields go on the wire only
 * when their Isset flag is on and their value is non-null. Args classes that have required fields
 * throw TProtocolException with INVALID_DATA after the struct ends if one never arrived. Result
 * classes carry either a Success value at ID 0 or an EvoException at ID 1, and Write prefers
 * success.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  public partial class GetWiuseCategoryIdByRELPointer_args
  {
    /// <summary>
    /// Presence flags for the string arguments at IDs 3, 4 and 5. Write and ToString emit one of
    /// these only while its flag is true and its value is non-null. The required PRELPointerId at
    /// ID 6 has no flag here: Write always sends it, and Read tracks it with a local variable
    /// instead.
    /// </summary>
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCD;
    }

    /// <summary>
    /// Fills this instance from iprot, consuming one struct up to its Stop marker. Nothing is
    /// cleared first, so on a reused instance any field the stream omits keeps its earlier value
    /// and flag.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      // Raises the protocol's nesting counter for this struct so that input nested too deeply can
      // be refused. The finally block lowers it again on normal exit and on exceptions, which
      // keeps the counter balanced for the caller.
      iprot.IncrementRecursionDepth();
      try
      {
        // Records whether required field 6 arrived with the right type. A field 6 sent as another
        // type goes to Skip and leaves this false, so it fails the check after the loop just as a
        // missing field would.
        bool isset_pRELPointerId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          // A Stop field carries no value and ends the struct, so the loop exits before calling
          // ReadFieldEnd.
          if (field.Type == TType.Stop) { break; }
          // Fields are matched only by numeric ID and may arrive in any order. The names that
          // Write puts into TField play no part here, so the IDs are the contract with the peer.
          switch (field.ID)
          {
            case 3:
              // Each case checks the wire type before reading. On a mismatch the value is skipped
              // and the property is left untouched, so a wrong type never throws at this point.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCD = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // Example: an I64 field 6 holding 42 sets PRELPointerId to 42 and marks it seen. A
              // String field 6 is skipped instead, and the required check below then throws.
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              // IDs this class does not know, such as 1, 2 or 7, are consumed whole by
              // TProtocolUtil.Skip, which leaves the reader at the next field header.
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // The required check runs only after ReadStructEnd, so the entire struct is consumed
        // before INVALID_DATA is raised for a missing field 6.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Emits field headers and values in ascending ID order, then a Stop marker. The optional
    /// strings may be left out. Field 6 is always written, so an instance whose PRELPointerId was
    /// never assigned sends 0.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      // Uses the same nesting guard as Read, released in finally so that a write that throws does
      // not leave the protocol's counter raised.
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWiuseCategoryIdByRELPointer_args");
        oprot.WriteStructBegin(struc);
        // A single TField is reused for every field. Name, Type and ID are all overwritten before
        // each WriteFieldBegin, so nothing carries over from the previous field.
        var field = new TField();
        // Both conditions must hold. An unflagged value and a flagged null are both left off the
        // wire, and the reader then treats the field as absent.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerTable != null && __isset.pRELPointerTable) {
          field.Name = "pRELPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerCD != null && __isset.pRELPointerCD) {
          field.Name = "pRELPointerCD"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerCD);
          oprot.WriteFieldEnd();
        }
        // There is no presence test here. Being required, field 6 is written unconditionally, so
        // output from this method always passes the reader's check.
        field.Name = "pRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
        oprot.WriteFieldEnd();
        // The Stop marker is what ends the reader's field loop. Without it, Read would go on
        // consuming bytes past this struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a one-line description such as GetWiuseCategoryIdByRELPointer_args(PRequestSource:
    /// web, PRELPointerId: 7). It lists only the flagged non-null strings plus the required id, and
    /// it never touches a protocol.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetWiuseCategoryIdByRELPointer_args(");
      // __first stays true until something is appended, so a separator is placed before every
      // entry except the first.
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PRELPointerTable != null && __isset.pRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerTable: ").Append(PRELPointerTable);
      }
      if (PRELPointerCD != null && __isset.pRELPointerCD) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerCD: ").Append(PRELPointerCD);
      }
      // The required id is always printed, even at its default of 0. With no strings set, the
      // output is GetWiuseCategoryIdByRELPointer_args(PRELPointerId: 0).
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWiuseCategoryIdByRELPointer_result : TBase
  {
    /// <summary>
    /// Holds the result at ID 0. A long defaults to 0, so only __isset.success tells a returned 0
    /// apart from no result at all.
    /// </summary>
    private long _success;
    /// <summary>
    /// Holds the failure at ID 1, which is read and written as a nested struct.
    /// </summary>
    private EvoException _error;

    /// <summary>
    /// Each setter turns its presence flag on at every assignment. Neither clears the other flag,
    /// so an instance can end up with both success and error flagged.
    /// </summary>
    public long Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    /// <summary>
    /// Public and mutable, so callers may also set or clear flags directly. Write and ToString
    /// consult these flags rather than comparing values against defaults.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads a reply struct in which ID 0 holds the long result and ID 1 the error. Neither field
    /// is required, so a struct holding only a Stop marker is accepted and leaves both flags as
    /// they were.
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
              // Assigning through the Success setter marks the result present, so a returned 0
              // stays distinguishable from an absent one.
              if (field.Type == TType.I64) { Success = iprot.ReadI64(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // A fresh EvoException is created and filled by its own Read, which nests one level
              // deeper under the same recursion guard. An ID 1 of the wrong type is skipped
              // instead.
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
    /// Writes at most one payload field. When __isset.success is true the error branch is never
    /// reached, so with both flags set only Success goes out.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWiuseCategoryIdByRELPointer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // For the long result only the flag matters, so a flagged Success of 0 is written as 0.
        if (this.__isset.success) {
          field.Name = "Success"; field.Type = TType.I64; field.ID = 0;
          oprot.WriteFieldBegin(field);
          oprot.WriteI64(Success);
          oprot.WriteFieldEnd();
        } else if (this.__isset.error) {
          // An error is sent only when it is flagged and non-null. Assigning null to Error
          // therefore yields a reply that carries neither field.
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        // When neither field was emitted, the struct consists of the Stop marker alone, which the
        // Read above accepts.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Lists the flagged payload. A successful reply of 12 prints
    /// GetWiuseCategoryIdByRELPointer_result(Success: 12), and one with nothing flagged prints only
    /// the name and empty parentheses.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetWiuseCategoryIdByRELPointer_result(");
      bool __first = true;
      // Unlike Write, this tests each flag on its own, so when both are flagged both entries
      // appear.
      if (__isset.success) {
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
  public partial class REL00_GetWiuseRightsByRELUID_V0_args : TBase
  {
    /// <summary>
    /// Backing store for the optional caller-source string at ID 3. It stays null until assigned or
    /// read.
    /// </summary>
    private string _pRequestSource;
    /// <summary>
    /// Backing store for the optional string at ID 4.
    /// </summary>
    private string _pRELUid;

    /// <summary>
    /// Assigning either property, even to null, sets its flag. Write still omits a flagged null
    /// because it also tests for null.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }

    /// <summary>
    /// Presence flags for the two optional arguments. A default instance has both false and
    /// therefore serializes to an empty struct.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELUid;
    }

    /// <summary>
    /// Reads the two optional strings by ID. No field is required, so any subset of them, including
    /// none, is accepted without an exception.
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
              // A non-string value at ID 4 is skipped, and PRELUid keeps its prior value and flag.
              if (field.Type == TType.String) { PRELUid = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              // Unrecognized IDs are discarded whole so that the stream stays aligned on the next
              // field header.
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
    /// Writes ID 3 and then ID 4, each only when flagged and non-null, followed by the Stop marker.
    /// With nothing set, the output is an empty struct.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_GetWiuseRightsByRELUID_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        // Closes the field list so that the reader's loop terminates.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Describes the flagged non-null arguments, for example
    /// REL00_GetWiuseRightsByRELUID_V0_args(PRequestSource: a, PRELUid: b). With nothing set, it
    /// yields REL00_GetWiuseRightsByRELUID_V0_args().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("REL00_GetWiuseRightsByRELUID_V0_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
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
  public partial class REL00_GetWiuseRightsByRELUID_V0_result : TBase
  {
    /// <summary>
    /// Backing list for the result at ID 0, whose wire form is a list of 16-bit integers.
    /// </summary>
    private List<short> _success;
    private EvoException _error;

    /// <summary>
    /// Setting Success or Error flags that field. Neither setter clears the other flag.
    /// </summary>
    public List<short> Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads the reply, taking ID 0 as a list of I16 values and ID 1 as an error struct. No field
    /// is required.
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
              // Only a List-typed field 0 is decoded. Any other type at ID 0 is skipped, and
              // Success keeps its prior value.
              if (field.Type == TType.List) {
                {
                  // A new list replaces any earlier one, so a reused instance never accumulates
                  // elements across reads.
                  Success = new List<short>();
                  TList _list0 = iprot.ReadListBegin();
                  // The element count comes from the list header. For a count of 3 the loop reads
                  // exactly three I16 values; for a count of 0 it leaves Success empty but
                  // flagged.
                  for( int _i0 = 0; _i0 < _list0.Count; ++_i0)
                  {
                    Success.Add(iprot.ReadI16());
                  }
                  // ReadListEnd closes the list before the outer ReadFieldEnd, which mirrors the
                  // nesting that Write uses.
                  iprot.ReadListEnd();
                }
              } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // The error struct is decoded by its own Read, one nesting level deeper.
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
    /// Emits either the list at ID 0 or the error at ID 1, preferring success. If Success is
    /// flagged but null, neither field is written.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_GetWiuseRightsByRELUID_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.List; field.ID = 0;
            oprot.WriteFieldBegin(field);
            // The header fixes the element type I16 and the count before any element is written.
            // An empty list still produces a header with count 0, which the reader turns into an
            // empty, flagged list.
            oprot.WriteListBegin(new TList(TType.I16, Success.Count));
            // Each element goes out as a 16-bit value, in list order.
            foreach (short _iter0 in Success)
            {
              oprot.WriteI16(_iter0);
            }
            oprot.WriteListEnd();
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
        // Stop marker that closes the reply struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Summarizes the flagged non-null fields. The list is passed straight to Append, so its text
    /// comes from the list's own ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("REL00_GetWiuseRightsByRELUID_V0_result(");
      bool __first = true;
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
  public partial class GetWiuseParamsByRELPointer_args : TBase
  {
    /// <summary>
    /// Backing fields for the three optional strings at IDs 3 to 5. Each stays null until assigned
    /// or read.
    /// </summary>
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCD;

    /// <summary>
    /// Each setter marks its field present, even when given null.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCD { get { return _pRELPointerCD; } set { __isset.pRELPointerCD = true; this._pRELPointerCD = value; } }
    /// <summary>
    /// Required argument at ID 6, a plain auto-property with no flag. Read insists on it, and Write
    /// always sends it, defaulting to 0.
    /// </summary>
    public long PRELPointerId { get; set; }

    /// <summary>
    /// Holds flags for the optional strings only. The required field needs none because it is
    /// always on the wire.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCD;
    }

    /// <summary>
    /// Decodes the struct field by field until Stop, then rejects it with INVALID_DATA if no I64
    /// field 6 was seen. The strings at IDs 3 to 5 are optional and are taken only when typed
    /// String.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Stays false unless ID 6 arrives as I64. A mistyped field 6 and an absent one both end in
        // the exception after the loop.
        bool isset_pRELPointerId = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCD = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // Example: field 6 holding 1001 sets PRELPointerId to 1001 and marks the requirement
              // met.
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              // Unknown IDs are skipped intact, so the reader lands on the next field header.
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked after ReadStructEnd so that the whole struct is consumed before the failure is
        // raised.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional strings in ID order when flagged and non-null, then field 6
    /// unconditionally, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWiuseParamsByRELPointer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerTable != null && __isset.pRELPointerTable) {
          field.Name = "pRELPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerCD != null && __isset.pRELPointerCD) {
          field.Name = "pRELPointerCD"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerCD);
          oprot.WriteFieldEnd();
        }
        // Field 6 is written without a presence test, so output from this method always satisfies
        // the reader's requirement.
        field.Name = "pRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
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
    /// Formats the flagged strings and the id. With only the id set, at 5, it yields
    /// GetWiuseParamsByRELPointer_args(PRELPointerId: 5).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetWiuseParamsByRELPointer_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PRELPointerTable != null && __isset.pRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerTable: ").Append(PRELPointerTable);
      }
      if (PRELPointerCD != null && __isset.pRELPointerCD) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerCD: ").Append(PRELPointerCD);
      }
      // The id is printed unconditionally, preceded by a separator only when a string came before
      // it.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetWiuseParamsByRELPointer_result : TBase
  {
    /// <summary>
    /// Result list at ID 0, carried as 16-bit integers.
    /// </summary>
    private List<short> _success;
    private EvoException _error;

    /// <summary>
    /// Assignment flags the field, and the flags drive Write and ToString.
    /// </summary>
    public List<short> Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional I16 list at ID 0 and an optional error at ID 1, skipping any other field.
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
              if (field.Type == TType.List) {
                {
                  // Replacing the list on every read keeps elements of a previous reply out of the
                  // new result.
                  Success = new List<short>();
                  TList _list0 = iprot.ReadListBegin();
                  // Iterates exactly the header's Count, so a count of 2 consumes two I16 values
                  // and nothing more.
                  for( int _i0 = 0; _i0 < _list0.Count; ++_i0)
                  {
                    Success.Add(iprot.ReadI16());
                  }
                  iprot.ReadListEnd();
                }
              } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // A struct-typed field 1 is decoded into a fresh EvoException.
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
    /// The else-if makes success and error mutually exclusive on the wire, with success taking
    /// precedence whenever its flag is on.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetWiuseParamsByRELPointer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.List; field.ID = 0;
            oprot.WriteFieldBegin(field);
            // Declares the I16 element type and the current Count before the elements, so the
            // reader knows how many values follow.
            oprot.WriteListBegin(new TList(TType.I16, Success.Count));
            foreach (short _iter0 in Success)
            {
              oprot.WriteI16(_iter0);
            }
            oprot.WriteListEnd();
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          // An error is written only when success is not flagged and Error is non-null.
          if (Error != null) {
            field.Name = "Error"; field.Type = TType.Struct; field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        // Every reply ends with the Stop marker, including one that carries no payload.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a description of the flagged non-null fields, in ID order.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetWiuseParamsByRELPointer_result(");
      bool __first = true;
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
  public partial class ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args : TBase
  {
    /// <summary>
    /// Backing field for the optional caller-source string at ID 3.
    /// </summary>
    private string _pRequestSource;

    /// <summary>
    /// Setting the source flags it present for Write and ToString.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// Required double arguments at IDs 4 and 5, with no presence flags. Read demands both, and
    /// Write always sends them, as 0.0 when unassigned.
    /// </summary>
    public double PStartDate { get; set; }
    public double PEndDate { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
    }

    /// <summary>
    /// Reads the optional source and the two required doubles, then checks that both doubles were
    /// seen. A struct missing either one throws INVALID_DATA, with the start date tested first.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // One tracker per required field. Each turns true only when its ID arrives typed Double.
        bool isset_pStartDate = false;
        bool isset_pEndDate = false;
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
              // Example: a Double field 4 holding 1.5 sets PStartDate to 1.5. An I64 at ID 4 is
              // skipped instead and leaves isset_pStartDate false.
              if (field.Type == TType.Double) { PStartDate = iprot.ReadDouble(); isset_pStartDate = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.Double) { PEndDate = iprot.ReadDouble(); isset_pEndDate = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Both checks raise the same INVALID_DATA code, so the exception does not say which date
        // was missing.
        if (!isset_pStartDate)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pEndDate)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the source when flagged and non-null, then both doubles unconditionally in ID order,
    /// then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        // The start and end values are sent as they are. Nothing here compares them or checks
        // their order.
        field.Name = "pStartDate"; field.Type = TType.Double; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteDouble(PStartDate);
        oprot.WriteFieldEnd();
        field.Name = "pEndDate"; field.Type = TType.Double; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteDouble(PEndDate);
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
    /// Formats the arguments. An instance with only the doubles set, to 1 and 2, prints
    /// ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args(PStartDate: 1, PEndDate: 2).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PStartDate: ").Append(PStartDate);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PEndDate: ").Append(PEndDate);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 is a nested struct of type TORDORDERCollStruct.
    /// </summary>
    private TORDORDERCollStruct _success;
    private EvoException _error;

    /// <summary>
    /// Each setter flags its field. The flags, not the values, decide what Write emits.
    /// </summary>
    public TORDORDERCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional nested result struct at ID 0 and an optional error at ID 1. Nothing is
    /// required.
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
              // A fresh TORDORDERCollStruct is built and filled by its own Read, which nests under
              // this struct's recursion guard.
              if (field.Type == TType.Struct) { Success = new TORDORDERCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes the nested result when it is flagged and non-null. Otherwise, if the error is flagged
    /// and non-null, it writes that instead. The Stop marker follows in every case.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success"; field.Type = TType.Struct; field.ID = 0;
            oprot.WriteFieldBegin(field);
            // The nested struct writes its own begin, fields and end inside this field's header.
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
    /// Describes the flagged non-null fields, delegating to the nested structs' ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result(");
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
  public partial class ORD00_GetOrdersByTPRPPRPVAStruct_args : TBase
  {
    /// <summary>
    /// Backing fields for the optional strings at IDs 3 to 5.
    /// </summary>
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;

    /// <summary>
    /// Each setter marks its field present, which Write and ToString rely on.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCd { get { return _pRELPointerCd; } set { __isset.pRELPointerCd = true; this._pRELPointerCd = value; } }
    /// <summary>
    /// Required id at ID 6. It is written every time, and Read insists on it.
    /// </summary>
    public long PRELPointerId { get; set; }
    /// <summary>
    /// Required nested struct at ID 7. Write calls its Write directly, so it must be assigned
    /// before this object is serialized.
    /// </summary>
    public TPRPPRPVAStruct PTPRPPRPVAStruct { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
    }

    /// <summary>
    /// Reads up to five fields, then demands both required ones, checking ID 6 before ID 7. Either
    /// one absent or mistyped ends in INVALID_DATA.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pRELPointerId = false;
        // Tracks the nested struct at ID 7. It is set only after that struct's own Read returns.
        bool isset_pTPRPPRPVAStruct = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // A new TPRPPRPVAStruct is created and decoded by its own Read before being marked
              // seen. An exception inside that Read therefore propagates with the flag still
              // false.
              if (field.Type == TType.Struct) { PTPRPPRPVAStruct = new TPRPPRPVAStruct(); PTPRPPRPVAStruct.Read(iprot); isset_pTPRPPRPVAStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Both requirement checks run after the struct end, in ID order.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTPRPPRPVAStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional strings at IDs 3 to 5 when flagged and non-null, then ID 6 and the
    /// nested struct at ID 7 unconditionally, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByTPRPPRPVAStruct_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerTable != null && __isset.pRELPointerTable) {
          field.Name = "pRELPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerCd != null && __isset.pRELPointerCd) {
          field.Name = "pRELPointerCd"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
        oprot.WriteFieldEnd();
        // No null test guards the nested struct, which is why callers must assign PTPRPPRPVAStruct
        // first.
        field.Name = "pTPRPPRPVAStruct"; field.Type = TType.Struct; field.ID = 7;
        oprot.WriteFieldBegin(field);
        PTPRPPRPVAStruct.Write(oprot);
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
    /// Formats every argument. An unassigned nested struct is shown as &lt;null&gt; rather than
    /// skipped.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByTPRPPRPVAStruct_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PRELPointerTable != null && __isset.pRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerTable: ").Append(PRELPointerTable);
      }
      if (PRELPointerCd != null && __isset.pRELPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerCd: ").Append(PRELPointerCd);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      // The ternary covers an unassigned nested struct, the only reference-typed field printed
      // here without a presence check.
      __sb.Append("PTPRPPRPVAStruct: ").Append(PTPRPPRPVAStruct == null ? "<null>" : PTPRPPRPVAStruct.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_GetOrdersByTPRPPRPVAStruct_result : TBase
  {
    /// <summary>
    /// Nested success payload at ID 0, of the same collection type returned by the date-range and
    /// article-name order lookups in this class.
    /// </summary>
    private TORDORDERCollStruct _success;
    private EvoException _error;

    /// <summary>
    /// Assigning either property sets its flag without clearing the other one.
    /// </summary>
    public TORDORDERCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional collection at ID 0 and an optional error at ID 1. Other IDs are skipped.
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
              // A non-struct value at ID 0 is skipped, leaving Success and its flag as they were.
              if (field.Type == TType.Struct) { Success = new TORDORDERCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes one payload field or none, followed by the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByTPRPPRPVAStruct_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success takes precedence. The error is considered only when the success flag is off.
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
    /// Describes the flagged non-null fields through their own ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByTPRPPRPVAStruct_result(");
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
  public partial class ORD00_GetCompleteOrderAndDetailInformation_args : TBase
  {
    /// <summary>
    /// Backing field for the optional source string at ID 3.
    /// </summary>
    private string _pSource;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    /// <summary>
    /// Two required 64-bit ids, at IDs 4 and 5. They have no flags and are always written.
    /// </summary>
    public long POrderCategoryId { get; set; }
    public long POrderId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
    }

    /// <summary>
    /// Reads the optional source and the two required ids. After the struct ends, a missing
    /// category id is reported before a missing order id, both as INVALID_DATA.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Each tracker turns true only when its ID arrives typed I64.
        bool isset_pOrderCategoryId = false;
        bool isset_pOrderId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.I64) { POrderCategoryId = iprot.ReadI64(); isset_pOrderCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // Example: an I64 field 5 holding 300 sets POrderId to 300 and satisfies the second
              // requirement.
              if (field.Type == TType.I64) { POrderId = iprot.ReadI64(); isset_pOrderId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        if (!isset_pOrderCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pOrderId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the source when flagged and non-null, then both ids, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetCompleteOrderAndDetailInformation_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        // Both ids go out without a presence test, at their defaults of 0 if never assigned.
        field.Name = "pOrderCategoryId"; field.Type = TType.I64; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pOrderId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderId);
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
    /// Example output with PSource x, category 2 and order 9:
    /// ORD00_GetCompleteOrderAndDetailInformation_args(PSource: x, POrderCategoryId: 2, POrderId:
    /// 9).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetCompleteOrderAndDetailInformation_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("POrderCategoryId: ").Append(POrderCategoryId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("POrderId: ").Append(POrderId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_GetCompleteOrderAndDetailInformation_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 is a single TORDORDERInfoStructExt, a nested struct rather than
    /// a collection.
    /// </summary>
    private TORDORDERInfoStructExt _success;
    private EvoException _error;

    /// <summary>
    /// Assignment flags the field. Write consults only these flags and null checks.
    /// </summary>
    public TORDORDERInfoStructExt Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads the reply without required fields, so an empty struct leaves both flags as they were.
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
              // A struct-typed field 0 is decoded into a new TORDORDERInfoStructExt through its
              // own Read.
              if (field.Type == TType.Struct) { Success = new TORDORDERInfoStructExt(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes success, or else error, when flagged and non-null, then the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetCompleteOrderAndDetailInformation_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Because of the else-if, a flagged success always hides a flagged error.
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
    /// Summarizes the flagged non-null fields through their own ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetCompleteOrderAndDetailInformation_result(");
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
  public partial class ORD00_GetOrdersByCustomerAndArticleName_args : TBase
  {
    /// <summary>
    /// Backing fields for the four optional strings, at IDs 3 to 5 and the article name at ID 7.
    /// </summary>
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;
    private string _pArticleName;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCd { get { return _pRELPointerCd; } set { __isset.pRELPointerCd = true; this._pRELPointerCd = value; } }
    /// <summary>
    /// Required id at ID 6, placed between the optional fields. It has no flag.
    /// </summary>
    public long PRELPointerId { get; set; }
    /// <summary>
    /// Optional article name at ID 7. Its setter flags it present.
    /// </summary>
    public string PArticleName { get { return _pArticleName; } set { __isset.pArticleName = true; this._pArticleName = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
      public bool pArticleName;
    }

    /// <summary>
    /// Reads up to five fields, of which only ID 6 is required. A struct lacking an I64 field 6 is
    /// rejected with INVALID_DATA after it has been fully consumed.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pRELPointerId = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // The article name is taken only when typed String. Any other type at ID 7 is
              // skipped.
              if (field.Type == TType.String) { PArticleName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Only the id is checked here. A request without an article name is accepted.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes in ascending ID order 3, 4, 5, 6, 7. ID 6 is unconditional; the others depend on
    /// their flag and a non-null value.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByCustomerAndArticleName_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerTable != null && __isset.pRELPointerTable) {
          field.Name = "pRELPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerCd != null && __isset.pRELPointerCd) {
          field.Name = "pRELPointerCd"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
        oprot.WriteFieldEnd();
        // The optional article name comes after the required id, keeping ascending ID order.
        // Leaving it unset yields a struct with no field 7.
        if (PArticleName != null && __isset.pArticleName) {
          field.Name = "pArticleName"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PArticleName);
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
    /// Formats the arguments in ID order. With the id 4 and name pen, it prints
    /// ORD00_GetOrdersByCustomerAndArticleName_args(PRELPointerId: 4, PArticleName: pen).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndArticleName_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PRELPointerTable != null && __isset.pRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerTable: ").Append(PRELPointerTable);
      }
      if (PRELPointerCd != null && __isset.pRELPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerCd: ").Append(PRELPointerCd);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      // The article name is appended after the id, so the separator test here always adds a comma,
      // because the id has already been printed.
      if (PArticleName != null && __isset.pArticleName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PArticleName: ").Append(PArticleName);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_GetOrdersByCustomerAndArticleName_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 is a TORDORDERCollStruct.
    /// </summary>
    private TORDORDERCollStruct _success;
    private EvoException _error;

    /// <summary>
    /// Both setters set their own flag and leave the other untouched.
    /// </summary>
    public TORDORDERCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional collection at ID 0 and an optional error at ID 1, skipping anything else.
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
              // A new collection is built and decoded by its own Read, one nesting level deeper.
              if (field.Type == TType.Struct) { Success = new TORDORDERCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Emits the collection if it is flagged and non-null, otherwise the error under the same rule,
    /// then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrdersByCustomerAndArticleName_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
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
    /// Describes the flagged non-null fields in ID order.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndArticleName_result(");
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
  public partial class INV00_GetPricelistParametersByRELUid_V0_args : TBase
  {
    /// <summary>
    /// Backing fields for two optional strings: the caller source at ID 3 and the brand at ID 4.
    /// </summary>
    private string _pRequestSource;
    private string _pBrand;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// Setting PBrand flags it. Nothing here requires it, so a request may carry no brand.
    /// </summary>
    public string PBrand { get { return _pBrand; } set { __isset.pBrand = true; this._pBrand = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pBrand;
    }

    /// <summary>
    /// Reads both optional strings by ID. An empty struct is accepted, and mistyped fields are
    /// skipped.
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
              if (field.Type == TType.String) { PBrand = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes ID 3 and ID 4 when flagged and non-null, then Stop. A default instance produces only
    /// the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_GetPricelistParametersByRELUid_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PBrand != null && __isset.pBrand) {
          field.Name = "pBrand"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PBrand);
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
    /// Describes the flagged non-null arguments, for example
    /// INV00_GetPricelistParametersByRELUid_V0_args(PBrand: b).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_GetPricelistParametersByRELUid_V0_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PBrand != null && __isset.pBrand) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PBrand: ").Append(PBrand);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class INV00_GetPricelistParametersByRELUid_V0_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 is a single TINVCustomerPricelistParamStruct.
    /// </summary>
    private TINVCustomerPricelistParamStruct _success;
    private EvoException _error;

    /// <summary>
    /// Each setter flags its field for Write and ToString.
    /// </summary>
    public TINVCustomerPricelistParamStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional parameter struct at ID 0 and an optional error at ID 1.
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
              // A fresh TINVCustomerPricelistParamStruct is filled by its own Read. A non-struct
              // ID 0 is skipped instead.
              if (field.Type == TType.Struct) { Success = new TINVCustomerPricelistParamStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes at most one payload field, with success preferred over error, then the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_GetPricelistParametersByRELUid_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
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
    /// Summarizes the flagged non-null fields.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_GetPricelistParametersByRELUid_V0_result(");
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
  public partial class WMS01_GetStockInformationByArticleName_V2_args : TBase
  {
    /// <summary>
    /// Backing field for the optional source string at ID 3.
    /// </summary>
    private string _pSource;
    /// <summary>
    /// Backing field for the optional article name at ID 4.
    /// </summary>
    private string _pArticleName;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PArticleName { get { return _pArticleName; } set { __isset.pArticleName = true; this._pArticleName = value; } }
    /// <summary>
    /// Required id at ID 5, with no flag. Read refuses a struct without it, and Write always sends
    /// it.
    /// </summary>
    public long PArticleCategoryId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pArticleName;
    }

    /// <summary>
    /// Reads the optional source and article name, then insists on an I64 at ID 5, throwing
    /// INVALID_DATA once the struct end has been consumed if it never came.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pArticleCategoryId = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              if (field.Type == TType.String) { PSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PArticleName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // Example: an I64 field 5 holding 8 sets PArticleCategoryId to 8 and marks the
              // requirement met.
              if (field.Type == TType.I64) { PArticleCategoryId = iprot.ReadI64(); isset_pArticleCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // A mistyped field 5 was skipped above and so fails here, just as a missing one does.
        if (!isset_pArticleCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional strings when flagged and non-null, then the id unconditionally, then
    /// Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WMS01_GetStockInformationByArticleName_V2_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PArticleName != null && __isset.pArticleName) {
          field.Name = "pArticleName"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PArticleName);
          oprot.WriteFieldEnd();
        }
        // The id needs no presence test because it is always part of this request.
        field.Name = "pArticleCategoryId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PArticleCategoryId);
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
    /// Formats the arguments. With only the id 8 it prints
    /// WMS01_GetStockInformationByArticleName_V2_args(PArticleCategoryId: 8).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WMS01_GetStockInformationByArticleName_V2_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PArticleName != null && __isset.pArticleName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PArticleName: ").Append(PArticleName);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PArticleCategoryId: ").Append(PArticleCategoryId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WMS01_GetStockInformationByArticleName_V2_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 is a TWMSStockInformationStruct_V2.
    /// </summary>
    private TWMSStockInformationStruct_V2 _success;
    private EvoException _error;

    /// <summary>
    /// Assignment flags the field. Setting Success does not clear an earlier Error flag.
    /// </summary>
    public TWMSStockInformationStruct_V2 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional stock struct at ID 0 and an optional error at ID 1. Nothing is required.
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
              // A new TWMSStockInformationStruct_V2 is decoded by its own Read, one nesting level
              // deeper.
              if (field.Type == TType.Struct) { Success = new TWMSStockInformationStruct_V2(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes success when flagged and non-null, otherwise the error under the same rule, then
    /// Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WMS01_GetStockInformationByArticleName_V2_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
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
    /// Describes the flagged non-null fields through their own ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WMS01_GetStockInformationByArticleName_V2_result(");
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
  public partial class WMS01_GetStockInformationByArticleName_V3_args : TBase
  {
    /// <summary>
    /// Backing fields for the optional source and article name. Unlike the V2 arguments there is no
    /// required id, so the struct has only IDs 3 and 4.
    /// </summary>
    private string _pSource;
    private string _pArticleName;

    /// <summary>
    /// Each setter marks its field present, even when given null.
    /// </summary>
    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PArticleName { get { return _pArticleName; } set { __isset.pArticleName = true; this._pArticleName = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pArticleName;
    }

    /// <summary>
    /// Reads the two optional strings. An empty struct is accepted, and a field 5 sent as in the V2
    /// request falls to the default branch and is skipped.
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
              if (field.Type == TType.String) { PSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PArticleName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes ID 3 and ID 4 when flagged and non-null, then Stop. No field is unconditional.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WMS01_GetStockInformationByArticleName_V3_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PArticleName != null && __isset.pArticleName) {
          field.Name = "pArticleName"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PArticleName);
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
    /// Describes the flagged non-null arguments. With nothing set it prints
    /// WMS01_GetStockInformationByArticleName_V3_args().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WMS01_GetStockInformationByArticleName_V3_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PArticleName != null && __isset.pArticleName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PArticleName: ").Append(PArticleName);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WMS01_GetStockInformationByArticleName_V3_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 uses the same TWMSStockInformationStruct_V2 type as the V2
    /// reply, so both readers decode the same nested layout.
    /// </summary>
    private TWMSStockInformationStruct_V2 _success;
    private EvoException _error;

    /// <summary>
    /// Setters flag their field. The flags decide what Write and ToString include.
    /// </summary>
    public TWMSStockInformationStruct_V2 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional stock struct at ID 0 and an optional error at ID 1, skipping other fields.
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
              // The nested struct is created afresh, so no data from a previous read survives in
              // Success.
              if (field.Type == TType.Struct) { Success = new TWMSStockInformationStruct_V2(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Emits at most one payload field, preferring success, then the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WMS01_GetStockInformationByArticleName_V3_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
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
    /// Summarizes the flagged non-null fields in ID order.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WMS01_GetStockInformationByArticleName_V3_result(");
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
  public partial class ORD00_SendOrder_V4_args : TBase
  {
    /// <summary>
    /// Backing field for the optional caller-source string at ID 3.
    /// </summary>
    private string _pRequestSource;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// Required nested struct at ID 4, sent under the field name pTORDORDERStruct. Write
    /// dereferences it without a null test, so it must be assigned first.
    /// </summary>
    public TORD_ExternalOrdersStruct_V4 PTORDORDERStruct { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
    }

    /// <summary>
    /// Reads the optional source and the required order struct. A struct without a struct-typed
    /// field 4 is rejected with INVALID_DATA after it has been fully consumed.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pTORDORDERStruct = false;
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
              // A new TORD_ExternalOrdersStruct_V4 is decoded by its own Read and only then marked
              // seen. A failure inside that Read propagates before the flag is set.
              if (field.Type == TType.Struct) { PTORDORDERStruct = new TORD_ExternalOrdersStruct_V4(); PTORDORDERStruct.Read(iprot); isset_pTORDORDERStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked after ReadStructEnd, so trailing fields have already been consumed.
        if (!isset_pTORDORDERStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the source when flagged and non-null, then the order struct unconditionally, then
    /// Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_SendOrder_V4_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        // The order struct is always written, which is why this request cannot be serialized until
        // PTORDORDERStruct is assigned.
        field.Name = "pTORDORDERStruct"; field.Type = TType.Struct; field.ID = 4;
        oprot.WriteFieldBegin(field);
        PTORDORDERStruct.Write(oprot);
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
    /// Formats the arguments. An unassigned order struct appears as &lt;null&gt;.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_SendOrder_V4_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTORDORDERStruct: ").Append(PTORDORDERStruct == null ? "<null>" : PTORDORDERStruct.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_SendOrder_V4_result : TBase
  {
    /// <summary>
    /// The success payload at ID 0 has the same type as the argument struct, so the reply carries a
    /// TORD_ExternalOrdersStruct_V4 back to the caller.
    /// </summary>
    private TORD_ExternalOrdersStruct_V4 _success;
    private EvoException _error;

    /// <summary>
    /// Each setter flags its field without clearing the other.
    /// </summary>
    public TORD_ExternalOrdersStruct_V4 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads an optional order struct at ID 0 and an optional error at ID 1. No field is required.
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
              // A struct-typed field 0 is decoded into a fresh instance; any other type is
              // skipped.
              if (field.Type == TType.Struct) { Success = new TORD_ExternalOrdersStruct_V4(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes the returned order when flagged and non-null, otherwise the error when flagged and
    /// non-null, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_SendOrder_V4_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success wins whenever its flag is on, even if Error was also assigned.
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
    /// Describes the flagged non-null fields through their own ToString.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_SendOrder_V4_result(");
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
