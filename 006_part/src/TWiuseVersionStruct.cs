/*
 * Carries version data over a Thrift protocol: optional version and download-name strings (fields
 * 1 and 2), plus a required file-copy struct and a required return-status struct (fields 3 and 4).
 * Read dispatches on field ID, passes the nested structs to their own Read, and throws
 * INVALID_DATA after the struct end if either struct is missing. Write emits the strings only when
 * they are non-null and flagged in __isset by their setters, and it always writes both structs.
 */
using System;
using System.Text;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

[Serializable]
public class TWiuseVersionStruct : TBase
{
  private string _VersionNr;
  private string _DownloadFileName;

  /// <summary>
  /// Presence flags for the two strings; the setters raise them and nothing here lowers them.
  /// </summary>
  public Isset __isset;

  public string VersionNr
  {
    get
    {
      return _VersionNr;
    }
    set
    {
      // Raised even for null; Write and ToString still skip a null string.
      __isset.VersionNr = true;
      this._VersionNr = value;
    }
  }

  public string DownloadFileName
  {
    get
    {
      return _DownloadFileName;
    }
    set
    {
      __isset.DownloadFileName = true;
      this._DownloadFileName = value;
    }
  }

  public TFileCopyStruct TFileCopyStruct { get; set; }

  public TGLBReturnStruct TGLBReturn { get; set; }

  public TWiuseVersionStruct()
  {
  }

  /// <summary>
  /// Fills only the required structs; the strings stay unflagged, so Write omits fields 1 and 2
  /// until they are assigned.
  /// </summary>
  public TWiuseVersionStruct(TFileCopyStruct TFileCopyStruct, TGLBReturnStruct TGLBReturn) : this()
  {
    this.TFileCopyStruct = TFileCopyStruct;
    this.TGLBReturn = TGLBReturn;
  }

  [Serializable]
  public struct Isset
  {
    public bool VersionNr;
    public bool DownloadFileName;
  }

  public void Read(TProtocol iprot)
  {
    iprot.IncrementRecursionDepth();
    try
    {
      // Track only the required structs; the strings record their presence through __isset when
      // their setters run.
      bool isset_TFileCopyStruct = false;
      bool isset_TGLBReturn = false;
      TField field;
      iprot.ReadStructBegin();
      while (true)
      {
        field = iprot.ReadFieldBegin();
        if (field.Type == TType.Stop) { 
          break;
        }
        switch (field.ID)
        {
          case 1:
            if (field.Type == TType.String) {
              VersionNr = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 2:
            if (field.Type == TType.String) {
              DownloadFileName = iprot.ReadString();
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 3:
            if (field.Type == TType.Struct) {
              // A repeated field 3 builds a new instance that replaces the earlier one; a wrong
              // wire type is skipped and later causes INVALID_DATA.
              this.TFileCopyStruct = new TFileCopyStruct();
              this.TFileCopyStruct.Read(iprot);
              isset_TFileCopyStruct = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          case 4:
            if (field.Type == TType.Struct) {
              TGLBReturn = new TGLBReturnStruct();
              TGLBReturn.Read(iprot);
              isset_TGLBReturn = true;
            } else { 
              TProtocolUtil.Skip(iprot, field.Type);
            }
            break;
          default: 
            TProtocolUtil.Skip(iprot, field.Type);
            break;
        }
        iprot.ReadFieldEnd();
      }
      iprot.ReadStructEnd();
      // Checked after ReadStructEnd; members read before a failure remain on the object.
      if (!isset_TFileCopyStruct)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
      if (!isset_TGLBReturn)
        throw new TProtocolException(TProtocolException.INVALID_DATA);
    }
    finally
    {
      iprot.DecrementRecursionDepth();
    }
  }

  public void Write(TProtocol oprot) {
    oprot.IncrementRecursionDepth();
    try
    {
      TStruct struc = new TStruct("TWiuseVersionStruct");
      oprot.WriteStructBegin(struc);
      TField field = new TField();
      // Both strings are optional, so the written struct may start directly with field 3.
      if (VersionNr != null && __isset.VersionNr) {
        field.Name = "VersionNr";
        field.Type = TType.String;
        field.ID = 1;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(VersionNr);
        oprot.WriteFieldEnd();
      }
      if (DownloadFileName != null && __isset.DownloadFileName) {
        field.Name = "DownloadFileName";
        field.Type = TType.String;
        field.ID = 2;
        oprot.WriteFieldBegin(field);
        oprot.WriteString(DownloadFileName);
        oprot.WriteFieldEnd();
      }
      field.Name = "TFileCopyStruct";
      field.Type = TType.Struct;
      field.ID = 3;
      oprot.WriteFieldBegin(field);
      // Both structs are dereferenced without a null test and must be set before Write.
      this.TFileCopyStruct.Write(oprot);
      oprot.WriteFieldEnd();
      field.Name = "TGLBReturn";
      field.Type = TType.Struct;
      field.ID = 4;
      oprot.WriteFieldBegin(field);
      TGLBReturn.Write(oprot);
      oprot.WriteFieldEnd();
      oprot.WriteFieldStop();
      oprot.WriteStructEnd();
    }
    finally
    {
      oprot.DecrementRecursionDepth();
    }
  }

  public override string ToString() {
    StringBuilder __sb = new StringBuilder("TWiuseVersionStruct(");
    // __first places a comma before TFileCopyStruct only when a string was printed. With only
    // DownloadFileName f set, the text starts TWiuseVersionStruct(DownloadFileName: f,
    // TFileCopyStruct:. With neither string set, it starts TWiuseVersionStruct(TFileCopyStruct:.
    bool __first = true;
    if (VersionNr != null && __isset.VersionNr) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("VersionNr: ");
      __sb.Append(VersionNr);
    }
    if (DownloadFileName != null && __isset.DownloadFileName) {
      if(!__first) { __sb.Append(", "); }
      __first = false;
      __sb.Append("DownloadFileName: ");
      __sb.Append(DownloadFileName);
    }
    if(!__first) { __sb.Append(", "); }
    __sb.Append("TFileCopyStruct: ");
    // Null-safe, unlike Write, so an unfilled object can still be printed.
    __sb.Append(this.TFileCopyStruct== null ? "<null>" : this.TFileCopyStruct.ToString());
    __sb.Append(", TGLBReturn: ");
    __sb.Append(TGLBReturn== null ? "<null>" : TGLBReturn.ToString());
    __sb.Append(")");
    return __sb.ToString();
  }

}
