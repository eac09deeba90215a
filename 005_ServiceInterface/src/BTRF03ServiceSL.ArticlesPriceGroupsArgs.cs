/*
 * Holds the Thrift request and reply classes for a set of BTRF03ServiceSL calls. Each call has an
 * _args class with its parameters and a matching _result class that holds either a return value or
 * an EvoException. Every class serializes itself through a TProtocol. Read loops over incoming
 * field headers, dispatches on the field ID and skips unknown or mistyped fields. Write emits the
 * fields that are present in ascending ID order and closes with a stop marker. Strings and
 * optional structs are tracked by a per-class Isset struct that the property setters flip, while
 * long, short and required struct parameters are always written and must be present when reading,
 * or Read throws a TProtocolException with INVALID_DATA.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  [Serializable]
  public partial class EIF00_GetStockStatistics_V0_args : TBase
  {

    /// <summary>
    /// Reads a struct that declares no fields. Whatever arrives, with any ID or type, falls to the
    /// default branch and is skipped, so the loop only consumes bytes up to the stop marker and no
    /// member changes. An empty incoming struct and one full of unexpected fields give exactly the
    /// same outcome.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      // Paired with the decrement in the finally block. The protocol compares this running depth
      // against its recursion limit, so a failure inside the loop still leaves the counter where
      // the caller had it, and nested structs read through the same protocol count against the
      // same limit.
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          // Each iteration reads one field header. The loop has no count and stops only when a
          // header of type Stop arrives; the ID of that stop header is not examined.
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            default:
              // Skip consumes the complete value for the given type, including nested structs and
              // containers. The next ReadFieldBegin therefore starts on a field header again
              // instead of in the middle of an ignored value.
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
    /// Writes an empty struct: the begin marker, the stop marker and the end marker. The call
    /// therefore carries no parameters on the wire, and the Read above accepts exactly this shape.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("EIF00_GetStockStatistics_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Always returns the class name with an empty pair of parentheses,
    /// "EIF00_GetStockStatistics_V0_args()", because there are no members to list.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("EIF00_GetStockStatistics_V0_args(");
      bool __first = true;
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class EIF00_GetStockStatistics_V0_result : TBase
  {
    /// <summary>
    /// Holds the reply to the stock statistics call. _success carries the TEIFStockStatisticsStruct
    /// payload and _error the EvoException. Write sends at most one of them, even if both are
    /// assigned.
    /// </summary>
    private TEIFStockStatisticsStruct _success;
    private EvoException _error;

    /// <summary>
    /// Setting either property raises the matching __isset flag, even when the value is null. Write
    /// consults the flag first and the value second, so the flag alone decides which branch is
    /// taken.
    /// </summary>
    public TEIFStockStatisticsStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    /// <summary>
    /// A public field, so callers can read or reset the flags directly. Clearing __isset.success
    /// after assigning Success hides that value from both Write and ToString without touching
    /// _success.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      /// <summary>
      /// Both flags start false in a new instance, because Isset is a struct of bools with default
      /// values and is never initialized explicitly.
      /// </summary>
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Fills Success from field 0 and Error from field 1, each only when the field is typed Struct.
    /// A new instance is created for every occurrence, so a repeated ID replaces the earlier
    /// object. Neither field is required. A reply holding only the stop marker leaves both members
    /// null with both flags false, and callers tell the cases apart through __isset.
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
              // A field 0 that carries some type other than Struct is skipped instead of being
              // parsed as the payload. Success and its flag then stay untouched.
              if (field.Type == TType.Struct) { Success = new TEIFStockStatisticsStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // The EvoException is decoded as plain data. Read does not throw it, so after Read
              // returns the caller decides what a set Error means.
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
    /// Writes at most one branch. When __isset.success is true, Error is never looked at, even if
    /// Success is null. For example, Success assigned null plus Error assigned gives a struct with
    /// no fields at all. With __isset.success false and Error set, field 1 is written. With both
    /// flags false, only the stop marker goes out.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("EIF00_GetStockStatistics_V0_result");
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
        // Written on every path, so even a result with neither member is a well-formed struct that
        // the Read above accepts.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Lists a member only when its flag is set and its value is non-null. With both present the
    /// text is "EIF00_GetStockStatistics_V0_result(Success: ..., Error: ...)". Unlike Write,
    /// ToString shows Error even when Success is also flagged, so the log text can show a member
    /// that Write would not send.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("EIF00_GetStockStatistics_V0_result(");
      bool __first = true;
      // Both conditions must hold, so a member that was read and later set back to null through
      // its property is left out of the text.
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
  public partial class GetARTTransCollByType_args : TBase
  {
    /// <summary>
    /// Two optional string parameters carried as fields 3 and 4. Incoming fields with IDs 1 or 2,
    /// or any other unlisted ID, go to the default branch and are skipped.
    /// </summary>
    private string _pRequestSource;
    private string _pType;

    /// <summary>
    /// Like every setter in these classes, this one marks the member as set. Assigning null
    /// therefore raises the flag, but Write still leaves the member out because of its separate
    /// null check.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PType { get { return _pType; } set { __isset.pType = true; this._pType = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pType;
    }

    /// <summary>
    /// Accepts the two fields in any order, since each header is dispatched on its ID. A string
    /// field arriving with another type is skipped, leaving its property and flag as they were.
    /// Nothing is required, so an empty struct reads without error and both properties stay null.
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
              // Assigning through the property sets __isset.pRequestSource. A value read here is
              // therefore written out again if the same instance is passed to Write.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PType = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Emits field 3 before field 4, each only when its flag is set and its value is non-null. A
    /// member assigned null is omitted entirely, so the receiver sees it as absent rather than as
    /// an empty value.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetARTTransCollByType_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The same TField variable is reused for every header. Each block assigns name, type and
        // ID before WriteFieldBegin, so nothing carries over from the previous field.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PType != null && __isset.pType) {
          field.Name = "pType"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PType);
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
    /// With PRequestSource = "x" and PType unset, the result is
    /// "GetARTTransCollByType_args(PRequestSource: x)". __first suppresses the ", " separator
    /// before the first listed entry only, so with both set the text reads "(PRequestSource: x,
    /// PType: y)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetARTTransCollByType_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PType != null && __isset.pType) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PType: ").Append(PType);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetARTTransCollByType_result : TBase
  {
    /// <summary>
    /// Holds the reply whose payload is a TARTTRANSStructColl in field 0, with the EvoException in
    /// field 1. It follows the same flag and branch rules as the stock statistics result.
    /// </summary>
    private TARTTRANSStructColl _success;
    private EvoException _error;

    public TARTTRANSStructColl Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Decodes the reply in the same way as the stock statistics result, but builds a
    /// TARTTRANSStructColl for field 0. Any exception from that nested read propagates out of this
    /// Read after the finally block restores the depth counter.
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
              // The new collection is assigned through the property before its own Read runs. If
              // that nested read throws, __isset.success is already true on a partly filled
              // object.
              if (field.Type == TType.Struct) { Success = new TARTTRANSStructColl(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// If a caller assigns both Success and Error, only the collection goes out as field 0. The
    /// exception never reaches the wire, although ToString on the sender still shows it.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetARTTransCollByType_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("GetARTTransCollByType_result(");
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
  public partial class GetImageFromUri_args : TBase
  {
    /// <summary>
    /// Parameters of the image call: PRequestSource as field 3 and PUri as field 4, both optional
    /// strings. The URI text is passed through as given; this class performs no check on its form.
    /// </summary>
    private string _pRequestSource;
    private string _pUri;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PUri { get { return _pUri; } set { __isset.pUri = true; this._pUri = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pUri;
    }

    /// <summary>
    /// Follows the same reading rules as the other two-string argument class: order does not
    /// matter, mistyped fields are skipped and nothing is required. A missing PUri leaves the
    /// property null and __isset.pUri false.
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
              // Only a String-typed field 4 lands in PUri. A field 4 of any other type is consumed
              // by Skip and leaves the previous value and flag unchanged.
              if (field.Type == TType.String) { PUri = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Fields go out in ID order. An unset or null PUri is not written, and because the Read side
    /// does not require it, the receiver accepts the struct and simply sees PUri as null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetImageFromUri_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PUri != null && __isset.pUri) {
          field.Name = "pUri"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PUri);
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
    /// For example, PUri = "a" alone gives "GetImageFromUri_args(PUri: a)". With both set,
    /// PRequestSource comes first because the checks run in field-ID order.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetImageFromUri_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PUri != null && __isset.pUri) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PUri: ").Append(PUri);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetImageFromUri_result : TBase
  {
    /// <summary>
    /// Holds the reply carrying a TImageStruct in field 0 or an EvoException in field 1.
    /// </summary>
    private TImageStruct _success;
    private EvoException _error;

    public TImageStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads the reply. A TImageStruct payload is decoded through its own Read on the same protocol
    /// instance, between this method's increment and decrement of the recursion depth.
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
              if (field.Type == TType.Struct) { Success = new TImageStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes the image payload when __isset.success is set and Success is non-null. It falls to
    /// the Error branch only if success was never flagged.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetImageFromUri_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("GetImageFromUri_result(");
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
  public partial class ART02_RegistrateSearchByVIN_args : TBase
  {
    /// <summary>
    /// Arguments of the VIN registration call. They combine four optional strings in fields 3, 4, 5
    /// and 7 with two required value fields: PRELPointerId as I64 field 6 and PSearchPlatform as
    /// I16 field 8.
    /// </summary>
    private string _pSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;
    private string _pVIN;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCd { get { return _pRELPointerCd; } set { __isset.pRELPointerCd = true; this._pRELPointerCd = value; } }
    /// <summary>
    /// A plain auto-property with no Isset entry. It always holds a value, 0 until assigned, and
    /// Write sends it every time, so an unassigned instance transmits 0.
    /// </summary>
    public long PRELPointerId { get; set; }
    public string PVIN { get { return _pVIN; } set { __isset.pVIN = true; this._pVIN = value; } }
    /// <summary>
    /// Sent as I16, so it holds only -32768 to 32767. Like PRELPointerId, it is required when
    /// reading.
    /// </summary>
    public short PSearchPlatform { get; set; }

    /// <summary>
    /// Tracks only the four strings. Whether the two value fields were present is not stored on the
    /// instance; Read checks it with local variables instead.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
      public bool pVIN;
    }

    /// <summary>
    /// Reads all six fields in any order, then requires that fields 6 and 8 were seen with the
    /// right types. The strings remain optional, so a struct holding only fields 6 and 8 is valid
    /// and leaves every string null.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // These flags are local to this call, so each Read starts from false regardless of values
        // the instance already holds from an earlier assignment or read.
        bool isset_pRELPointerId = false;
        bool isset_pSearchPlatform = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // The flag is raised only for a correctly typed I64. An I32 sent with ID 6 is
              // skipped, the flag stays false, and Read throws after the loop.
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.String) { PVIN = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              // The same rule applies to the I16 field: a value sent as I32 with ID 8 is skipped
              // and counts as missing.
              if (field.Type == TType.I16) { PSearchPlatform = iprot.ReadI16(); isset_pSearchPlatform = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // These checks run only after ReadStructEnd, so the struct has been fully consumed even
        // when a check throws. For example, fields 3, 6 and 7 without field 8 are all assigned,
        // then the second check throws INVALID_DATA, and the finally block still lowers the depth.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pSearchPlatform)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Emits fields in ascending ID order, 3 through 8. Strings depend on their flag and a non-null
    /// value, while fields 6 and 8 are written without any condition.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ART02_RegistrateSearchByVIN_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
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
        // There is no flag to test, so field 6 is sent even when PRELPointerId was never assigned.
        // In that case the receiver reads 0 and its required check passes.
        field.Name = "pRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
        oprot.WriteFieldEnd();
        if (PVIN != null && __isset.pVIN) {
          field.Name = "pVIN"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PVIN);
          oprot.WriteFieldEnd();
        }
        // Written unconditionally for the same reason. As a result, every instance serialized here
        // satisfies both required checks in the Read above.
        field.Name = "pSearchPlatform"; field.Type = TType.I16; field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteI16(PSearchPlatform);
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
    /// With no strings set, the text is "ART02_RegistrateSearchByVIN_args(PRELPointerId: 0,
    /// PSearchPlatform: 0)". The two value fields are always listed.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ART02_RegistrateSearchByVIN_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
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
      // Because this entry is always appended, __first is false from here on, and every later
      // entry, PVIN included, gets a leading separator.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      if (PVIN != null && __isset.pVIN) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PVIN: ").Append(PVIN);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSearchPlatform: ").Append(PSearchPlatform);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ART02_RegistrateSearchByVIN_result : TBase
  {
    /// <summary>
    /// Holds the reply returning a TGLBReturnStruct in field 0 or an EvoException in field 1.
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
    /// Decodes the reply. Neither member is required, so callers check __isset.success and
    /// __isset.error to learn which one the sender filled, if any.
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
    /// Success takes precedence: the Error branch runs only when __isset.success is false.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ART02_RegistrateSearchByVIN_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("ART02_RegistrateSearchByVIN_result(");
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
  public partial class ART02_GetARTArticCollObsByNameFromRepository_args : TBase
  {
    /// <summary>
    /// Arguments with optional strings PRequestSource (field 3) and PSearchName (field 5) on either
    /// side of the required I16 PLimit (field 4).
    /// </summary>
    private string _pRequestSource;
    private string _pSearchName;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// A short, so on the wire it is an I16 with range -32768 to 32767. No flag tracks it; it is
    /// always written and required on read.
    /// </summary>
    public short PLimit { get; set; }
    public string PSearchName { get { return _pSearchName; } set { __isset.pSearchName = true; this._pSearchName = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pSearchName;
    }

    /// <summary>
    /// Reads the three fields in any order. A missing or mistyped field 4 makes Read throw
    /// INVALID_DATA once the stop marker is reached, whereas missing strings are tolerated.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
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
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              // Only an I16 header sets isset_pLimit. A limit sent as I32 is skipped, and Read
              // then throws.
              if (field.Type == TType.I16) { PLimit = iprot.ReadI16(); isset_pLimit = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PSearchName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // This is the only required check in this class. It runs after ReadStructEnd, so a missing
        // PLimit is reported only once the whole struct has been consumed.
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
        var struc = new TStruct("ART02_GetARTArticCollObsByNameFromRepository_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        // PLimit sits between the two optional strings because fields go out in ID order. It is
        // written even when never assigned, sending 0.
        field.Name = "pLimit"; field.Type = TType.I16; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI16(PLimit);
        oprot.WriteFieldEnd();
        if (PSearchName != null && __isset.pSearchName) {
          field.Name = "pSearchName"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSearchName);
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
    /// For example, PLimit = 10 and PSearchName = "abc" give
    /// "ART02_GetARTArticCollObsByNameFromRepository_args(PLimit: 10, PSearchName: abc)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ART02_GetARTArticCollObsByNameFromRepository_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      // PLimit is always appended. The separator before it appears only if PRequestSource was
      // listed first.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PLimit: ").Append(PLimit);
      if (PSearchName != null && __isset.pSearchName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSearchName: ").Append(PSearchName);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ART02_GetARTArticCollObsByNameFromRepository_result : TBase
  {
    /// <summary>
    /// Holds the reply whose payload is a TARTARTICStructColl in field 0, alongside the
    /// EvoException in field 1.
    /// </summary>
    private TARTARTICStructColl _success;
    private EvoException _error;

    public TARTARTICStructColl Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Field 0 is built as a TARTARTICStructColl and filled by its own Read. Any other type under
    /// ID 0 is skipped, and Success stays null.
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
              if (field.Type == TType.Struct) { Success = new TARTARTICStructColl(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes at most one branch, chosen by the flags before the values, and always finishes with
    /// the stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ART02_GetARTArticCollObsByNameFromRepository_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("ART02_GetARTArticCollObsByNameFromRepository_result(");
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
  public partial class INV00_GetINVPriceGroupByRelAndCat_args : TBase
  {
    /// <summary>
    /// Three optional strings in fields 3 to 5, followed by two required I64 values: PRELPointerId
    /// (field 6) and PTBL_ARTCATEG_ID (field 7).
    /// </summary>
    private string _pSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCd { get { return _pRELPointerCd; } set { __isset.pRELPointerCd = true; this._pRELPointerCd = value; } }
    /// <summary>
    /// Both long properties are plain auto-properties. They default to 0, have no Isset entry and
    /// are always written.
    /// </summary>
    public long PRELPointerId { get; set; }
    public long PTBL_ARTCATEG_ID { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
    }

    /// <summary>
    /// Reads the fields in any order, then requires fields 6 and 7, each typed I64. The first
    /// failing check throws. Both checks use the same INVALID_DATA code and no message, so the
    /// exception alone does not say which field was missing.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pRELPointerId = false;
        bool isset_pTBL_ARTCATEG_ID = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // Field 7 must arrive as I64. A value of any other type is skipped and then treated
              // as missing by the check after the loop.
              if (field.Type == TType.I64) { PTBL_ARTCATEG_ID = iprot.ReadI64(); isset_pTBL_ARTCATEG_ID = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTBL_ARTCATEG_ID)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the strings that are set and non-null, then fields 6 and 7 unconditionally. Every
    /// serialized instance therefore satisfies the two required checks in Read.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_GetINVPriceGroupByRelAndCat_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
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
        field.Name = "pTBL_ARTCATEG_ID"; field.Type = TType.I64; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PTBL_ARTCATEG_ID);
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
    /// With nothing assigned, the result is "INV00_GetINVPriceGroupByRelAndCat_args(PRELPointerId:
    /// 0, PTBL_ARTCATEG_ID: 0)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_GetINVPriceGroupByRelAndCat_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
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
      __sb.Append("PTBL_ARTCATEG_ID: ").Append(PTBL_ARTCATEG_ID);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class INV00_GetINVPriceGroupByRelAndCat_result : TBase
  {
    /// <summary>
    /// Holds the reply returning a TINVRELCPStruct in field 0 or an EvoException in field 1.
    /// </summary>
    private TINVRELCPStruct _success;
    private EvoException _error;

    public TINVRELCPStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Decodes field 0 into a new TINVRELCPStruct only when it is typed Struct. Because the
    /// property assignment sets the flag before the nested Read runs, a nested read that throws
    /// leaves __isset.success true on a partly filled object.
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
              if (field.Type == TType.Struct) { Success = new TINVRELCPStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Field 1 is reached only through the else branch. An EvoException is therefore transmitted
    /// only when no success value has been flagged.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_GetINVPriceGroupByRelAndCat_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_GetINVPriceGroupByRelAndCat_result(");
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
  public partial class INV00_GetCustomerCurrencyByRELUid_V0_args : TBase
  {
    /// <summary>
    /// A single optional string parameter in field 3; the call sends nothing else.
    /// </summary>
    private string _pRequestSource;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
    }

    /// <summary>
    /// Reads PRequestSource if it arrives as a string and skips everything else. An empty struct is
    /// valid and leaves the property null.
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
    /// Writes field 3 only when it is set and non-null. Any non-null string, whatever its length,
    /// is written.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_GetCustomerCurrencyByRELUid_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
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

    /// <summary>
    /// Lists PRequestSource when it is set and non-null; otherwise the result is the class name
    /// followed by "()".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_GetCustomerCurrencyByRELUid_V0_args(");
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
  public partial class INV00_GetCustomerCurrencyByRELUid_V0_result : TBase
  {
    /// <summary>
    /// Unlike the other results, the success value here is a plain string, carried as a String
    /// field with ID 0.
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
            // Field 0 must be typed String. A struct or any other type under ID 0 is skipped, and
            // Success stays null.
            case 0:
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
        var struc = new TStruct("INV00_GetCustomerCurrencyByRELUid_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Writes the string as field 0 when it is flagged and non-null. A flagged null writes
        // nothing and also suppresses Error, because the else branch is not reached.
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
      var __sb = new StringBuilder("INV00_GetCustomerCurrencyByRELUid_V0_result(");
      bool __first = true;
      // The string is appended as is, without quotes or escaping.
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
  public partial class INV00_AssignRelationToPriceGroup_V1_args : TBase
  {
    /// <summary>
    /// Six parameters: optional strings in fields 3, 4, 5 and 8, and required I64 values
    /// PRELPointerId (field 6) and PCategoryId (field 7). The last optional string follows the
    /// required ones in ID order.
    /// </summary>
    private string _pSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;
    private string _pCountryCode;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PRELPointerTable { get { return _pRELPointerTable; } set { __isset.pRELPointerTable = true; this._pRELPointerTable = value; } }
    public string PRELPointerCd { get { return _pRELPointerCd; } set { __isset.pRELPointerCd = true; this._pRELPointerCd = value; } }
    /// <summary>
    /// Defaults to 0 until assigned. These two values cannot be marked absent, since Write always
    /// sends them.
    /// </summary>
    public long PRELPointerId { get; set; }
    public long PCategoryId { get; set; }
    public string PCountryCode { get { return _pCountryCode; } set { __isset.pCountryCode = true; this._pCountryCode = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
      public bool pCountryCode;
    }

    /// <summary>
    /// Reads fields 3 to 8 in any order and afterwards requires 6 and 7. PCountryCode in field 8 is
    /// optional, so a struct without it is accepted with PCountryCode null.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pRELPointerId = false;
        bool isset_pCategoryId = false;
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
              if (field.Type == TType.String) { PRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { PRELPointerId = iprot.ReadI64(); isset_pRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.I64) { PCategoryId = iprot.ReadI64(); isset_pCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PCountryCode = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Both checks follow ReadStructEnd, so even a failing read has consumed the whole struct,
        // including any PCountryCode that came after the required fields.
        if (!isset_pRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Fields 6 and 7 are written unconditionally between the optional strings. PCountryCode, at ID
    /// 8, goes last and only when it is flagged and non-null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_AssignRelationToPriceGroup_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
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
        field.Name = "pCategoryId"; field.Type = TType.I64; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCategoryId);
        oprot.WriteFieldEnd();
        if (PCountryCode != null && __isset.pCountryCode) {
          field.Name = "pCountryCode"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCountryCode);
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
    /// For example, PRELPointerId = 5, PCategoryId = 9, PCountryCode = "X" and no other strings
    /// give "INV00_AssignRelationToPriceGroup_V1_args(PRELPointerId: 5, PCategoryId: 9,
    /// PCountryCode: X)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_AssignRelationToPriceGroup_V1_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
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
      __sb.Append("PCategoryId: ").Append(PCategoryId);
      if (PCountryCode != null && __isset.pCountryCode) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCountryCode: ").Append(PCountryCode);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class INV00_AssignRelationToPriceGroup_V1_result : TBase
  {
    /// <summary>
    /// Holds the reply returning a TGLBReturnStruct in field 0 or an EvoException in field 1, the
    /// same payload type as the VIN registration result.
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
    /// Neither member is required. A struct carrying both fields is read into both properties, even
    /// though Write in this class only ever sends one of them.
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
        var struc = new TStruct("INV00_AssignRelationToPriceGroup_V1_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_AssignRelationToPriceGroup_V1_result(");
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
  public partial class CalculateArticlePricesFromListOfArticles_V1_args : TBase
  {
    /// <summary>
    /// Pricing arguments: optional strings in fields 3, 4, 5 and 9, required I64 values in fields
    /// 6, 7 and 8, and a required nested TBINVPricingGroupInfoSLTCollStruct_V1 in field 10.
    /// </summary>
    private string _pSource;
    private string _pCustRELPointerTable;
    private string _pCustRELPointerCd;
    private string _pCurrency;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PCustRELPointerTable { get { return _pCustRELPointerTable; } set { __isset.pCustRELPointerTable = true; this._pCustRELPointerTable = value; } }
    public string PCustRELPointerCd { get { return _pCustRELPointerCd; } set { __isset.pCustRELPointerCd = true; this._pCustRELPointerCd = value; } }
    public long PCustRELPointerId { get; set; }
    public long PArticleCategoryId { get; set; }
    public long PSalesCategoryId { get; set; }
    public string PCurrency { get { return _pCurrency; } set { __isset.pCurrency = true; this._pCurrency = value; } }
    /// <summary>
    /// A required struct member without an Isset entry. Write calls its Write method directly, so
    /// callers assign a non-null instance before the arguments are written.
    /// </summary>
    public TBINVPricingGroupInfoSLTCollStruct_V1 PTBINVPricingGroupInfoSLTColl_V1 { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pCustRELPointerTable;
      public bool pCustRELPointerCd;
      public bool pCurrency;
    }

    /// <summary>
    /// Reads all eight fields in any order, then requires four of them: the three I64 values and
    /// the nested collection. The optional strings may be absent.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // One local flag per required field. They are checked in field-ID order after the loop,
        // and the first missing one throws.
        bool isset_pCustRELPointerId = false;
        bool isset_pArticleCategoryId = false;
        bool isset_pSalesCategoryId = false;
        bool isset_pTBINVPricingGroupInfoSLTColl_V1 = false;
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
              if (field.Type == TType.String) { PCustRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PCustRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { PCustRELPointerId = iprot.ReadI64(); isset_pCustRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.I64) { PArticleCategoryId = iprot.ReadI64(); isset_pArticleCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.I64) { PSalesCategoryId = iprot.ReadI64(); isset_pSalesCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              if (field.Type == TType.String) { PCurrency = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 10:
              // The collection struct is created fresh and filled by its own Read before the local
              // flag is raised. If that nested read throws, the flag never becomes true and the
              // exception leaves this Read directly.
              if (field.Type == TType.Struct) { PTBINVPricingGroupInfoSLTColl_V1 = new TBINVPricingGroupInfoSLTCollStruct_V1(); PTBINVPricingGroupInfoSLTColl_V1.Read(iprot); isset_pTBINVPricingGroupInfoSLTColl_V1 = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // The checks run in the order 6, 7, 8, then 10. A struct lacking only field 10 passes the
        // first three checks and throws at the last.
        if (!isset_pCustRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pArticleCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pSalesCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTBINVPricingGroupInfoSLTColl_V1)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes strings 3 to 5, then the three I64 values, then PCurrency at 9 if it is set, and
    /// finally the nested collection at 10 with no null check.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("CalculateArticlePricesFromListOfArticles_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PCustRELPointerTable != null && __isset.pCustRELPointerTable) {
          field.Name = "pCustRELPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PCustRELPointerCd != null && __isset.pCustRELPointerCd) {
          field.Name = "pCustRELPointerCd"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustRELPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pCustRELPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCustRELPointerId);
        oprot.WriteFieldEnd();
        field.Name = "pArticleCategoryId"; field.Type = TType.I64; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PArticleCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pSalesCategoryId"; field.Type = TType.I64; field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PSalesCategoryId);
        oprot.WriteFieldEnd();
        // PCurrency sits at ID 9, between the required values and the collection. It is therefore
        // checked and written after field 8 but before field 10.
        if (PCurrency != null && __isset.pCurrency) {
          field.Name = "pCurrency"; field.Type = TType.String; field.ID = 9;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCurrency);
          oprot.WriteFieldEnd();
        }
        // Field 10 is typed Struct on the wire, which matches the type check in Read; Read skips
        // any other type under this ID.
        field.Name = "pTBINVPricingGroupInfoSLTColl_V1"; field.Type = TType.Struct; field.ID = 10;
        oprot.WriteFieldBegin(field);
        PTBINVPricingGroupInfoSLTColl_V1.Write(oprot);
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
    /// The required values are always listed. ToString tolerates an unassigned collection by
    /// printing "&lt;null&gt;" in its place.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("CalculateArticlePricesFromListOfArticles_V1_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PCustRELPointerTable != null && __isset.pCustRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustRELPointerTable: ").Append(PCustRELPointerTable);
      }
      if (PCustRELPointerCd != null && __isset.pCustRELPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustRELPointerCd: ").Append(PCustRELPointerCd);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PCustRELPointerId: ").Append(PCustRELPointerId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PArticleCategoryId: ").Append(PArticleCategoryId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSalesCategoryId: ").Append(PSalesCategoryId);
      if (PCurrency != null && __isset.pCurrency) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCurrency: ").Append(PCurrency);
      }
      if(!__first) { __sb.Append(", "); }
      __first = false;
      // The collection is listed last and is always present in the text, whether or not it has
      // been assigned.
      __sb.Append("PTBINVPricingGroupInfoSLTColl_V1: ").Append(PTBINVPricingGroupInfoSLTColl_V1 == null ? "<null>" : PTBINVPricingGroupInfoSLTColl_V1.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class CalculateArticlePricesFromListOfArticles_V1_result : TBase
  {
    /// <summary>
    /// Holds the reply whose success payload has the same type as the collection sent in field 10
    /// of the arguments, TBINVPricingGroupInfoSLTCollStruct_V1.
    /// </summary>
    private TBINVPricingGroupInfoSLTCollStruct_V1 _success;
    private EvoException _error;

    public TBINVPricingGroupInfoSLTCollStruct_V1 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Decodes field 0 into a newly created collection struct and field 1 into an EvoException. The
    /// returned collection is a separate object from the one passed in the arguments.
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
              if (field.Type == TType.Struct) { Success = new TBINVPricingGroupInfoSLTCollStruct_V1(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("CalculateArticlePricesFromListOfArticles_V1_result");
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

    public override string ToString()
    {
      var __sb = new StringBuilder("CalculateArticlePricesFromListOfArticles_V1_result(");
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
  public partial class GetAlternativePriceCollByOriginalArticleName_V3_args : TBase
  {
    /// <summary>
    /// Ten parameters: optional strings in fields 3 to 6 and 10 to 12, and required I64 values
    /// PCustRELPointerId, PArticleCategoryId and PSalesCategory in fields 7, 8 and 9.
    /// </summary>
    private string _pSource;
    private string _pArticleName;
    /// <summary>
    /// Field IDs belong to each class, not to a name. Here PCustRELPointerTable is field 5, while
    /// in the list-pricing arguments it is field 4, so copying a field block between classes
    /// changes what goes on the wire.
    /// </summary>
    private string _pCustRELPointerTable;
    private string _pCustRELPointerCd;
    private string _pCurrency;
    private string _pCountry;
    private string _pLanguage;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PArticleName { get { return _pArticleName; } set { __isset.pArticleName = true; this._pArticleName = value; } }
    public string PCustRELPointerTable { get { return _pCustRELPointerTable; } set { __isset.pCustRELPointerTable = true; this._pCustRELPointerTable = value; } }
    public string PCustRELPointerCd { get { return _pCustRELPointerCd; } set { __isset.pCustRELPointerCd = true; this._pCustRELPointerCd = value; } }
    /// <summary>
    /// Required and always written; defaults to 0 when not assigned.
    /// </summary>
    public long PCustRELPointerId { get; set; }
    public long PArticleCategoryId { get; set; }
    public long PSalesCategory { get; set; }
    public string PCurrency { get { return _pCurrency; } set { __isset.pCurrency = true; this._pCurrency = value; } }
    public string PCountry { get { return _pCountry; } set { __isset.pCountry = true; this._pCountry = value; } }
    public string PLanguage { get { return _pLanguage; } set { __isset.pLanguage = true; this._pLanguage = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pArticleName;
      public bool pCustRELPointerTable;
      public bool pCustRELPointerCd;
      public bool pCurrency;
      public bool pCountry;
      public bool pLanguage;
    }

    /// <summary>
    /// Reads fields 3 to 12 in any order. The three I64 fields must be present with the right type,
    /// while the seven strings are optional and stay null if missing.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // One local flag per required field, all false at the start of each call.
        bool isset_pCustRELPointerId = false;
        bool isset_pArticleCategoryId = false;
        bool isset_pSalesCategory = false;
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
              if (field.Type == TType.String) { PCustRELPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.String) { PCustRELPointerCd = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.I64) { PCustRELPointerId = iprot.ReadI64(); isset_pCustRELPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.I64) { PArticleCategoryId = iprot.ReadI64(); isset_pArticleCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              if (field.Type == TType.I64) { PSalesCategory = iprot.ReadI64(); isset_pSalesCategory = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 10:
              if (field.Type == TType.String) { PCurrency = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 11:
              if (field.Type == TType.String) { PCountry = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 12:
              if (field.Type == TType.String) { PLanguage = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // The checks run in ID order: 7, 8, 9. All throw the same INVALID_DATA code, so the
        // exception alone does not identify the missing field.
        if (!isset_pCustRELPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pArticleCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pSalesCategory)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes fields strictly in ascending ID order, 3 through 12. The three I64 values in the
    /// middle are sent unconditionally, and each string is sent only when it is flagged and
    /// non-null.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetAlternativePriceCollByOriginalArticleName_V3_args");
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
        if (PCustRELPointerTable != null && __isset.pCustRELPointerTable) {
          field.Name = "pCustRELPointerTable"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PCustRELPointerCd != null && __isset.pCustRELPointerCd) {
          field.Name = "pCustRELPointerCd"; field.Type = TType.String; field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCustRELPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "pCustRELPointerId"; field.Type = TType.I64; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PCustRELPointerId);
        oprot.WriteFieldEnd();
        field.Name = "pArticleCategoryId"; field.Type = TType.I64; field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PArticleCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pSalesCategory"; field.Type = TType.I64; field.ID = 9;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PSalesCategory);
        oprot.WriteFieldEnd();
        // The three trailing strings in fields 10 to 12 are each written only when flagged and
        // non-null. Leaving any of them out is accepted by Read.
        if (PCurrency != null && __isset.pCurrency) {
          field.Name = "pCurrency"; field.Type = TType.String; field.ID = 10;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCurrency);
          oprot.WriteFieldEnd();
        }
        if (PCountry != null && __isset.pCountry) {
          field.Name = "pCountry"; field.Type = TType.String; field.ID = 11;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCountry);
          oprot.WriteFieldEnd();
        }
        if (PLanguage != null && __isset.pLanguage) {
          field.Name = "pLanguage"; field.Type = TType.String; field.ID = 12;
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

    /// <summary>
    /// For example, with only PArticleName = "A" set, the result is
    /// "GetAlternativePriceCollByOriginalArticleName_V3_args(PArticleName: A, PCustRELPointerId: 0,
    /// PArticleCategoryId: 0, PSalesCategory: 0)".
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetAlternativePriceCollByOriginalArticleName_V3_args(");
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
      if (PCustRELPointerTable != null && __isset.pCustRELPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustRELPointerTable: ").Append(PCustRELPointerTable);
      }
      if (PCustRELPointerCd != null && __isset.pCustRELPointerCd) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCustRELPointerCd: ").Append(PCustRELPointerCd);
      }
      // The required values are always printed, so __first is already false when the trailing
      // strings are reached, and each of them gets a leading separator.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PCustRELPointerId: ").Append(PCustRELPointerId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PArticleCategoryId: ").Append(PArticleCategoryId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSalesCategory: ").Append(PSalesCategory);
      if (PCurrency != null && __isset.pCurrency) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCurrency: ").Append(PCurrency);
      }
      if (PCountry != null && __isset.pCountry) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCountry: ").Append(PCountry);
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
  public partial class GetAlternativePriceCollByOriginalArticleName_V3_result : TBase
  {
    /// <summary>
    /// Holds the reply whose payload is a TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 in
    /// field 0, with the EvoException in field 1.
    /// </summary>
    private TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 _success;
    private EvoException _error;

    public TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Builds the payload struct for field 0 only when the field is typed Struct. A duplicate field
    /// 0 replaces the earlier object, and unknown IDs are skipped.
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
              if (field.Type == TType.Struct) { Success = new TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Follows the same precedence as every result here, Success before Error, and writes a stop
    /// marker on every path.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetAlternativePriceCollByOriginalArticleName_V3_result");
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
    /// Lists whichever members are flagged and non-null. A result read from a reply that carried
    /// both fields therefore shows both.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetAlternativePriceCollByOriginalArticleName_V3_result(");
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
