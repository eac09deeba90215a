/*
 * Holds a record made of three required ids, a required nested TGLBReturnStruct and four optional
 * strings, and moves it to and from the Thrift wire format through Read and Write on a TProtocol.
 * FldContactId, FldPointerId, FldTbl_CONTY_ID0 and TGLBReturn are always written. Each string is
 * written only when it is non-null and its flag in __isset is raised, and the string's property
 * setter raises that flag. Read fills the properties field by field until the stop marker, then
 * throws TProtocolException if any required value never arrived. ToString shows fields under the
 * same rules as Write.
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
  public class TRELCONTAStruct : TBase
  {
    /// <summary>
    /// Backing fields for the optional strings. Read assigns them through the properties too, so
    /// every string it receives also gets its flag raised.
    /// </summary>
    private string _fldPointerTable;
    private string _fldPointerCd;
    private string _fldValue;
    private string _fldDummy200;

    /// <summary>
    /// This is a public struct, so all flags start false. A caller may clear one directly to drop a
    /// string from Write and ToString without nulling its value.
    /// </summary>
    public Isset __isset;

    /// <summary>
    /// Required field 1 is a plain long with no presence flag, so 0 is written when it was never
    /// assigned.
    /// </summary>
    public long FldContactId { get; set; }

    public string FldPointerTable
    {
      get
      {
        return _fldPointerTable;
      }
      set
      {
        // The flag is raised even when value is null. Write still leaves the field out then,
        // because it also tests for non-null.
        __isset.fldPointerTable = true;
        this._fldPointerTable = value;
      }
    }

    public string FldPointerCd
    {
      get
      {
        return _fldPointerCd;
      }
      set
      {
        __isset.fldPointerCd = true;
        this._fldPointerCd = value;
      }
    }

    /// <summary>
    /// Required fields 4 and 5 (FldTbl_CONTY_ID0, an I32) have no flag either; Read tracks their
    /// arrival in locals instead.
    /// </summary>
    public long FldPointerId { get; set; }

    public int FldTbl_CONTY_ID0 { get; set; }

    public string FldValue
    {
      get
      {
        return _fldValue;
      }
      set
      {
        __isset.fldValue = true;
        this._fldValue = value;
      }
    }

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
    /// Required field 8. Write calls TGLBReturn.Write without a null check, so this must be
    /// assigned before writing.
    /// </summary>
    public TGLBReturnStruct TGLBReturn { get; set; }

    public TRELCONTAStruct()
    {
    }

    /// <summary>
    /// Sets exactly the four required values; the optional strings stay null with their flags
    /// false.
    /// </summary>
    public TRELCONTAStruct(long fldContactId, long fldPointerId, int fldTbl_CONTY_ID0, TGLBReturnStruct TGLBReturn) : this()
    {
      this.FldContactId = fldContactId;
      this.FldPointerId = fldPointerId;
      this.FldTbl_CONTY_ID0 = fldTbl_CONTY_ID0;
      this.TGLBReturn = TGLBReturn;
    }

    public void Read(TProtocol iprot)
    {
      // Paired with the decrement in finally, so the depth counter is restored even when a nested
      // read or a required-field check throws.
      iprot.IncrementRecursionDepth();
      try
      {
        // These are locals rather than __isset entries, because required fields are never omitted
        // on Write and the flags serve only to validate incoming data.
        bool isset_fldContactId = false;
        bool isset_fldPointerId = false;
        bool isset_fldTbl_CONTY_ID0 = false;
        bool isset_TGLBReturn = false;
        TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == TType.Stop)
          { 
            break;
          }
          // Fields may arrive in any order. Each case checks the wire type as well as the ID, and
          // a mismatched type is skipped rather than read, leaving the property unchanged.
          switch (field.ID)
          {
            case 1:
              if (field.Type == TType.I64)
              {
                FldContactId = iprot.ReadI64();
                isset_fldContactId = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 2:
              if (field.Type == TType.String)
              {
                FldPointerTable = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 3:
              if (field.Type == TType.String)
              {
                FldPointerCd = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == TType.I64)
              {
                FldPointerId = iprot.ReadI64();
                isset_fldPointerId = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 5:
              if (field.Type == TType.I32)
              {
                FldTbl_CONTY_ID0 = iprot.ReadI32();
                isset_fldTbl_CONTY_ID0 = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 6:
              if (field.Type == TType.String)
              {
                FldValue = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 7:
              if (field.Type == TType.String)
              {
                FldDummy200 = iprot.ReadString();
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 8:
              if (field.Type == TType.Struct)
              {
                // A fresh TGLBReturnStruct replaces any earlier one, so if field 8 appears twice
                // the last copy wins.
                TGLBReturn = new TGLBReturnStruct();
                TGLBReturn.Read(iprot);
                isset_TGLBReturn = true;
              }
              else
              { 
                TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            // Unknown IDs are skipped with their payload, so the fields that follow still line up.
            default: 
              TProtocolUtil.Skip(iprot, field.Type);
              break;
          }
          iprot.ReadFieldEnd();
        }
        // The checks run only after the whole struct is consumed. For example, input with fields
        // 1, 4 and 8 but no 5 reads fully and then throws INVALID_DATA. Properties absent from the
        // input keep whatever values the instance already had.
        iprot.ReadStructEnd();
        if (!isset_fldContactId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_fldPointerId)
          throw new TProtocolException(TProtocolException.INVALID_DATA);
        if (!isset_fldTbl_CONTY_ID0)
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
        TStruct struc = new TStruct("TRELCONTAStruct");
        oprot.WriteStructBegin(struc);
        // One TField instance is reused for every field, with its name, type and ID overwritten
        // before each WriteFieldBegin.
        TField field = new TField();
        field.Name = "fldContactId";
        field.Type = TType.I64;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(FldContactId);
        oprot.WriteFieldEnd();
        // An optional field needs both a non-null value and a raised flag. For example, after
        // FldPointerTable = null the flag is true, but the field is still left out.
        if (FldPointerTable != null && __isset.fldPointerTable)
        {
          field.Name = "fldPointerTable";
          field.Type = TType.String;
          field.ID = 2;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldPointerTable);
          oprot.WriteFieldEnd();
        }
        if (FldPointerCd != null && __isset.fldPointerCd)
        {
          field.Name = "fldPointerCd";
          field.Type = TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldPointerCd);
          oprot.WriteFieldEnd();
        }
        field.Name = "fldPointerId";
        field.Type = TType.I64;
        field.ID = 4;
        oprot.WriteFieldBegin(field);
        oprot.WriteI64(FldPointerId);
        oprot.WriteFieldEnd();
        field.Name = "fldTbl_CONTY_ID0";
        field.Type = TType.I32;
        field.ID = 5;
        oprot.WriteFieldBegin(field);
        oprot.WriteI32(FldTbl_CONTY_ID0);
        oprot.WriteFieldEnd();
        if (FldValue != null && __isset.fldValue)
        {
          field.Name = "fldValue";
          field.Type = TType.String;
          field.ID = 6;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldValue);
          oprot.WriteFieldEnd();
        }
        if (FldDummy200 != null && __isset.fldDummy200)
        {
          field.Name = "fldDummy200";
          field.Type = TType.String;
          field.ID = 7;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(FldDummy200);
          oprot.WriteFieldEnd();
        }
        field.Name = "TGLBReturn";
        field.Type = TType.Struct;
        field.ID = 8;
        oprot.WriteFieldBegin(field);
        TGLBReturn.Write(oprot);
        oprot.WriteFieldEnd();
        // The stop marker is what ends the loop in Read on the receiving side.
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
      // Every segment, the first included, starts with a comma. A record with FldContactId 5
      // therefore prints as "TRELCONTAStruct(, FldContactId: 5, ...".
      StringBuilder __sb = new StringBuilder("TRELCONTAStruct(");
      __sb.Append(", FldContactId: ");
      __sb.Append(FldContactId);
      if (FldPointerTable != null && __isset.fldPointerTable)
      {
        __sb.Append(", FldPointerTable: ");
        __sb.Append(FldPointerTable);
      }
      if (FldPointerCd != null && __isset.fldPointerCd)
      {
        __sb.Append(", FldPointerCd: ");
        __sb.Append(FldPointerCd);
      }
      __sb.Append(", FldPointerId: ");
      __sb.Append(FldPointerId);
      __sb.Append(", FldTbl_CONTY_ID0: ");
      __sb.Append(FldTbl_CONTY_ID0);
      if (FldValue != null && __isset.fldValue)
      {
        __sb.Append(", FldValue: ");
        __sb.Append(FldValue);
      }
      if (FldDummy200 != null && __isset.fldDummy200)
      {
        __sb.Append(", FldDummy200: ");
        __sb.Append(FldDummy200);
      }
      __sb.Append(", TGLBReturn: ");
      // Null-checked, so ToString is usable on an instance whose TGLBReturn was never set.
      __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
      __sb.Append(")");
      return __sb.ToString();
    }

    /// <summary>
    /// One flag for each optional string; the four required values have none.
    /// </summary>
    [Serializable]
    public struct Isset
    {
      public bool fldPointerTable;
      public bool fldPointerCd;
      public bool fldValue;
      public bool fldDummy200;
    }

  }

}
