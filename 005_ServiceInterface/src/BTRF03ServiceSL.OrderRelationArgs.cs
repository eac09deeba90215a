/*
 * Thrift argument and result structs nested in BTRF03ServiceSL, each moving its fields to and from
 * a thrift.Protocol.TProtocol by numbered field ID. In the _args classes, string parameters are
 * optional: their setters flag them in __isset, and Write sends them only when flagged and
 * non-null. Numeric parameters are always written, and Read throws TProtocolException INVALID_DATA
 * when one of them is absent. A _result class carries a Success struct at ID 0 or an EvoException
 * at ID 1, and Write emits at most one, preferring Success. Each Read and Write keeps the
 * protocol's recursion depth balanced through try/finally.
 */
#pragma warning disable 1591

using System;
using System.Text;
using thrift = global::Thrift;


public partial class BTRF03ServiceSL
{
  public partial class ORD00_UpdateOrderPropertyValues_V0_result : thrift.Protocol.TBase
  {
    /// <summary>
    /// Flags recording which of Success and Error were assigned; Write consults success first, so
    /// error is only looked at when success is false.
    /// </summary>
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    /// <summary>
    /// Serializes the result as a struct with at most one field: Success at ID 0 when its flag is
    /// set, otherwise Error at ID 1. If the success flag is set but Success is null, neither field
    /// is written, even when Error is set, and a reader then sees only the stop marker.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      // Raises the protocol's nesting counter before writing; the finally block lowers it again so
      // an exception in a nested Write still leaves the count balanced for later calls on the same
      // protocol.
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("ORD00_UpdateOrderPropertyValues_V0_result");
        oprot.WriteStructBegin(struc);
        // One TField instance is reused for every field; Name, Type and ID are overwritten before
        // each WriteFieldBegin.
        var field = new thrift.Protocol.TField();

        if (this.__isset.success)
        {
          if (Success != null)
          {
            field.Name = "Success";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            // The nested struct writes its own begin, fields, stop marker and end inside this
            // field, which is why the call sits between WriteFieldBegin and WriteFieldEnd.
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        else if (this.__isset.error)
        {
          if (Error != null)
          {
            field.Name = "Error";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 1;
            oprot.WriteFieldBegin(field);
            Error.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        // The stop marker ends the field list; readers loop until they see TType.Stop, so without
        // it they would keep reading past this struct.
        oprot.WriteFieldStop();
        oprot.WriteStructEnd();
      }
      finally
      {
        oprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Builds a debug string such as ORD00_UpdateOrderPropertyValues_V0_result(Success: ...) that
    /// lists only members that are both flagged and non-null; with neither, it is the bare name
    /// followed by ().
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_UpdateOrderPropertyValues_V0_result(");
      // __first decides whether a ", " separator goes before the next entry, so the first listed
      // member has none.
      bool __first = true;
      if (Success != null && __isset.success)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }

  /// <summary>
  /// Parameter struct for ORD00_GetOrdersByCustomerAndDateTimeRange: three optional strings at
  /// field IDs 3 to 5 and three required numbers at IDs 6 to 8.
  /// </summary>
  [Serializable]
  public class ORD00_GetOrdersByCustomerAndDateTimeRange_args : thrift.Protocol.TBase
  {
    /// <summary>
    /// Backing fields let each setter raise the matching __isset flag; assigning null still sets
    /// the flag, but Write and ToString also require a non-null value.
    /// </summary>
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;

    public string PRequestSource
    {
      get
      {
        return _pRequestSource;
      }
      set
      {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }

    public string PRELPointerTable
    {
      get
      {
        return _pRELPointerTable;
      }
      set
      {
        __isset.pRELPointerTable = true;
        this._pRELPointerTable = value;
      }
    }

    public string PRELPointerCd
    {
      get
      {
        return _pRELPointerCd;
      }
      set
      {
        __isset.pRELPointerCd = true;
        this._pRELPointerCd = value;
      }
    }

    /// <summary>
    /// PRELPointerId, PStartDate and PEndDate are plain auto-properties with no flag; Read tracks
    /// their presence with local booleans and Write always emits them.
    /// </summary>
    public long PRELPointerId { get; set; }

    /// <summary>
    /// Carried on the wire as TType.Double; Read and Write pass the value through unchanged.
    /// </summary>
    public double PStartDate { get; set; }

    public double PEndDate { get; set; }

    /// <summary>
    /// Public, so callers can read or clear flags directly; as a struct field it starts with every
    /// flag false on construction.
    /// </summary>
    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
    }

    /// <summary>
    /// Leaves all three strings unset and the numbers at 0; Write would still send those three
    /// zeros.
    /// </summary>
    public ORD00_GetOrdersByCustomerAndDateTimeRange_args()
    {
    }

    /// <summary>
    /// Fills only the required fields; the optional strings stay unflagged, so Write leaves IDs 3
    /// to 5 out until their properties are assigned. Example: new(42, 1.5, 2.5) writes fields 6, 7
    /// and 8 only.
    /// </summary>
    public ORD00_GetOrdersByCustomerAndDateTimeRange_args(long pRELPointerId, double pStartDate, double pEndDate) : this()
    {
      this.PRELPointerId = pRELPointerId;
      this.PStartDate = pStartDate;
      this.PEndDate = pEndDate;
    }

    /// <summary>
    /// Reads fields in any order until the stop marker, dispatching on field ID. A known ID with an
    /// unexpected wire type is skipped rather than rejected, which leaves its required flag false.
    /// After the loop, a missing field among 6, 7 and 8 throws TProtocolException with
    /// INVALID_DATA, after the struct end has already been consumed.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        // These local flags cover the required fields for this read only; they are separate from
        // __isset, which covers only the optional strings.
        bool isset_pRELPointerId = false;
        bool isset_pStartDate = false;
        bool isset_pEndDate = false;
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          // Any other ID, including 1 and 2, goes to default and is skipped along with its value.
          switch (field.ID)
          {
            case 3:
              if (field.Type == thrift.Protocol.TType.String)
              {
                // Assigning through the property also sets __isset.pRequestSource, so a string
                // read here will be written back out by Write.
                PRequestSource = iprot.ReadString();
              }
              else
              {
                // Skip consumes the whole value of the given type, so the stream stays aligned at
                // the next field header.
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRELPointerTable = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 5:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRELPointerCd = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 6:
              if (field.Type == thrift.Protocol.TType.I64)
              {
                PRELPointerId = iprot.ReadI64();
                // Only a correctly typed I64 counts as present. For example, if field 6 arrives as
                // a string, it is skipped, the flag stays false and the check after the loop
                // throws.
                isset_pRELPointerId = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 7:
              if (field.Type == thrift.Protocol.TType.Double)
              {
                PStartDate = iprot.ReadDouble();
                isset_pStartDate = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 8:
              if (field.Type == thrift.Protocol.TType.Double)
              {
                PEndDate = iprot.ReadDouble();
                isset_pEndDate = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // These checks run after ReadStructEnd, so on failure the stream is already past this
        // struct, and properties read before the failure keep their values on this instance.
        if (!isset_pRELPointerId)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
        if (!isset_pStartDate)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
        if (!isset_pEndDate)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes the optional strings first, each only when non-null and flagged, then always writes
    /// fields 6, 7 and 8 with their current values, so IDs go out in ascending order.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("ORD00_GetOrdersByCustomerAndDateTimeRange_args");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();
        // Both conditions matter: the flag is set even when null was assigned, and a non-null
        // value is left out if its flag was cleared directly on __isset.
        if (PRequestSource != null && __isset.pRequestSource)
        {
          field.Name = "pRequestSource";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerTable != null && __isset.pRELPointerTable)
        {
          field.Name = "pRELPointerTable";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 4;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerTable);
          oprot.WriteFieldEnd();
        }
        if (PRELPointerCd != null && __isset.pRELPointerCd)
        {
          field.Name = "pRELPointerCd";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 5;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRELPointerCd);
          oprot.WriteFieldEnd();
        }
        // Required fields carry no flag and no null check; a default 0 is sent as is.
        field.Name = "pRELPointerId";
        field.Type = thrift.Protocol.TType.I64;
        field.ID = 6;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(PRELPointerId);
        oprot.WriteFieldEnd();
        field.Name = "pStartDate";
        field.Type = thrift.Protocol.TType.Double;
        field.ID = 7;
        oprot.WriteFieldBegin(field);
        oprot.WriteDouble(PStartDate);
        oprot.WriteFieldEnd();
        field.Name = "pEndDate";
        field.Type = thrift.Protocol.TType.Double;
        field.ID = 8;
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
    /// Optional strings appear only when flagged and non-null, and the three numbers are always
    /// appended. Example with only PRELPointerId 7 set:
    /// ORD00_GetOrdersByCustomerAndDateTimeRange_args(PRELPointerId: 7, PStartDate: 0, PEndDate:
    /// 0).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndDateTimeRange_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ");
        __sb.Append(PRequestSource);
      }
      if (PRELPointerTable != null && __isset.pRELPointerTable)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerTable: ");
        __sb.Append(PRELPointerTable);
      }
      if (PRELPointerCd != null && __isset.pRELPointerCd)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELPointerCd: ");
        __sb.Append(PRELPointerCd);
      }
      // A separator goes before PRELPointerId only if a string was printed; the later numbers
      // carry their own leading comma.
      if(!__first) { __sb.Append(", "); }
      __sb.Append("PRELPointerId: ");
      __sb.Append(PRELPointerId);
      __sb.Append(", PStartDate: ");
      // StringBuilder.Append(double) formats with the current culture, so the decimal separator in
      // this text can differ between machines.
      __sb.Append(PStartDate);
      __sb.Append(", PEndDate: ");
      __sb.Append(PEndDate);
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  /// <summary>
  /// Response struct for ORD00_GetOrdersByCustomerAndDateTimeRange: Success as TORDORDERCollStruct
  /// at ID 0, Error as EvoException at ID 1.
  /// </summary>
  [Serializable]
  public class ORD00_GetOrdersByCustomerAndDateTimeRange_result : thrift.Protocol.TBase
  {
    private TORDORDERCollStruct _success;
    private EvoException _error;

    /// <summary>
    /// The setter marks __isset.success, which Write uses to choose the one field to emit.
    /// </summary>
    public TORDORDERCollStruct Success
    {
      get
      {
        return _success;
      }
      set
      {
        __isset.success = true;
        this._success = value;
      }
    }

    public EvoException Error
    {
      get
      {
        return _error;
      }
      set
      {
        __isset.error = true;
        this._error = value;
      }
    }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public ORD00_GetOrdersByCustomerAndDateTimeRange_result()
    {
    }

    /// <summary>
    /// Reads whichever of fields 0 and 1 is present. Neither is required, so an empty struct leaves
    /// both null with flags false. If both arrive, both are kept, and a later Write still emits
    /// only Success.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 0:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                // The new instance is assigned before its Read runs, so the success flag is set
                // even if the nested Read throws partway.
                Success = new TORDORDERCollStruct();
                Success.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 1:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                Error = new EvoException();
                Error.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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
    /// Makes the same exclusive choice as the other result writers: Success wins when flagged, and
    /// Error is considered only when the success flag is false.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("ORD00_GetOrdersByCustomerAndDateTimeRange_result");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();

        if (this.__isset.success)
        {
          if (Success != null)
          {
            field.Name = "Success";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        else if (this.__isset.error) 
        {
          if (Error != null)
          {
            field.Name = "Error";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 1;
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
    /// Lists every flagged, non-null member, so both can appear here when both flags are set,
    /// although Write would send only Success.
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetOrdersByCustomerAndDateTimeRange_result(");
      bool __first = true;
      if (Success != null && __isset.success)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success== null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  /// <summary>
  /// Parameter struct for ORD00_GetCompleteOrderAndDetailInformation_V2: optional PSource at ID 3,
  /// required POrderCategoryId at ID 4 and POrderId at ID 5.
  /// </summary>
  [Serializable]
  public class ORD00_GetCompleteOrderAndDetailInformation_V2_args : thrift.Protocol.TBase
  {
    private string _pSource;

    public string PSource
    {
      get
      {
        return _pSource;
      }
      set
      {
        __isset.pSource = true;
        this._pSource = value;
      }
    }

    public long POrderCategoryId { get; set; }

    public long POrderId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pSource;
    }

    public ORD00_GetCompleteOrderAndDetailInformation_V2_args()
    {
    }

    /// <summary>
    /// Sets both required IDs; PSource stays unflagged and is left out of Write until it is
    /// assigned.
    /// </summary>
    public ORD00_GetCompleteOrderAndDetailInformation_V2_args(long pOrderCategoryId, long pOrderId) : this()
    {
      this.POrderCategoryId = pOrderCategoryId;
      this.POrderId = pOrderId;
    }

    /// <summary>
    /// Loops to the stop marker, then throws INVALID_DATA unless fields 4 and 5 both arrived as
    /// I64. Example: a stream with only fields 3 and 5 leaves PSource and POrderId set, then throws
    /// for the missing category.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pOrderCategoryId = false;
        bool isset_pOrderId = false;
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 3:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PSource = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == thrift.Protocol.TType.I64)
              {
                POrderCategoryId = iprot.ReadI64();
                isset_pOrderCategoryId = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 5:
              if (field.Type == thrift.Protocol.TType.I64)
              {
                POrderId = iprot.ReadI64();
                isset_pOrderId = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        if (!isset_pOrderCategoryId)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
        if (!isset_pOrderId)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }

    /// <summary>
    /// Writes PSource only when it is set and non-null, then both IDs unconditionally.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("ORD00_GetCompleteOrderAndDetailInformation_V2_args");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();
        if (PSource != null && __isset.pSource)
        {
          field.Name = "pSource";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PSource);
          oprot.WriteFieldEnd();
        }
        field.Name = "pOrderCategoryId";
        field.Type = thrift.Protocol.TType.I64;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(POrderCategoryId);
        oprot.WriteFieldEnd();
        field.Name = "pOrderId";
        field.Type = thrift.Protocol.TType.I64;
        field.ID = 5;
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
    /// Example with only the constructor values 2 and 9:
    /// ORD00_GetCompleteOrderAndDetailInformation_V2_args(POrderCategoryId: 2, POrderId: 9).
    /// </summary>
    public override string ToString()
    {
      var __sb = new StringBuilder("ORD00_GetCompleteOrderAndDetailInformation_V2_args(");
      bool __first = true;
      if (PSource != null && __isset.pSource)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PSource: ");
        __sb.Append(PSource);
      }
      if(!__first) { __sb.Append(", "); }
      __sb.Append("POrderCategoryId: ");
      __sb.Append(POrderCategoryId);
      __sb.Append(", POrderId: ");
      __sb.Append(POrderId);
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  /// <summary>
  /// Response struct for ORD00_GetCompleteOrderAndDetailInformation_V2, carrying
  /// TORDORDERInfoStructExt_V2 at ID 0 or EvoException at ID 1.
  /// </summary>
  [Serializable]
  public class ORD00_GetCompleteOrderAndDetailInformation_V2_result : thrift.Protocol.TBase
  {
    private TORDORDERInfoStructExt_V2 _success;
    private EvoException _error;

    public TORDORDERInfoStructExt_V2 Success
    {
      get
      {
        return _success;
      }
      set
      {
        __isset.success = true;
        this._success = value;
      }
    }

    public EvoException Error
    {
      get
      {
        return _error;
      }
      set
      {
        __isset.error = true;
        this._error = value;
      }
    }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public ORD00_GetCompleteOrderAndDetailInformation_V2_result()
    {
    }

    /// <summary>
    /// Neither field is required; unknown IDs and mistyped fields 0 and 1 are skipped, leaving the
    /// matching property null and unflagged.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 0:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                Success = new TORDORDERInfoStructExt_V2();
                Success.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 1:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                Error = new EvoException();
                Error.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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
    /// Emits Success at ID 0 when it is flagged and non-null, or else Error at ID 1 when that is
    /// flagged and non-null; otherwise only the stop marker is written.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("ORD00_GetCompleteOrderAndDetailInformation_V2_result");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();

        if (this.__isset.success)
        {
          if (Success != null)
          {
            field.Name = "Success";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        else if (this.__isset.error)
        {
          if (Error != null)
          {
            field.Name = "Error";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 1;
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
      var __sb = new StringBuilder("ORD00_GetCompleteOrderAndDetailInformation_V2_result(");
      bool __first = true;
      if (Success != null && __isset.success)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  /// <summary>
  /// Parameter struct for GetRELCompaByRelUid with two strings, both optional. With no required
  /// fields, Read never throws for absent data, and there is no value constructor.
  /// </summary>
  [Serializable]
  public class GetRELCompaByRelUid_args : thrift.Protocol.TBase
  {
    private string _pRequestSource;
    private string _pRelationUid;

    public string PRequestSource
    {
      get
      {
        return _pRequestSource;
      }
      set
      {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }

    public string PRelationUid
    {
      get
      {
        return _pRelationUid;
      }
      set
      {
        __isset.pRelationUid = true;
        this._pRelationUid = value;
      }
    }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRelationUid;
    }

    public GetRELCompaByRelUid_args()
    {
    }

    /// <summary>
    /// Accepts any subset of fields 3 and 4, including none, in which case both properties stay
    /// null and unflagged.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 3:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRequestSource = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRelationUid = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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
    /// With nothing assigned, this writes just the struct header and the stop marker.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("GetRELCompaByRelUid_args");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();
        if (PRequestSource != null && __isset.pRequestSource)
        {
          field.Name = "pRequestSource";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRelationUid != null && __isset.pRelationUid)
        {
          field.Name = "pRelationUid";
          field.Type = thrift.Protocol.TType.String;
          field.ID = 4;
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
      // Yields GetRELCompaByRelUid_args() when neither string is set.
      var __sb = new StringBuilder("GetRELCompaByRelUid_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ");
        __sb.Append(PRequestSource);
      }
      if (PRelationUid != null && __isset.pRelationUid)
      {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRelationUid: ");
        __sb.Append(PRelationUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  /// <summary>
  /// Response struct for GetRELCompaByRelUid: TRELCOMPAStruct at ID 0 or EvoException at ID 1.
  /// </summary>
  [Serializable]
  public class GetRELCompaByRelUid_result : thrift.Protocol.TBase
  {
    private TRELCOMPAStruct _success;
    private EvoException _error;

    public TRELCOMPAStruct Success
    {
      get
      {
        return _success;
      }
      set
      {
        __isset.success = true;
        this._success = value;
      }
    }

    public EvoException Error
    {
      get
      {
        return _error;
      }
      set
      {
        __isset.error = true;
        this._error = value;
      }
    }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool success;
      public bool error;
    }

    public GetRELCompaByRelUid_result()
    {
    }

    /// <summary>
    /// Reads like the other result classes; a failure in a nested Read propagates after finally has
    /// restored the recursion counter.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 0:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                Success = new TRELCOMPAStruct();
                Success.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 1:
              if (field.Type == thrift.Protocol.TType.Struct)
              {
                Error = new EvoException();
                Error.Read(iprot);
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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
    /// Writes a single field chosen by the isset flags, success first, then the stop marker.
    /// </summary>
    public void Write(thrift.Protocol.TProtocol oprot)
    {
      oprot.IncrementRecursionDepth();
      try
      {
        var struc = new thrift.Protocol.TStruct("GetRELCompaByRelUid_result");
        oprot.WriteStructBegin(struc);
        var field = new thrift.Protocol.TField();

        if (this.__isset.success)
        {
          if (Success != null)
          {
            field.Name = "Success";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        }
        else if (this.__isset.error)
        {
          if (Error != null)
          {
            field.Name = "Error";
            field.Type = thrift.Protocol.TType.Struct;
            field.ID = 1;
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
      var __sb = new StringBuilder("GetRELCompaByRelUid_result(");
      bool __first = true;
      if (Success != null && __isset.success)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success == null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error)
      {
        if (!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error == null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  [Serializable]
  public partial class GetChildrenByRelPointer_args : thrift.Protocol.TBase
  {
    /// <summary>
    /// Optional string parameters for GetChildrenByRelPointer at IDs 3 to 5; each setter flags its
    /// value in __isset.
    /// </summary>
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCd;

    public string PRequestSource
    {
      get
      {
        return _pRequestSource;
      }
      set
      {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }

    public string PRELPointerTable
    {
      get
      {
        return _pRELPointerTable;
      }
      set
      {
        __isset.pRELPointerTable = true;
        this._pRELPointerTable = value;
      }
    }

    public string PRELPointerCd
    {
      get
      {
        return _pRELPointerCd;
      }
      set
      {
        __isset.pRELPointerCd = true;
        this._pRELPointerCd = value;
      }
    }

    /// <summary>
    /// The one required field, ID 6; Read throws INVALID_DATA if it is missing or arrives with a
    /// type other than I64.
    /// </summary>
    public long PRELPointerId { get; set; }

    public Isset __isset;
    [Serializable]
    public struct Isset
    {
      public bool pRequestSource;
      public bool pRELPointerTable;
      public bool pRELPointerCd;
    }

    public GetChildrenByRelPointer_args()
    {
    }

    /// <summary>
    /// Sets the required pointer ID; the optional strings stay unflagged.
    /// </summary>
    public GetChildrenByRelPointer_args(long pRELPointerId) : this()
    {
      this.PRELPointerId = pRELPointerId;
    }

    /// <summary>
    /// Reads IDs 3 to 6 the same way as the date-range args, without the two date fields; IDs 7 and
    /// 8, if sent, fall to default and are skipped.
    /// </summary>
    public void Read(thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        bool isset_pRELPointerId = false;
        thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == thrift.Protocol.TType.Stop)
          {
            break;
          }
          switch (field.ID)
          {
            case 3:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRequestSource = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRELPointerTable = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 5:
              if (field.Type == thrift.Protocol.TType.String)
              {
                PRELPointerCd = iprot.ReadString();
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 6:
              if (field.Type == thrift.Protocol.TType.I64)
              {
                PRELPointerId = iprot.ReadI64();
                isset_pRELPointerId = true;
              }
              else
              {
                thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        iprot.ReadStructEnd();
        // Checked after the struct end: a stream with only string fields fills those properties
        // and then throws.
        if (!isset_pRELPointerId)
          throw new thrift.Protocol.TProtocolException(thrift.Protocol.TProtocolException.INVALID_DATA);
      }
      finally
      {
        iprot.DecrementRecursionDepth();
      }
    }
  }

}
