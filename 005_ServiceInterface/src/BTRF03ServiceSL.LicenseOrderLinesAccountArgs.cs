/*
 * Serializes the argument and result wrappers for a set of service calls over Thrift protocols.
 * The calls cover a license request, order-line status and keep-or-cancel lookups, a child lookup
 * by relation pointer, and account login, token, password, activation and creation. Args classes
 * turn their parameters into numbered struct fields, and every result class reads back either a
 * Success struct (field 0) or an EvoException (field 1). Optional values are tracked by an Isset
 * struct whose flags the property setters raise, and Write and ToString emit such a value only
 * when its flag is set and it is non-null. Required values (the long IDs and the account or
 * order-line structs) have no flag: the Read methods throw TProtocolException when one is absent,
 * and Write emits it unconditionally. Each Read and Write brackets its work with the protocol's
 * recursion-depth counter, so nested struct reads and writes share one depth limit.
 */
using System;
using System.Collections.Generic;
using System.Text;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  [Serializable]
  public partial class RequestLicense_args : TBase
  {
    /// <summary>
    /// Seven optional string parameters, each with a private backing field and a matching flag in
    /// __isset. On the wire they take IDs 3 to 9 in declaration order: _pRequestSource is 3,
    /// _pReleaseVersion is 4, and so on up to _pRequestCode at 9.
    /// </summary>
    private string _pRequestSource;
    private string _pReleaseVersion;
    private string _pCountryCode;
    private string _pVATNumber;
    private string _pDeviceName;
    private string _pWindowsUsername;
    private string _pRequestCode;

    /// <summary>
    /// Each setter raises its __isset flag before storing the value, so assigning null still marks
    /// the field as set. Write and ToString then skip that field anyway, because they test both the
    /// flag and the value.
    /// </summary>
    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PReleaseVersion { get { return _pReleaseVersion; } set { __isset.pReleaseVersion = true; this._pReleaseVersion = value; } }
    public string PCountryCode { get { return _pCountryCode; } set { __isset.pCountryCode = true; this._pCountryCode = value; } }
    public string PVATNumber { get { return _pVATNumber; } set { __isset.pVATNumber = true; this._pVATNumber = value; } }
    public string PDeviceName { get { return _pDeviceName; } set { __isset.pDeviceName = true; this._pDeviceName = value; } }
    public string PWindowsUsername { get { return _pWindowsUsername; } set { __isset.pWindowsUsername = true; this._pWindowsUsername = value; } }
    public string PRequestCode { get { return _pRequestCode; } set { __isset.pRequestCode = true; this._pRequestCode = value; } }

    /// <summary>
    /// The flag struct is public, so a caller can clear a flag directly. A cleared flag makes Write
    /// and ToString omit the field even though its backing value is still held.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      /// <summary>
      /// One flag per optional string, named after the wire field it guards. A fresh Isset is all
      /// false, so nothing is written until a property is assigned or read.
      /// </summary>
      public bool pRequestSource;
      public bool pReleaseVersion;
      public bool pCountryCode;
      public bool pVATNumber;
      public bool pDeviceName;
      public bool pWindowsUsername;
      public bool pRequestCode;
    }

    /// <summary>
    /// Fills the properties from one struct on iprot by reading field headers until the Stop
    /// marker. Fields are matched by ID, not by position, so they may arrive in any order. A known
    /// ID carrying a type other than String is skipped and leaves that property unset, and an
    /// unknown ID is skipped as well. None of the seven fields is required, so an empty struct
    /// reads without error and leaves every flag false.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      // The depth is counted on the protocol instance, so nested reads share one limit; the Thrift
      // library throws TProtocolException once that limit is exceeded.
      iprot.IncrementRecursionDepth();
      try
      {
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          // The Stop marker ends the field list and has no body, so the loop leaves before
          // ReadFieldEnd is called for it.
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // Assigning through the property rather than the backing field is what raises
              // __isset.pRequestSource, so a value read here will be written back out by Write.
              if (field.Type == TType.String) { PRequestSource = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PReleaseVersion = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PCountryCode = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.String) { PVATNumber = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 7:
              if (field.Type == TType.String) { PDeviceName = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PWindowsUsername = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 9:
              if (field.Type == TType.String) { PRequestCode = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            // Any ID without a case, such as 1, 2 or anything above 9, is consumed with Skip. This
            // keeps the stream aligned on the next field header instead of failing the whole
            // struct.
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
        // Sits in finally so that an exception from ReadString or Skip still restores the counter;
        // without it, each failed read on the same protocol would leave the depth one higher.
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes each flagged, non-null string in ascending ID order, then the Stop marker. For
    /// example, with only PCountryCode assigned, the output is the struct header, one String field
    /// with ID 5, Stop, and the struct end.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("RequestLicense_args");
        oprot.WriteStructBegin(struc);
        // One TField value serves every field. Each block sets Name, Type and ID together, so
        // nothing from the previous field carries over into the next header.
        var field = new TField();
        // Both tests matter. The flag records that the caller assigned the property, and the null
        // test keeps WriteString from receiving null after an explicit null assignment.
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PReleaseVersion != null && __isset.pReleaseVersion) {
          field.Name = "pReleaseVersion"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PReleaseVersion);
          oprot.WriteFieldEnd();
        }
        if (PCountryCode != null && __isset.pCountryCode) {
          field.Name = "pCountryCode"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PCountryCode);
          oprot.WriteFieldEnd();
        }
        if (PVATNumber != null && __isset.pVATNumber) {
          field.Name = "pVATNumber"; field.Type = TType.String; field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PVATNumber);
          oprot.WriteFieldEnd();
        }
        if (PDeviceName != null && __isset.pDeviceName) {
          field.Name = "pDeviceName"; field.Type = TType.String; field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PDeviceName);
          oprot.WriteFieldEnd();
        }
        if (PWindowsUsername != null && __isset.pWindowsUsername) {
          field.Name = "pWindowsUsername"; field.Type = TType.String; field.ID = 8;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PWindowsUsername);
          oprot.WriteFieldEnd();
        }
        if (PRequestCode != null && __isset.pRequestCode) {
          field.Name = "pRequestCode"; field.Type = TType.String; field.ID = 9;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestCode);
          oprot.WriteFieldEnd();
        }
        // The Stop marker is what ends the reader's field loop. It is written even when no field
        // was emitted, so an all-unset args object still forms a valid empty struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a one-line summary that lists only the flagged, non-null properties in ID order. For
    /// instance, with PRequestSource = A and PDeviceName = B it returns
    /// RequestLicense_args(PRequestSource: A, PDeviceName: B); with nothing set it returns
    /// RequestLicense_args().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("RequestLicense_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        // __first suppresses the separator before the first listed value, so the list never starts
        // with a comma, whichever subset of properties is present.
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ").Append(PRequestSource);
      }
      if (PReleaseVersion != null && __isset.pReleaseVersion) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PReleaseVersion: ").Append(PReleaseVersion);
      }
      if (PCountryCode != null && __isset.pCountryCode) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PCountryCode: ").Append(PCountryCode);
      }
      if (PVATNumber != null && __isset.pVATNumber) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PVATNumber: ").Append(PVATNumber);
      }
      if (PDeviceName != null && __isset.pDeviceName) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PDeviceName: ").Append(PDeviceName);
      }
      if (PWindowsUsername != null && __isset.pWindowsUsername) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PWindowsUsername: ").Append(PWindowsUsername);
      }
      if (PRequestCode != null && __isset.pRequestCode) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestCode: ").Append(PRequestCode);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class RequestLicense_result : TBase
  {
    /// <summary>
    /// Reply holder for the license call: a TORD_LicenseRequestStruct as field 0 on success, or an
    /// EvoException as field 1 on failure.
    /// </summary>
    private TORD_LicenseRequestStruct _success;
    private EvoException _error;

    /// <summary>
    /// As with the args, the setters raise the flags, and Write branches on those flags rather than
    /// on the values.
    /// </summary>
    public TORD_LicenseRequestStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads field 0 into Success and field 1 into Error. Each is a fresh instance that reads its
    /// own nested struct from iprot. Read does not require exactly one of them: if both arrive,
    /// both properties and both flags are set, and if neither arrives, both stay null. A caller
    /// telling the outcomes apart therefore has to test both.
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
              // The nested Read runs inside this method's depth bracket, so a deeply nested
              // Success adds to the same counter that this struct incremented.
              if (field.Type == TType.Struct) { Success = new TORD_LicenseRequestStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Emits at most one field. Success is written when its flag is set; only when that flag is
    /// clear is the Error flag consulted. The flag picks the branch before the null test, so a
    /// result with Success assigned null and Error assigned an exception takes the success branch,
    /// finds null, and writes only Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("RequestLicense_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (this.__isset.success) {
          // The flag alone is not enough: the nested Write would be called on a null reference, so
          // a null Success is silently left out.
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
      // Nests the summary of Success or Error through their own ToString, giving output such as
      // RequestLicense_result(Error: ...); an empty result prints RequestLicense_result().
      var __sb = new StringBuilder("RequestLicense_result(");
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
  public partial class ORD00_GetOrderLineStatusForCustomer_args : TBase
  {
    /// <summary>
    /// PSource is the only optional parameter. The three long IDs declared below are plain
    /// auto-properties with no __isset flag and are treated as required on the wire.
    /// </summary>
    private string _pSource;

    public string PSource { get { return _pSource; } set { __isset.pSource = true; this._pSource = value; } }
    /// <summary>
    /// These default to 0 until assigned, and Write emits them regardless, so an unassigned ID goes
    /// out as 0 rather than being omitted.
    /// </summary>
    public long POrderCategoryId { get; set; }
    public long POrderId { get; set; }
    public long POrderlineId { get; set; }

    /// <summary>
    /// This flag struct covers PSource only; the three long IDs are tracked during Read by local
    /// booleans instead.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
    }

    /// <summary>
    /// Reads PSource (ID 3) and the three I64 IDs (4 to 6). Since the long properties carry no
    /// flag, local booleans record which IDs were actually read. After ReadStructEnd, a missing one
    /// throws TProtocolException with INVALID_DATA. For example, a struct holding IDs 3, 4 and 6
    /// reads through to the end and then fails the POrderId check. An ID that arrives with the
    /// wrong wire type is skipped and so also counts as missing.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pOrderCategoryId = false;
        bool isset_pOrderId = false;
        bool isset_pOrderlineId = false;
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
              // The local flag is raised only inside the type-matched branch, which is what lets a
              // mistyped field 4 be reported as absent.
              if (field.Type == TType.I64) { POrderCategoryId = iprot.ReadI64(); isset_pOrderCategoryId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.I64) { POrderId = iprot.ReadI64(); isset_pOrderId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.I64) { POrderlineId = iprot.ReadI64(); isset_pOrderlineId = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // These checks run only after the whole struct, including its end, has been consumed. The
        // first missing ID in the order category, order, order line sequence decides the throw,
        // and the properties already filled keep their values.
        if (!isset_pOrderCategoryId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pOrderId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_pOrderlineId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes PSource when it is flagged and non-null, then always writes the three IDs as I64
    /// fields 4, 5 and 6. Output from this method therefore always passes the required-field checks
    /// in Read.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrderLineStatusForCustomer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PSource != null && __isset.pSource) {
          field.Name = "pSource"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        // No guard here: the three IDs are written unconditionally, including a default 0, so a
        // caller that forgets one sends 0 rather than triggering an error.
        field.Name = "pOrderCategoryId"; field.Type = TType.I64; field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pOrderId"; field.Type = TType.I64; field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderId);
        oprot.WriteFieldEnd();
        field.Name = "pOrderlineId"; field.Type = TType.I64; field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderlineId);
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
    /// Always lists the three IDs, so the text is never just the bare name. With only POrderId = 12
    /// assigned it reads ORD00_GetOrderLineStatusForCustomer_args(POrderCategoryId: 0, POrderId:
    /// 12, POrderlineId: 0).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrderLineStatusForCustomer_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ").Append(PSource);
      }
      // When PSource was not listed, __first is still true here, so POrderCategoryId is printed
      // without a leading separator.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("POrderCategoryId: ").Append(POrderCategoryId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("POrderId: ").Append(POrderId);
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("POrderlineId: ").Append(POrderlineId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class ORD00_GetOrderLineStatusForCustomer_result : TBase
  {
    /// <summary>
    /// Reply holder for the order-line status call: a TORDORDEDCustomerStatusStruct in field 0 on
    /// success, or an EvoException in field 1.
    /// </summary>
    private TORDORDEDCustomerStatusStruct _success;
    private EvoException _error;

    public TORDORDEDCustomerStatusStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Uses the same field-0/field-1 dispatch as the other result types. A field with the expected
    /// ID but a non-struct type is skipped, so that property stays null and its flag stays false.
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
              // The flag is raised by the property setter before the nested Read runs, so if the
              // nested Read throws, Success is flagged and holds a partly filled instance.
              if (field.Type == TType.Struct) { Success = new TORDORDEDCustomerStatusStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Success takes precedence. When both flags are set, only Success is written and Error is
    /// dropped from the output.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetOrderLineStatusForCustomer_result");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The else-if means the Error flag is not consulted at all once the Success flag is true,
        // whatever Success holds.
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
      // Produces a text such as ORD00_GetOrderLineStatusForCustomer_result(Success: ...); the
      // nested struct's own ToString supplies the inner text.
      var __sb = new StringBuilder("ORD00_GetOrderLineStatusForCustomer_result(");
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
  public partial class ORD00_GetKeepOrCancels_V0_args : TBase
  {
    /// <summary>
    /// Single optional parameter, sent as String field 3. While it is unset or null, the struct on
    /// the wire holds only the Stop marker.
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
    /// Accepts an empty struct. Anything other than a String at ID 3 is skipped, so PRequestSource
    /// stays null and unflagged.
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
              // Only ID 3 is recognised; IDs 1 and 2 and anything higher fall to the default
              // branch.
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
    /// Writes the one flagged, non-null string, then Stop. Field ID 3 must stay in step with the
    /// case in Read, or the value would be skipped on the other side.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetKeepOrCancels_V0_args");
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

    public override string ToString()
    {
      // Yields ORD00_GetKeepOrCancels_V0_args() when PRequestSource is unset or null, and
      // ORD00_GetKeepOrCancels_V0_args(PRequestSource: X) otherwise.
      var __sb = new StringBuilder("ORD00_GetKeepOrCancels_V0_args(");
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
  public partial class ORD00_GetKeepOrCancels_V0_result : TBase
  {
    /// <summary>
    /// Success here is a TORDLINHDCollStruct; the whole collection is read as one nested struct
    /// through its own Read, within this struct's depth bracket.
    /// </summary>
    private TORDLINHDCollStruct _success;
    private EvoException _error;

    public TORDLINHDCollStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads whichever of Success (0) and Error (1) is present; an unknown ID or a mistyped known
    /// one is skipped and leaves its property untouched.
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
              if (field.Type == TType.Struct) { Success = new TORDLINHDCollStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes Success when flagged and non-null, otherwise Error when flagged and non-null, then
    /// Stop. With neither flag set, the struct contains only Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("ORD00_GetKeepOrCancels_V0_result");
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
      // Lists Success and Error only when set and non-null; a result with neither prints
      // ORD00_GetKeepOrCancels_V0_result().
      var __sb = new StringBuilder("ORD00_GetKeepOrCancels_V0_result(");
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

  public partial class ORD00_KeepOrCancelOrderLine_V0_args
  {
    /// <summary>
    /// Two optional strings tracked by __isset (IDs 3 and 4), plus PTORDLINHDStruct (ID 5), which
    /// has no flag and is the one field Read requires.
    /// </summary>
    private string _pRequestSource;
    private string _pAction;

    public string PRequestSource { get { return _pRequestSource; } set { __isset.pRequestSource = true; this._pRequestSource = value; } }
    public string PAction { get { return _pAction; } set { __isset.pAction = true; this._pAction = value; } }
    /// <summary>
    /// Plain auto-property: setting it does not touch __isset, and Read tracks its presence with a
    /// local flag instead.
    /// </summary>
    public TORDLINHDStruct PTORDLINHDStruct { get; set; }

    public Isset __isset;

    /// <summary>
    /// Leaves every property at its default, so both strings are unflagged until assigned.
    /// </summary>
    public ORD00_KeepOrCancelOrderLine_V0_args()
    {
    }

    /// <summary>
    /// Chains to the parameterless constructor and then stores the required struct directly. The
    /// two strings stay unflagged until their setters run.
    /// </summary>
    public ORD00_KeepOrCancelOrderLine_V0_args(TORDLINHDStruct pTORDLINHDStruct) : this()
    {
      this.PTORDLINHDStruct = pTORDLINHDStruct;
    }

    /// <summary>
    /// Reads PRequestSource (3), PAction (4) and the nested TORDLINHDStruct (5). Only field 5 is
    /// required: a local flag records it, and after ReadStructEnd its absence throws
    /// TProtocolException with INVALID_DATA, even when both strings were read successfully.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pTORDLINHDStruct = false;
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
              if (field.Type == TType.String) { PAction = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              // A new instance is created before reading, so Read on a reused args object replaces
              // the previous struct reference rather than merging into it.
              if (field.Type == TType.Struct) { PTORDLINHDStruct = new TORDLINHDStruct(); PTORDLINHDStruct.Read(iprot); isset_pTORDLINHDStruct = true; } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked after ReadStructEnd so the whole struct is consumed first; a field 5 skipped for
        // a wrong wire type also triggers this throw.
        if (!isset_pTORDLINHDStruct)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }
  }

  public partial class GetChildrenByRelPointer_args
  {
    /// <summary>
    /// Writes up to three optional strings (IDs 3 to 5), each only when flagged and non-null, then
    /// always writes PRELPointerId as I64 field 6.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetChildrenByRelPointer_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // The three string blocks follow the same flag-and-null rule as the other args types, so
        // an explicitly nulled string is left out rather than written empty.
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
        // Unconditional: PRELPointerId is written whatever its value, so a reader of this output
        // always finds field 6.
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
    /// Lists the flagged, non-null strings and always ends with PRELPointerId. With PRELPointerCd =
    /// X and PRELPointerId = 7 it returns GetChildrenByRelPointer_args(PRELPointerCd: X,
    /// PRELPointerId: 7).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("GetChildrenByRelPointer_args(");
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
      // If none of the strings was listed, __first is still true here, so PRELPointerId is printed
      // without a leading separator.
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("PRELPointerId: ").Append(PRELPointerId);
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class GetChildrenByRelPointer_result : TBase
  {
    /// <summary>
    /// Success is a TRELRelationInfoStructColl in field 0, and failures come back as an
    /// EvoException in field 1.
    /// </summary>
    private TRELRelationInfoStructColl _success;
    private EvoException _error;

    public TRELRelationInfoStructColl Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Same dispatch as the other results: each known ID creates a fresh object that reads its own
    /// nested struct, and anything else is skipped.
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
              if (field.Type == TType.Struct) { Success = new TRELRelationInfoStructColl(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Only one of the two fields is ever written, chosen by the flags in the order Success, then
    /// Error.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("GetChildrenByRelPointer_result");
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
      // Summary such as GetChildrenByRelPointer_result(Success: ...), built from the nested
      // object's own ToString.
      var __sb = new StringBuilder("GetChildrenByRelPointer_result(");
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
  public partial class REL00_LogInAccount_V1_args : TBase
  {
    /// <summary>
    /// Two optional strings, PEmail (ID 3) and PPassword (ID 4). Read requires neither, so a struct
    /// missing one or both still reads without error.
    /// </summary>
    private string _pEmail;
    private string _pPassword;

    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }
    public string PPassword { get { return _pPassword; } set { __isset.pPassword = true; this._pPassword = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
      public bool pPassword;
    }

    /// <summary>
    /// Reads PEmail and PPassword when they arrive as Strings under IDs 3 and 4; any other field is
    /// skipped and the loop continues until Stop.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PPassword = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Emits whichever of the two strings is flagged and non-null, PEmail before PPassword, then
    /// Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_LogInAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
          oprot.WriteFieldEnd();
        }
        if (PPassword != null && __isset.pPassword) {
          field.Name = "pPassword"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPassword);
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
      // Lists each of the two strings, as stored, whenever it is flagged and non-null; with only
      // PEmail = X set the output is REL00_LogInAccount_V1_args(PEmail: X).
      var __sb = new StringBuilder("REL00_LogInAccount_V1_args(");
      bool __first = true;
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
  public partial class REL00_LogInAccount_V1_result : TBase
  {
    /// <summary>
    /// Success carries a TRELInfoStruct, the same type REL00_CreateAccount_V1_result returns; Error
    /// carries an EvoException.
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

    /// <summary>
    /// Reads field 0 into a new TRELInfoStruct and field 1 into a new EvoException. Both can be
    /// filled if both arrive, since nothing here enforces that only one is present.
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

    /// <summary>
    /// Writes Success when its flag is set and it is non-null; the Error branch runs only when the
    /// Success flag is clear.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_LogInAccount_V1_result");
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
      // Prints only the parts that are flagged and non-null, so an empty reply prints
      // REL00_LogInAccount_V1_result().
      var __sb = new StringBuilder("REL00_LogInAccount_V1_result(");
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
  public partial class REL00_SetTokenForAccount_V1_args : TBase
  {
    /// <summary>
    /// One optional string, PEmail, sent as String field 3; with it unset the struct carries only
    /// Stop.
    /// </summary>
    private string _pEmail;

    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
    }

    /// <summary>
    /// Reads PEmail from ID 3 when it is a String; no field is required, so an empty struct
    /// succeeds and leaves PEmail null.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes PEmail when flagged and non-null, then Stop. The struct name passed to TStruct is
    /// informational for protocols that record it; the reader matches on field IDs.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_SetTokenForAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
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
      // Returns REL00_SetTokenForAccount_V1_args(PEmail: X) when set, and
      // REL00_SetTokenForAccount_V1_args() otherwise.
      var __sb = new StringBuilder("REL00_SetTokenForAccount_V1_args(");
      bool __first = true;
      if (PEmail != null && __isset.pEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEmail: ").Append(PEmail);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_SetTokenForAccount_V1_result : TBase
  {
    /// <summary>
    /// Success carries a TRELTokenStruct, the type also used by the get-token and update-password
    /// results; Error carries an EvoException.
    /// </summary>
    private TRELTokenStruct _success;
    private EvoException _error;

    public TRELTokenStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Dispatches on IDs 0 and 1 like the other results; a nested TRELTokenStruct reads itself from
    /// the same protocol under the depth counter raised here.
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
              if (field.Type == TType.Struct) { Success = new TRELTokenStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes one of Success or Error according to the flags, Success first, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_SetTokenForAccount_V1_result");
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
      // Text form such as REL00_SetTokenForAccount_V1_result(Success: ...), with the token struct
      // formatted by its own ToString.
      var __sb = new StringBuilder("REL00_SetTokenForAccount_V1_result(");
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
  public partial class REL00_GetTokenForAccount_V1_args : TBase
  {
    /// <summary>
    /// Same single-field layout as REL00_SetTokenForAccount_V1_args: PEmail as String field 3; only
    /// the struct name in Write and ToString differs.
    /// </summary>
    private string _pEmail;

    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
    }

    /// <summary>
    /// Reads the optional PEmail; a field 3 of any other type is skipped, leaving PEmail null and
    /// unflagged.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes PEmail when it is flagged and non-null; otherwise the output is an empty struct
    /// ending in Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_GetTokenForAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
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
      // Lists PEmail only when flagged and non-null.
      var __sb = new StringBuilder("REL00_GetTokenForAccount_V1_args(");
      bool __first = true;
      if (PEmail != null && __isset.pEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEmail: ").Append(PEmail);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_GetTokenForAccount_V1_result : TBase
  {
    /// <summary>
    /// Success carries a TRELTokenStruct in field 0 and Error an EvoException in field 1.
    /// </summary>
    private TRELTokenStruct _success;
    private EvoException _error;

    public TRELTokenStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Reads the token or the error into fresh instances; a field with the expected ID but a
    /// non-struct type is skipped and leaves that property null.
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
              if (field.Type == TType.Struct) { Success = new TRELTokenStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes Success if its flag is set, otherwise Error if its flag is set. A Success flagged but
    /// null produces an empty struct even when Error is also flagged.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_GetTokenForAccount_V1_result");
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
      // Produces REL00_GetTokenForAccount_V1_result(...) listing only the flagged, non-null parts.
      var __sb = new StringBuilder("REL00_GetTokenForAccount_V1_result(");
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
  public partial class REL00_UpdatePasswordByToken_V1_args : TBase
  {
    /// <summary>
    /// Four optional strings with IDs 3 to 6 in declaration order: PEmail, PToken, PPassword,
    /// PPasswordVerify. Nothing here compares PPassword with PPasswordVerify or requires any of
    /// them.
    /// </summary>
    private string _pEmail;
    private string _pToken;
    private string _pPassword;
    private string _pPasswordVerify;

    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }
    public string PToken { get { return _pToken; } set { __isset.pToken = true; this._pToken = value; } }
    public string PPassword { get { return _pPassword; } set { __isset.pPassword = true; this._pPassword = value; } }
    public string PPasswordVerify { get { return _pPasswordVerify; } set { __isset.pPasswordVerify = true; this._pPasswordVerify = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
      public bool pToken;
      public bool pPassword;
      public bool pPasswordVerify;
    }

    /// <summary>
    /// Reads each of the four strings by ID; each one that is missing or mistyped stays null with
    /// its flag false, and the read still succeeds.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PToken = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 5:
              if (field.Type == TType.String) { PPassword = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 6:
              if (field.Type == TType.String) { PPasswordVerify = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes each flagged, non-null string in ID order, 3 to 6, then Stop. For example, with
    /// PEmail and PToken set and both passwords unset, only fields 3 and 4 are written.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_UpdatePasswordByToken_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
          oprot.WriteFieldEnd();
        }
        if (PToken != null && __isset.pToken) {
          field.Name = "pToken"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PToken);
          oprot.WriteFieldEnd();
        }
        if (PPassword != null && __isset.pPassword) {
          field.Name = "pPassword"; field.Type = TType.String; field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPassword);
          oprot.WriteFieldEnd();
        }
        if (PPasswordVerify != null && __isset.pPasswordVerify) {
          field.Name = "pPasswordVerify"; field.Type = TType.String; field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PPasswordVerify);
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
      // Lists the four strings in ID order, skipping any that are unflagged or null, with the same
      // separator handling as the other summaries.
      var __sb = new StringBuilder("REL00_UpdatePasswordByToken_V1_args(");
      bool __first = true;
      if (PEmail != null && __isset.pEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEmail: ").Append(PEmail);
      }
      if (PToken != null && __isset.pToken) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PToken: ").Append(PToken);
      }
      if (PPassword != null && __isset.pPassword) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPassword: ").Append(PPassword);
      }
      if (PPasswordVerify != null && __isset.pPasswordVerify) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PPasswordVerify: ").Append(PPasswordVerify);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_UpdatePasswordByToken_V1_result : TBase
  {
    /// <summary>
    /// Success carries a TRELTokenStruct here as well, and Error an EvoException.
    /// </summary>
    private TRELTokenStruct _success;
    private EvoException _error;

    public TRELTokenStruct Success { get { return _success; } set { __isset.success = true; this._success = value; } }
    public EvoException Error { get { return _error; } set { __isset.error = true; this._error = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Same two-field dispatch: ID 0 into Success, ID 1 into Error, all else skipped.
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
              if (field.Type == TType.Struct) { Success = new TRELTokenStruct(); Success.Read(iprot); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// At most one field is written, Success having precedence over Error; the chosen object writes
    /// its own nested struct.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_UpdatePasswordByToken_V1_result");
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
      // Shows the token result or the error through the nested ToString calls.
      var __sb = new StringBuilder("REL00_UpdatePasswordByToken_V1_result(");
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
  public partial class REL00_ActivateAccount_V1_args : TBase
  {
    /// <summary>
    /// Two optional strings, PEmail (ID 3) and PToken (ID 4), each guarded by its __isset flag.
    /// </summary>
    private string _pEmail;
    private string _pToken;

    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }
    public string PToken { get { return _pToken; } set { __isset.pToken = true; this._pToken = value; } }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
      public bool pToken;
    }

    /// <summary>
    /// Reads the two strings by ID; no field is required, so an empty struct yields both properties
    /// null.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 4:
              if (field.Type == TType.String) { PToken = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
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
    /// Writes PEmail and then PToken, each only when flagged and non-null, then Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_ActivateAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        if (PEmail != null && __isset.pEmail) {
          field.Name = "pEmail"; field.Type = TType.String; field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PEmail);
          oprot.WriteFieldEnd();
        }
        if (PToken != null && __isset.pToken) {
          field.Name = "pToken"; field.Type = TType.String; field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PToken);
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
      // Returns REL00_ActivateAccount_V1_args(PEmail: X, PToken: Y) when both are set; either is
      // omitted when unflagged or null.
      var __sb = new StringBuilder("REL00_ActivateAccount_V1_args(");
      bool __first = true;
      if (PEmail != null && __isset.pEmail) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PEmail: ").Append(PEmail);
      }
      if (PToken != null && __isset.pToken) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PToken: ").Append(PToken);
      }
      __sb.Append(")");
      return __sb.ToString();
    }
  }

  [Serializable]
  public partial class REL00_ActivateAccount_V1_result : TBase
  {
    /// <summary>
    /// Success here is a TGLBReturnStruct rather than an account or token struct; Error is an
    /// EvoException as elsewhere.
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
    /// Reads field 0 into a new TGLBReturnStruct and field 1 into a new EvoException; both may be
    /// filled if the sender wrote both.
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
    /// Writes Success when flagged and non-null, otherwise Error under the same condition, then
    /// Stop.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_ActivateAccount_V1_result");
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
      // Lists only the flagged, non-null parts, e.g. REL00_ActivateAccount_V1_result(Success:
      // ...).
      var __sb = new StringBuilder("REL00_ActivateAccount_V1_result(");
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
  public partial class REL00_CreateAccount_V1_args : TBase
  {
    /// <summary>
    /// The two strings are optional and flagged; the four structs declared below are required and
    /// carry no flags.
    /// </summary>
    private string _pEmail;
    private string _pPassword;

    /// <summary>
    /// These four go out as struct fields 3 to 6. All must be non-null before Write, which calls
    /// their Write methods with no null test and would throw NullReferenceException for a null one.
    /// </summary>
    public TRELCOMPAStruct_V1 PTRELCOMPA { get; set; }
    public TRELDEPARStruct PTRELDEPAR { get; set; }
    public TRELEMPLOStruct PTRELEMPLO { get; set; }
    public TRELCONTAStructColl PTRELCONTAStructColl { get; set; }
    public string PEmail { get { return _pEmail; } set { __isset.pEmail = true; this._pEmail = value; } }
    public string PPassword { get { return _pPassword; } set { __isset.pPassword = true; this._pPassword = value; } }

    /// <summary>
    /// Covers only PEmail and PPassword; presence of the four structs is tracked during Read by
    /// local booleans.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pEmail;
      public bool pPassword;
    }

    /// <summary>
    /// Reads four required nested structs (IDs 3 to 6) and two optional strings (7 and 8). Local
    /// flags record each struct, and after ReadStructEnd the first missing one in ID order throws
    /// TProtocolException with INVALID_DATA. Example: a struct carrying IDs 3, 4, 6, 7 and 8 reads
    /// fully and then fails the PTRELEMPLO check.
    /// </summary>
    public void Read(TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pTRELCOMPA = false;
        bool isset_pTRELDEPAR = false;
        bool isset_pTRELEMPLO = false;
        bool isset_pTRELCONTAStructColl = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop) { break; }
          switch (field.ID)
          {
            case 3:
              // Each struct case creates a new instance and raises its local flag only after the
              // nested Read returns, so a struct that fails partway throws before being counted.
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
              if (field.Type == TType.String) { PEmail = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            case 8:
              if (field.Type == TType.String) { PPassword = iprot.ReadString(); } else { TProtocolUtil.Skip(iprot, field.Type); }
              break;
            default:
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Runs after the whole struct is consumed; a struct field skipped for a wrong wire type is
        // reported here as missing.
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

    /// <summary>
    /// Writes the four structs unconditionally in ID order, then the two strings when flagged and
    /// non-null, then Stop; output from this method always satisfies the required-field checks in
    /// Read.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_CreateAccount_V1_args");
        oprot.WriteStructBegin(struc);
        var field = new TField();
        // No flag check: each of the four struct fields is emitted every time, in the order 3, 4,
        // 5, 6.
        field.Name = "pTRELCOMPA"; field.Type = TType.Struct; field.ID = 3;
        oprot.WriteFieldBegin(field);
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
        // The optional strings follow the required structs, keeping fields in ascending ID order.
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
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// The four struct fields are always listed, with &lt;null&gt; printed for any that is
    /// unassigned, so the output always begins REL00_CreateAccount_V1_args(PTRELCOMPA: ...; the two
    /// strings follow only when flagged and non-null.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("REL00_CreateAccount_V1_args(");
      bool __first = true;
      // __first is always true at this point, so this test never adds a separator and PTRELCOMPA
      // is printed first without a comma.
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
  public partial class REL00_CreateAccount_V1_result : TBase
  {
    /// <summary>
    /// Success carries a TRELInfoStruct, the same type the login result uses; Error carries an
    /// EvoException.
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

    /// <summary>
    /// Reads ID 0 into a new TRELInfoStruct and ID 1 into a new EvoException, skipping anything
    /// else until Stop.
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

    /// <summary>
    /// Writes one of the two fields by flag, Success first; if neither flag is set, only Stop is
    /// written.
    /// </summary>
    public void Write(TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new TStruct("REL00_CreateAccount_V1_result");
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
      // Summarises the account result or the error using their own ToString; an empty result
      // prints REL00_CreateAccount_V1_result().
      var __sb = new StringBuilder("REL00_CreateAccount_V1_result(");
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
