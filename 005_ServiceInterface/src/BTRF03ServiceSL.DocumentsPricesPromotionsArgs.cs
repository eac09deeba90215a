/*
 * Serializes the request and reply payloads of ten BTRF03ServiceSL remote calls over Thrift, with
 * one _args class and one _result class per call. A caller fills an _args object and calls Write.
 * The receiving side calls Read on a fresh instance, which walks the fields by numeric ID until
 * the Stop marker, skips unknown or mistyped fields, and throws TProtocolException INVALID_DATA
 * when a required field never arrived. The reply travels back the same way in a _result object
 * that carries either Success on field 0 or an EvoException Error on field 1. Every string
 * argument and both result slots record assignment in a nested Isset struct that their property
 * setters flip, while the required values are plain auto-properties checked only by local flags
 * inside Read. Every Read and Write brackets its work with the protocol's recursion-depth counter
 * and restores it in a finally block.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  [Serializable]
  public partial class ORD00_SendOrder_V5_args : TBase
  {
    /// <summary>
    /// Arguments for ORD00_SendOrder_V5: an optional request-source string on field 3 and a
    /// required order struct on field 4. The order struct is the only value Read insists on.
    /// </summary>
    private string _pRequestSource;

    /// <summary>
    /// The setter marks __isset.pRequestSource even when the assigned value is null. Write and
    /// ToString also test for null, so assigning null has the same wire effect as never assigning.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// Required. Read throws if field 4 never arrives, and Write calls its Write method without a
    /// null test, so it has to be assigned before serializing.
    /// </summary>
    public TORD_ExternalOrdersStruct_V4 PTORDORDERStruct { get; set; }

    /// <summary>
    /// Public and mutable, so a caller can clear a flag to keep an optional string off the wire on
    /// the next Write without changing the stored value.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
    }

    /// <summary>
    /// Rebuilds this object from iprot, accepting fields in any order. Each field's wire type is
    /// compared with the expected one; on a mismatch the value is skipped rather than misread, and
    /// the property keeps whatever it held before.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      // Paired with DecrementRecursionDepth in the finally block, so nested struct reads (the
      // order struct's own Read) are counted one level deeper than this one.
      iprot.IncrementRecursionDepth();
      try
      {
        // A local flag rather than an __isset entry, because field 4 is required. It becomes true
        // only when field 4 arrives with type Struct and its nested Read returns.
        bool isset_pTORDORDERStruct = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          // Stop ends this struct's field list. It is the only way out of the loop other than an
          // exception.
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            // Field IDs start at 3 and are what the peer matches on. The names written in Write
            // are descriptive only, so renumbering a case breaks compatibility with existing
            // peers.
            case 3:
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              // A new instance is allocated before reading, so values left from an earlier Read on
              // the same object never merge into the new order.
              if (field.Type == TType.Struct) { PTORDORDERStruct = new TORD_ExternalOrdersStruct_V4(); PTORDORDERStruct.Read(iprot); isset_pTORDORDERStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            // Unknown IDs are skipped whole, including any nested containers, so a peer that sends
            // extra fields does not break this reader.
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked only after ReadStructEnd, so the whole struct is consumed before the error is
        // raised. For example, a message carrying only field 3 sets PRequestSource and then throws
        // INVALID_DATA.
        if (!isset_pTORDORDERStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        // Runs on success and on any exception, which keeps the protocol's depth count balanced
        // for whatever the caller reads next.
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes fields in ascending ID order: the optional string first, then the required order
    /// struct, then the Stop marker that Read on the other side waits for.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_SendOrder_V5_args");
        oprot.WriteStructBegin(struc);
        // A single TField is reused for every field by overwriting Name, Type and ID before each
        // WriteFieldBegin.
        var field = new TField();
        // Two conditions must hold: the setter must have been used, and the value must be
        // non-null. Failing either one leaves field 3 out of the message entirely.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        // Written unconditionally, because the receiver's Read rejects a message without field 4.
        field.Name = "pTORDORDERStruct"; field.Type = TType.Struct; field.ID = 4;
        oprot.WriteFieldBegin(field);
        PTORDORDERStruct.Write(oprot);
        oprot.WriteFieldEnd();
        // Terminates the field list. The reader's loop only exits on this marker.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a one-line description for logs. Optional strings appear only when set and non-null,
    /// while the required struct always appears, as &lt;null&gt; when unassigned.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_SendOrder_V5_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      // A comma is needed only when PRequestSource was printed. With it set to web the text reads
      // ORD00_SendOrder_V5_args(PRequestSource: web, PTORDORDERStruct: ...); without it the list
      // starts directly at PTORDORDERStruct.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTORDORDERStruct: ").Append(PTORDORDERStruct == null ? "<null>" : PTORDORDERStruct.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_SendOrder_V5_result : TBase
  {
    /// <summary>
    /// Reply for ORD00_SendOrder_V5. Field 0 carries the order struct returned on success and field
    /// 1 an EvoException; both are optional on the wire.
    /// </summary>
    private TORD_ExternalOrdersStruct_V4 _success;
    private EvoException _error;

    /// <summary>
    /// Assigning through the property flips __isset.success. Write decides what to send from that
    /// flag, not from whether the value is null.
    /// </summary>
    public TORD_ExternalOrdersStruct_V4 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    /// <summary>
    /// Both flags start false. The server side sets exactly one of them before Write; the client
    /// side learns which was sent from the flags Read sets.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Read enforces neither field. A reply that holds only a Stop marker yields an object with
    /// both values null and both flags false, so the caller has to check which one is present.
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
              // The setter runs before the nested Read, so __isset.success is already true even if
              // reading the struct then throws.
              if (field.Type == TType.Struct) { Success = new TORD_ExternalOrdersStruct_V4(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 1:
              // An EvoException on field 1 is read like any other struct. Turning it into a thrown
              // exception is left to the caller of Read.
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
        var struc = new TStruct("ORD00_SendOrder_V5_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success takes precedence. When both flags are set only Success is written and Error is
        // dropped. When __isset.success is true but Success is null nothing is written at all,
        // because the Error branch is never reached.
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
        // A result with no flag set still produces a well-formed empty struct, which Read on the
        // other side accepts.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Unlike Write, this lists both Success and Error when both are set and non-null, so the text
    /// can show more than the wire would carry.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_SendOrder_V5_result(");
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
  public partial class GetDocsByPointerAndPeriod_args : TBase
  {
    /// <summary>
    /// Arguments for GetDocsByPointerAndPeriod. There are three optional strings on IDs 3 to 5 and
    /// three required numbers: a long id on 6 and two doubles on 7 and 8.
    /// </summary>
    private string _pRequestSource;
    private string _pPointerTable;
    private string _pPointerCD;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PPointerTable { get { return _pPointerTable; } set { __isset.pPointerTable = true; this._pPointerTable = value; } }
    public string PPointerCD { get { return _pPointerCD; } set { __isset.pPointerCD = true; this._pPointerCD = value; } }
    /// <summary>
    /// Required value types have no isset flag. An unassigned one holds 0 and Write still sends it,
    /// so the receiver cannot tell 0 from never set.
    /// </summary>
    public long PPointerId { get; set; }
    /// <summary>
    /// The period bounds travel as raw doubles. This class performs no conversion, and it does not
    /// check that PBeginDate is not later than PEndDate.
    /// </summary>
    public double PBeginDate { get; set; }
    public double PEndDate { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pPointerTable;
      public bool pPointerCD;
    }

    /// <summary>
    /// Same field loop as the other argument readers, but three numeric fields are mandatory and
    /// are tracked separately from the optional strings.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // One local flag per required numeric field. A field arriving with the wrong type, for
        // example pPointerId sent as I32, is skipped and leaves its flag false, so Read then
        // throws.
        bool isset_pPointerId = false;
        bool isset_pBeginDate = false;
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
              if (field.Type == TType.String) { PPointerTable = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PPointerCD = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // Only an I64 wire type is accepted for the id. Its value is stored first and
              // flagged afterwards, so a failing ReadI64 leaves the flag false.
              if (field.Type == TType.I64) { PPointerId = iprot.ReadI64(); isset_pPointerId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.Double) { PBeginDate = iprot.ReadDouble(); isset_pBeginDate = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.Double) { PEndDate = iprot.ReadDouble(); isset_pEndDate = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // All three must have arrived. The checks run after the whole struct is consumed, so the
        // stream is already positioned past it when the exception is thrown.
        if (!isset_pPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pBeginDate)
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
    /// Sends the optional strings that are both assigned and non-null, then the three numbers
    /// unconditionally, all in ascending ID order.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetDocsByPointerAndPeriod_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Each optional string gets the same two-part test. A null assigned through the setter is
        // treated as absent.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PPointerTable != null && __isset.pPointerTable) {
          field.Name = "pPointerTable"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PPointerCD != null && __isset.pPointerCD) {
          field.Name = "pPointerCD"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPointerCD);
          oprot.WriteFieldEnd();
        }
        // The numbers are written whether or not they were ever assigned. An untouched instance
        // therefore sends PPointerId 0 and both dates as 0.0, and Read accepts that.
        field.Name = "pPointerId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PPointerId);
        oprot.WriteFieldEnd();
        field.Name = "pBeginDate"; field.Type = TType.Double; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteDouble(PBeginDate);
        oprot.WriteFieldEnd();
        field.Name = "pEndDate"; field.Type = TType.Double; field.ID = 8;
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
    /// With no strings set and PPointerId 42, PBeginDate 1.5 and PEndDate 2.5, the text is
    /// GetDocsByPointerAndPeriod_args(PPointerId: 42, PBeginDate: 1.5, PEndDate: 2.5). The doubles
    /// are formatted by StringBuilder.Append using the current culture.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetDocsByPointerAndPeriod_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PPointerTable != null && __isset.pPointerTable) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPointerTable: ").Append(PPointerTable);
      }
      if (PPointerCD != null && __isset.pPointerCD) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPointerCD: ").Append(PPointerCD);
      }
      // This guard adds a comma only when at least one optional string came before. Otherwise
      // PPointerId opens the list.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PPointerId: ").Append(PPointerId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PBeginDate: ").Append(PBeginDate);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PEndDate: ").Append(PEndDate);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetDocsByPointerAndPeriod_result : TBase
  {
    /// <summary>
    /// Reply for GetDocsByPointerAndPeriod. Field 0 holds a TRELDOCARCollStruct on success and
    /// field 1 an EvoException.
    /// </summary>
    private TRELDOCARCollStruct _success;
    private EvoException _error;

    /// <summary>
    /// Setting Success, even to null, marks it as the branch Write will take.
    /// </summary>
    public TRELDOCARCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// A Success field whose type is not Struct is skipped and leaves Success unassigned, so a
    /// mistyped reply reads as having neither result nor error.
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
              // A fresh collection object receives the nested fields. The setter has already
              // flipped __isset.success by the time its Read starts.
              if (field.Type == TType.Struct) { Success = new TRELDOCARCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("GetDocsByPointerAndPeriod_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Exactly one branch is tried. The success flag wins over the error flag, and a flagged
        // but null value writes no field rather than falling back to Error.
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
        // Only the Stop marker is guaranteed. A reply object with neither flag set serializes to
        // an empty struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Prints whichever of Success and Error is both flagged and non-null. With neither, the text
    /// is GetDocsByPointerAndPeriod_result().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetDocsByPointerAndPeriod_result(");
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
  public partial class GetDocumentByDocGUID_args : TBase
  {
    /// <summary>
    /// Both arguments of GetDocumentByDocGUID are optional strings, so Read accepts an empty struct
    /// and leaves both properties null.
    /// </summary>
    private string _pRequestSource;
    private string _pDocGUID;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    /// <summary>
    /// The document identifier is carried as an opaque string. No format check happens here, and an
    /// empty string is sent as-is because only null is filtered out.
    /// </summary>
    public string PDocGUID { get { return _pDocGUID; } set { __isset.pDocGUID = true; this._pDocGUID = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pDocGUID;
    }

    /// <summary>
    /// Has no required fields, so there are no local flags and no post-loop checks. Any combination
    /// of fields 3 and 4, including none, reads without error.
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
              if (field.Type == TType.String) { PDocGUID = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes only the strings that were assigned and non-null. An instance that was never touched
    /// writes just the Stop marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetDocumentByDocGUID_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PDocGUID != null && __isset.pDocGUID) {
          field.Name = "pDocGUID"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PDocGUID);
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
    /// With nothing set the output is GetDocumentByDocGUID_args(). With only PDocGUID set to x it
    /// is GetDocumentByDocGUID_args(PDocGUID: x).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetDocumentByDocGUID_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PDocGUID != null && __isset.pDocGUID) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PDocGUID: ").Append(PDocGUID);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetDocumentByDocGUID_result : TBase
  {
    /// <summary>
    /// Reply for GetDocumentByDocGUID. Field 0 is a TRELDOCARStructExt, a different type from the
    /// collection returned by GetDocsByPointerAndPeriod.
    /// </summary>
    private TRELDOCARStructExt _success;
    private EvoException _error;

    public TRELDOCARStructExt Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Tolerates a reply with neither field. After Read, __isset.success and __isset.error tell the
    /// caller which one arrived.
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
              if (field.Type == TType.Struct) { Success = new TRELDOCARStructExt(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// If the server flagged both fields, only the TRELDOCARStructExt is serialized and the
    /// EvoException is lost on the wire.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetDocumentByDocGUID_result");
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
    /// Shows both values when both are present, even though Write would send only Success.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetDocumentByDocGUID_result(");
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
  public partial class INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args : TBase
  {
    /// <summary>
    /// Arguments for INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2. Four optional
    /// strings (IDs 3, 6, 9 and 10) are interleaved with five required values (IDs 4, 5, 7, 8 and
    /// the article list on 11).
    /// </summary>
    private string _pSource;
    private string _pCurrency;
    private string _pCountry;
    private string _pLanguage;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    /// <summary>
    /// The category ids are required 64-bit values with no isset flag. An unassigned one is sent as
    /// 0.
    /// </summary>
    public long PArticleCategoryId { get; set; }
    public long PSalesCategoryId { get; set; }
    public string PCurrency { get { return _pCurrency; } set { __isset.pCurrency = true; this._pCurrency = value; } }
    /// <summary>
    /// Required booleans. False and never set look the same on the wire, because Write always emits
    /// the current value.
    /// </summary>
    public bool PSearchForAlternatives { get; set; }
    public bool PIsAlphaScaleOrder { get; set; }
    public string PCountry { get { return _pCountry; } set { __isset.pCountry = true; this._pCountry = value; } }
    public string PLanguage { get { return _pLanguage; } set { __isset.pLanguage = true; this._pLanguage = value; } }
    /// <summary>
    /// Required article list. Write calls its Write method without a null test, so it must be
    /// assigned first; Read rejects a message that lacks it.
    /// </summary>
    public TINVArticlePriceInfoCollStruct PTINVArticlePriceInfoCollStruct { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pCurrency;
      public bool pCountry;
      public bool pLanguage;
    }

    /// <summary>
    /// Collects the nine fields in any order, then verifies the five required ones. The optional
    /// strings may be missing without error.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Five local flags, one per required field. None of them is stored on the object, so after
        // Read the properties themselves show no trace of which fields arrived.
        bool isset_pArticleCategoryId = false;
        bool isset_pSalesCategoryId = false;
        bool isset_pSearchForAlternatives = false;
        bool isset_pIsAlphaScaleOrder = false;
        bool isset_pTINVArticlePriceInfoCollStruct = false;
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
              if (field.Type == TType.I64) { PArticleCategoryId = iprot.ReadI64(); isset_pArticleCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.I64) { PSalesCategoryId = iprot.ReadI64(); isset_pSalesCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.String) { PCurrency = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              // The value is stored and flagged only when the wire type is Bool. A boolean sent
              // under another type is skipped and causes INVALID_DATA after the loop.
              if (field.Type == TType.Bool) { PSearchForAlternatives = iprot.ReadBool(); isset_pSearchForAlternatives = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.Bool) { PIsAlphaScaleOrder = iprot.ReadBool(); isset_pIsAlphaScaleOrder = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              if (field.Type == TType.String) { PCountry = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 10:
              if (field.Type == TType.String) { PLanguage = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 11:
              // The nested list is read into a new object, replacing any list assigned before Read
              // was called.
              if (field.Type == TType.Struct) { PTINVArticlePriceInfoCollStruct = new TINVArticlePriceInfoCollStruct(); PTINVArticlePriceInfoCollStruct.Read(iprot); isset_pTINVArticlePriceInfoCollStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checks run in ID order after the struct end. Whichever required field is missing, the
        // caller sees the same INVALID_DATA exception with no indication of which field it was.
        if (!isset_pArticleCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pSalesCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pSearchForAlternatives)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pIsAlphaScaleOrder)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTINVArticlePriceInfoCollStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Fields go out in ascending ID order, alternating between conditional optional strings and
    /// unconditional required values.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        // Both category ids are written unconditionally, right after the optional source string.
        field.Name = "pArticleCategoryId"; field.Type = TType.I64; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PArticleCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pSalesCategoryId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PSalesCategoryId);
        oprot.WriteFieldEnd();
        // Currency is optional and sits between the required ids and the required flags. It is
        // omitted when null or never assigned.
        if (PCurrency != null && __isset.pCurrency) {
          field.Name = "pCurrency"; field.Type = TType.String; field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCurrency);
          oprot.WriteFieldEnd();
        }
        field.Name = "pSearchForAlternatives"; field.Type = TType.Bool; field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PSearchForAlternatives);
        oprot.WriteFieldEnd();
        field.Name = "pIsAlphaScaleOrder"; field.Type = TType.Bool; field.ID = 8;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PIsAlphaScaleOrder);
        oprot.WriteFieldEnd();
        if (PCountry != null && __isset.pCountry) {
          field.Name = "pCountry"; field.Type = TType.String; field.ID = 9;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCountry);
          oprot.WriteFieldEnd();
        }
        if (PLanguage != null && __isset.pLanguage) {
          field.Name = "pLanguage"; field.Type = TType.String; field.ID = 10;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PLanguage);
          oprot.WriteFieldEnd();
        }
        // The required list comes last before Stop. A null reference here fails before the Stop
        // marker is written.
        field.Name = "pTINVArticlePriceInfoCollStruct"; field.Type = TType.Struct; field.ID = 11;
        oprot.WriteFieldBegin(field);
        PTINVArticlePriceInfoCollStruct.Write(oprot);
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
    /// With PSource unset, ids 1 and 2, both flags false and a null list, the text is
    /// INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args(PArticleCategoryId: 1,
    /// PSalesCategoryId: 2, PSearchForAlternatives: False, PIsAlphaScaleOrder: False,
    /// PTINVArticlePriceInfoCollStruct: &lt;null&gt;).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      // Whether this comma appears depends only on PSource. Every later guard follows a field that
      // was always printed, so it always adds a comma.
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
      __sb.Append("PSearchForAlternatives: ").Append(PSearchForAlternatives);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PIsAlphaScaleOrder: ").Append(PIsAlphaScaleOrder);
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
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTINVArticlePriceInfoCollStruct: ").Append(PTINVArticlePriceInfoCollStruct == null ? "<null>" : PTINVArticlePriceInfoCollStruct.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result : TBase
  {
    /// <summary>
    /// Reply for the INV00 price calculation. Success is a TINVArticlePriceInfoCollStruct, the same
    /// type the request sends on field 11.
    /// </summary>
    private TINVArticlePriceInfoCollStruct _success;
    private EvoException _error;

    public TINVArticlePriceInfoCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads field 0 as the price collection and field 1 as the error, skipping anything else.
    /// Neither field is mandatory.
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
              if (field.Type == TType.Struct) { Success = new TINVArticlePriceInfoCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success takes precedence over Error. A flagged null Success results in an empty reply
        // struct.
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
    /// Lists Success and Error independently, so both can appear in the text if both were set.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result(");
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
  public partial class WIU00_CalculateArticlePricesInclAlternatives_V2_args : TBase
  {
    /// <summary>
    /// Arguments for WIU00_CalculateArticlePricesInclAlternatives_V2. These are like the INV00
    /// price arguments without the two category ids: optional strings at 3, 4, 7 and 8, required
    /// bools at 5 and 6, and a required V2 list at 9. Because the IDs differ from the INV00 class,
    /// the two are not wire-compatible even where field names match.
    /// </summary>
    private string _pSource;
    private string _pCurrency;
    private string _pCountry;
    private string _pLanguage;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    public string PCurrency { get { return _pCurrency; } set { __isset.pCurrency = true; this._pCurrency = value; } }
    /// <summary>
    /// Required and always written. An instance that never assigned it sends false.
    /// </summary>
    public bool PSearchForAlternatives { get; set; }
    public bool PIsAlphaScaleOrder { get; set; }
    public string PCountry { get { return _pCountry; } set { __isset.pCountry = true; this._pCountry = value; } }
    public string PLanguage { get { return _pLanguage; } set { __isset.pLanguage = true; this._pLanguage = value; } }
    /// <summary>
    /// Required V2 article list. It has to be non-null before Write, which serializes it without a
    /// test.
    /// </summary>
    public TINVArticlePriceInfoCollStruct_V2 PTINVArticlePriceInfoCollStruct_V2 { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pCurrency;
      public bool pCountry;
      public bool pLanguage;
    }

    /// <summary>
    /// Reads up to seven known fields and skips the rest. Only the two booleans and the V2 list
    /// must be present for Read to succeed.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Three local flags for the required fields. The optional strings rely on their setters to
        // flip __isset instead.
        bool isset_pSearchForAlternatives = false;
        bool isset_pIsAlphaScaleOrder = false;
        bool isset_pTINVArticlePriceInfoCollStruct_V2 = false;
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
              if (field.Type == TType.String) { PCurrency = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.Bool) { PSearchForAlternatives = iprot.ReadBool(); isset_pSearchForAlternatives = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.Bool) { PIsAlphaScaleOrder = iprot.ReadBool(); isset_pIsAlphaScaleOrder = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.String) { PCountry = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PLanguage = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              // A new TINVArticlePriceInfoCollStruct_V2 is filled from the stream. Its own Read
              // applies whatever required-field rules that type has.
              if (field.Type == TType.Struct) { PTINVArticlePriceInfoCollStruct_V2 = new TINVArticlePriceInfoCollStruct_V2(); PTINVArticlePriceInfoCollStruct_V2.Read(iprot); isset_pTINVArticlePriceInfoCollStruct_V2 = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Raised only after the whole struct has been read, so a missing flag or list still leaves
        // the stream positioned after this struct.
        if (!isset_pSearchForAlternatives)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pIsAlphaScaleOrder)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pTINVArticlePriceInfoCollStruct_V2)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Emits source and currency when set, then both required flags, then country and language when
    /// set, and finally the required V2 list.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_CalculateArticlePricesInclAlternatives_V2_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PCurrency != null && __isset.pCurrency) {
          field.Name = "pCurrency"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCurrency);
          oprot.WriteFieldEnd();
        }
        // These two booleans are written regardless of assignment, matching the required checks in
        // Read.
        field.Name = "pSearchForAlternatives"; field.Type = TType.Bool; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PSearchForAlternatives);
        oprot.WriteFieldEnd();
        field.Name = "pIsAlphaScaleOrder"; field.Type = TType.Bool; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PIsAlphaScaleOrder);
        oprot.WriteFieldEnd();
        if (PCountry != null && __isset.pCountry) {
          field.Name = "pCountry"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCountry);
          oprot.WriteFieldEnd();
        }
        if (PLanguage != null && __isset.pLanguage) {
          field.Name = "pLanguage"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PLanguage);
          oprot.WriteFieldEnd();
        }
        // The list is written last before Stop. Its nested Write runs inside this method's depth
        // bracket.
        field.Name = "pTINVArticlePriceInfoCollStruct_V2"; field.Type = TType.Struct; field.ID = 9;
        oprot.WriteFieldBegin(field);
        PTINVArticlePriceInfoCollStruct_V2.Write(oprot);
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
    /// With only the required values set (true, false) and a null list, the text is
    /// WIU00_CalculateArticlePricesInclAlternatives_V2_args(PSearchForAlternatives: True,
    /// PIsAlphaScaleOrder: False, PTINVArticlePriceInfoCollStruct_V2: &lt;null&gt;).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_CalculateArticlePricesInclAlternatives_V2_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PCurrency != null && __isset.pCurrency) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCurrency: ").Append(PCurrency);
      }
      // A comma is added here only if PSource or PCurrency was printed just before.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PSearchForAlternatives: ").Append(PSearchForAlternatives);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PIsAlphaScaleOrder: ").Append(PIsAlphaScaleOrder);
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
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTINVArticlePriceInfoCollStruct_V2: ").Append(PTINVArticlePriceInfoCollStruct_V2 == null ? "<null>" : PTINVArticlePriceInfoCollStruct_V2.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_CalculateArticlePricesInclAlternatives_V2_result : TBase
  {
    /// <summary>
    /// Reply for the V2 price calculation. Success is a TINVArticlePriceInfoCollStruct_V2, the same
    /// type the request sends on field 9.
    /// </summary>
    private TINVArticlePriceInfoCollStruct_V2 _success;
    private EvoException _error;

    public TINVArticlePriceInfoCollStruct_V2 Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Accepts a reply with either field, both, or neither. Nothing after the loop validates the
    /// result.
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
              if (field.Type == TType.Struct) { Success = new TINVArticlePriceInfoCollStruct_V2(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_CalculateArticlePricesInclAlternatives_V2_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Writes one branch at most. Error is sent only when __isset.success is false.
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
    /// Both values are shown whenever both are non-null and flagged.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_CalculateArticlePricesInclAlternatives_V2_result(");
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
  public partial class WIU00_PPSetReservedArticle_V0_args : TBase
  {
    /// <summary>
    /// Arguments for WIU00_PPSetReservedArticle_V0. There are three optional strings on IDs 3 to 5
    /// and a required 16-bit quantity on ID 6.
    /// </summary>
    private string _pSource;
    private string _pUID;
    private string _pArticleName;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    /// <summary>
    /// Optional string identifier. It is sent only when assigned through the setter and non-null.
    /// </summary>
    public string PUID { get { return _pUID; } set { __isset.pUID = true; this._pUID = value; } }
    public string PArticleName { get { return _pArticleName; } set { __isset.pArticleName = true; this._pArticleName = value; } }
    /// <summary>
    /// Carried as I16, so values range from -32768 to 32767. No sign or range check happens here,
    /// and an unset quantity is sent as 0.
    /// </summary>
    public short PQuantity { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pUID;
      public bool pArticleName;
    }

    /// <summary>
    /// Reads the strings when present and requires the quantity, throwing after the loop if it
    /// never arrived.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // The only required-field flag in this class.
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
              if (field.Type == TType.String) { PSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PUID = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PArticleName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              // Only an I16 wire type is accepted. A quantity sent as I32 is skipped, and Read
              // then throws for the missing field.
              if (field.Type == TType.I16) { PQuantity = iprot.ReadI16(); isset_pQuantity = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // A message holding just the three strings fails here even though every string was read
        // successfully.
        if (!isset_pQuantity)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Strings go first in ID order when set, then the quantity unconditionally.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_PPSetReservedArticle_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PUID != null && __isset.pUID) {
          field.Name = "pUID"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PUID);
          oprot.WriteFieldEnd();
        }
        if (PArticleName != null && __isset.pArticleName) {
          field.Name = "pArticleName"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PArticleName);
          oprot.WriteFieldEnd();
        }
        // Always written. Because the property is a short, WriteI16 sends its exact value with no
        // narrowing.
        field.Name = "pQuantity"; field.Type = TType.I16; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI16(PQuantity);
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
    /// With PUID a1 and PQuantity 3 and nothing else set, the text is
    /// WIU00_PPSetReservedArticle_V0_args(PUID: a1, PQuantity: 3).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_PPSetReservedArticle_V0_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PUID != null && __isset.pUID) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PUID: ").Append(PUID);
      }
      if (PArticleName != null && __isset.pArticleName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PArticleName: ").Append(PArticleName);
      }
      // This comma appears only when at least one of the three strings was printed.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PQuantity: ").Append(PQuantity);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_PPSetReservedArticle_V0_result : TBase
  {
    /// <summary>
    /// Reply for WIU00_PPSetReservedArticle_V0. Field 0 carries a TWMSPPReservedStruct and field 1
    /// an EvoException.
    /// </summary>
    private TWMSPPReservedStruct _success;
    private EvoException _error;

    public TWMSPPReservedStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Same optional two-field reader as the other replies. The caller inspects the __isset flags
    /// to tell the outcome.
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
              if (field.Type == TType.Struct) { Success = new TWMSPPReservedStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_PPSetReservedArticle_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success is checked first. If both flags are set, the reservation struct is sent and the
        // error is not.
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
    /// Prints the reservation and the error independently of each other.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_PPSetReservedArticle_V0_result(");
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
  public partial class WIU00_PPSetReleaseReserved_V0_args : TBase
  {
    /// <summary>
    /// Arguments for WIU00_PPSetReleaseReserved_V0. Both fields are optional strings, so an empty
    /// struct reads without error.
    /// </summary>
    private string _pSource;
    private string _pUID;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    /// <summary>
    /// Optional identifier string. The setter marks it present even when null, but null is never
    /// written.
    /// </summary>
    public string PUID { get { return _pUID; } set { __isset.pUID = true; this._pUID = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
      public bool pUID;
    }

    /// <summary>
    /// Has no required-field flags. Any subset of fields 3 and 4 is accepted.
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
              if (field.Type == TType.String) { PUID = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes at most two string fields followed by Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_PPSetReleaseReserved_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        if (PUID != null && __isset.pUID) {
          field.Name = "pUID"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PUID);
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
    /// With nothing set the output is WIU00_PPSetReleaseReserved_V0_args().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_PPSetReleaseReserved_V0_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      if (PUID != null && __isset.pUID) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PUID: ").Append(PUID);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_PPSetReleaseReserved_V0_result : TBase
  {
    /// <summary>
    /// Reply for WIU00_PPSetReleaseReserved_V0. Success is a TGLBReturnStruct, the same type
    /// returned by the register and unregister calls below.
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
    /// Reads field 0 into a new TGLBReturnStruct and field 1 into a new EvoException, skipping all
    /// other IDs.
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
        var struc = new TStruct("WIU00_PPSetReleaseReserved_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // A flagged but null Success writes neither field, because the Error branch is an else.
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
    /// Shows whatever is flagged and non-null. An empty object prints as
    /// WIU00_PPSetReleaseReserved_V0_result().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_PPSetReleaseReserved_V0_result(");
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
  public partial class WIU00_GetWIUCompaCollObsByEmail_V0_args : TBase
  {
    /// <summary>
    /// Arguments for WIU00_GetWIUCompaCollObsByEmail_V0: a single optional string on ID 3.
    /// </summary>
    private string _pEMailAddress;

    /// <summary>
    /// The address is passed through unvalidated. An empty string still goes on the wire, while
    /// null does not.
    /// </summary>
    public string PEMailAddress { get { return _pEMailAddress; } set { __isset.pEMailAddress = true; this._pEMailAddress = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEMailAddress;
    }

    /// <summary>
    /// Reads field 3 if it arrives as a String. Any other field, or field 3 under another type, is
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
              if (field.Type == TType.String) { PEMailAddress = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes field 3 only when assigned and non-null. Otherwise the struct is just the Stop
    /// marker.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_GetWIUCompaCollObsByEmail_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEMailAddress != null && __isset.pEMailAddress) {
          field.Name = "pEMailAddress"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEMailAddress);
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
    /// With the field set to a@b the output is
    /// WIU00_GetWIUCompaCollObsByEmail_V0_args(PEMailAddress: a@b).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_GetWIUCompaCollObsByEmail_V0_args(");
      bool __first = true;
      if (PEMailAddress != null && __isset.pEMailAddress) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEMailAddress: ").Append(PEMailAddress);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_GetWIUCompaCollObsByEmail_V0_result : TBase
  {
    /// <summary>
    /// Reply for WIU00_GetWIUCompaCollObsByEmail_V0. Success is a TWIUCompaCollStruct collection.
    /// </summary>
    private TWIUCompaCollStruct _success;
    private EvoException _error;

    public TWIUCompaCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// A missing Success is not an error here. A reply with no fields reads as an object with both
    /// flags false.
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
              if (field.Type == TType.Struct) { Success = new TWIUCompaCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
        var struc = new TStruct("WIU00_GetWIUCompaCollObsByEmail_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Sends the collection when flagged and non-null, otherwise the error when flagged and
        // non-null.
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
    /// Both values can appear in the text at once if both were set.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_GetWIUCompaCollObsByEmail_V0_result(");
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
  public partial class WIU00_RegisterWIUCompa_V0_args : TBase
  {
    /// <summary>
    /// Has no Isset struct: both fields are required and are held in auto-properties. The struct
    /// must be assigned before Write, which dereferences it.
    /// </summary>
    public TWIUCompaStruct PTWIUCompaStruct { get; set; }
    /// <summary>
    /// Required boolean. It is sent as false when never assigned.
    /// </summary>
    public bool PIsNewCustomer { get; set; }

    /// <summary>
    /// Both fields must arrive with the expected wire types (Struct for 3, Bool for 4), or Read
    /// throws after the loop.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // Two local flags, since neither field is optional.
        bool isset_pTWIUCompaStruct = false;
        bool isset_pIsNewCustomer = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // The nested Read fills a new TWIUCompaStruct. The flag is set only after that Read
              // returns.
              if (field.Type == TType.Struct) { PTWIUCompaStruct = new TWIUCompaStruct(); PTWIUCompaStruct.Read(iprot); isset_pTWIUCompaStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.Bool) { PIsNewCustomer = iprot.ReadBool(); isset_pIsNewCustomer = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked in ID order after the struct end. A missing struct is reported before a missing
        // boolean, but both throw the same INVALID_DATA.
        if (!isset_pTWIUCompaStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pIsNewCustomer)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Both fields are written unconditionally, with no null test on PTWIUCompaStruct.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_RegisterWIUCompa_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        field.Name = "pTWIUCompaStruct"; field.Type = TType.Struct; field.ID = 3;
        oprot.WriteFieldBegin(field);
        PTWIUCompaStruct.Write(oprot);
        oprot.WriteFieldEnd();
        field.Name = "pIsNewCustomer"; field.Type = TType.Bool; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteBool(PIsNewCustomer);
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
    /// Always prints both fields. For example, an untouched instance gives
    /// WIU00_RegisterWIUCompa_V0_args(PTWIUCompaStruct: &lt;null&gt;, PIsNewCustomer: False).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_RegisterWIUCompa_V0_args(");
      bool __first = true;
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PTWIUCompaStruct: ").Append(PTWIUCompaStruct == null ? "<null>" : PTWIUCompaStruct.ToString());
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PIsNewCustomer: ").Append(PIsNewCustomer);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_RegisterWIUCompa_V0_result : TBase
  {
    /// <summary>
    /// Reply for WIU00_RegisterWIUCompa_V0. Field 0 holds a TGLBReturnStruct and field 1 an
    /// EvoException.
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
    /// Same lenient reader as the other replies: no field is required and unknown IDs are skipped.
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
        var struc = new TStruct("WIU00_RegisterWIUCompa_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // One branch at most is written, with Success preferred over Error.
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
    /// Prints each value that is both flagged and non-null.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_RegisterWIUCompa_V0_result(");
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
  public partial class WIU00_UnregisterWIUCompa_V0_args : TBase
  {
    /// <summary>
    /// Arguments for WIU00_UnregisterWIUCompa_V0: two optional strings on IDs 3 and 4.
    /// </summary>
    private string _pRELUid;
    private string _pRegistrationEmail;

    public string PRELUid { get { return _pRELUid; } set { __isset.pRELUid = true; this._pRELUid = value; } }
    /// <summary>
    /// Optional. It is sent only when assigned through the setter and non-null.
    /// </summary>
    public string PRegistrationEmail { get { return _pRegistrationEmail; } set { __isset.pRegistrationEmail = true; this._pRegistrationEmail = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRELUid;
      public bool pRegistrationEmail;
    }

    /// <summary>
    /// Accepts any subset of the two string fields. Nothing is checked after the loop.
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
              if (field.Type == TType.String) { PRegistrationEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes each string in ID order when present, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("WIU00_UnregisterWIUCompa_V0_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELUid);
          oprot.WriteFieldEnd();
        }
        if (PRegistrationEmail != null && __isset.pRegistrationEmail) {
          field.Name = "pRegistrationEmail"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRegistrationEmail);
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
    /// With only PRELUid set to r1 the text is WIU00_UnregisterWIUCompa_V0_args(PRELUid: r1).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_UnregisterWIUCompa_V0_args(");
      bool __first = true;
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ").Append(PRELUid);
      }
      if (PRegistrationEmail != null && __isset.pRegistrationEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRegistrationEmail: ").Append(PRegistrationEmail);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class WIU00_UnregisterWIUCompa_V0_result : TBase
  {
    /// <summary>
    /// Reply for WIU00_UnregisterWIUCompa_V0. Success is a TGLBReturnStruct and Error an
    /// EvoException.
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
    /// Reads either field into a fresh object. The setters flip the matching __isset flag before
    /// the nested Read runs.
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
        var struc = new TStruct("WIU00_UnregisterWIUCompa_V0_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // Success wins when both flags are set. A flagged null value results in an empty reply
        // struct.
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
    /// Shows both values if both are present, otherwise just the one that is set, or nothing
    /// between the parentheses.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("WIU00_UnregisterWIUCompa_V0_result(");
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
