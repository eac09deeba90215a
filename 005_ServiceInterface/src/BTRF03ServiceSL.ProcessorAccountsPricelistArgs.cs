using System;

public partial class BTRF03ServiceSL {
  public partial class Processor : Thrift.TProcessor {
    public void REL00_GetTokenForAccount_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_GetTokenForAccount_V1_args args = new BTRF03ServiceSL.REL00_GetTokenForAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_GetTokenForAccount_V1_result result = new BTRF03ServiceSL.REL00_GetTokenForAccount_V1_result();
      try {
        result.Success = iface_.REL00_GetTokenForAccount_V1(args.PEmail);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_GetTokenForAccount_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_UpdatePasswordByToken_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_UpdatePasswordByToken_V1_args args = new BTRF03ServiceSL.REL00_UpdatePasswordByToken_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_UpdatePasswordByToken_V1_result result = new BTRF03ServiceSL.REL00_UpdatePasswordByToken_V1_result();
      try {
        result.Success = iface_.REL00_UpdatePasswordByToken_V1(args.PEmail, args.PToken, args.PPassword, args.PPasswordVerify);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_UpdatePasswordByToken_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_ActivateAccount_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_ActivateAccount_V1_args args = new BTRF03ServiceSL.REL00_ActivateAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_ActivateAccount_V1_result result = new BTRF03ServiceSL.REL00_ActivateAccount_V1_result();
      try {
        result.Success = iface_.REL00_ActivateAccount_V1(args.PEmail, args.PToken);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_ActivateAccount_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_CreateAccount_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_CreateAccount_V1_args args = new BTRF03ServiceSL.REL00_CreateAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_CreateAccount_V1_result result = new BTRF03ServiceSL.REL00_CreateAccount_V1_result();
      try {
        result.Success = iface_.REL00_CreateAccount_V1(args.PTRELCOMPA, args.PTRELDEPAR, args.PTRELEMPLO, args.PTRELCONTAStructColl, args.PEmail, args.PPassword);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_CreateAccount_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_UpdateAccount_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_UpdateAccount_V1_args args = new BTRF03ServiceSL.REL00_UpdateAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_UpdateAccount_V1_result result = new BTRF03ServiceSL.REL00_UpdateAccount_V1_result();
      try {
        result.Success = iface_.REL00_UpdateAccount_V1(args.PTRELCOMPA, args.PTRELDEPAR, args.PTRELEMPLO, args.PTRELCONTAStructColl, args.PEmail, args.PPassword);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_UpdateAccount_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_GetAccount_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_GetAccount_V1_args args = new BTRF03ServiceSL.REL00_GetAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_GetAccount_V1_result result = new BTRF03ServiceSL.REL00_GetAccount_V1_result();
      try {
        result.Success = iface_.REL00_GetAccount_V1(args.PCompanyId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_GetAccount_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void REL00_SearchForRelation_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.REL00_SearchForRelation_V1_args args = new BTRF03ServiceSL.REL00_SearchForRelation_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_SearchForRelation_V1_result result = new BTRF03ServiceSL.REL00_SearchForRelation_V1_result();
      try {
        result.Success = iface_.REL00_SearchForRelation_V1(args.PSearchOn, args.PcategoryId, args.PPointerTable, args.PPointerCd, args.PPropertyId, args.PSearchText, args.PLimit);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_SearchForRelation_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void GetCompanyOfPRPRelationUId_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.GetCompanyOfPRPRelationUId_V1_args args = new BTRF03ServiceSL.GetCompanyOfPRPRelationUId_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetCompanyOfPRPRelationUId_V1_result result = new BTRF03ServiceSL.GetCompanyOfPRPRelationUId_V1_result();
      try {
        result.Success = iface_.GetCompanyOfPRPRelationUId_V1(args.PRelationUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetCompanyOfPRPRelationUId_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void GetRELResouEndpointByRelationGuid_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.GetRELResouEndpointByRelationGuid_args args = new BTRF03ServiceSL.GetRELResouEndpointByRelationGuid_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetRELResouEndpointByRelationGuid_result result = new BTRF03ServiceSL.GetRELResouEndpointByRelationGuid_result();
      try {
        result.Success = iface_.GetRELResouEndpointByRelationGuid(args.PRELUid, args.PResourceGroup, args.PResource);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetRELResouEndpointByRelationGuid", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void GetCompanyOfPRPRelationUId_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.GetCompanyOfPRPRelationUId_args args = new BTRF03ServiceSL.GetCompanyOfPRPRelationUId_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetCompanyOfPRPRelationUId_result result = new BTRF03ServiceSL.GetCompanyOfPRPRelationUId_result();
      try {
        result.Success = iface_.GetCompanyOfPRPRelationUId(args.PRelationUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetCompanyOfPRPRelationUId", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void WIU00_SetCurrentWiuseVersionForRELCompa_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.WIU00_SetCurrentWiuseVersionForRELCompa_args args = new BTRF03ServiceSL.WIU00_SetCurrentWiuseVersionForRELCompa_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_SetCurrentWiuseVersionForRELCompa_result result = new BTRF03ServiceSL.WIU00_SetCurrentWiuseVersionForRELCompa_result();
      try {
        result.Success = iface_.WIU00_SetCurrentWiuseVersionForRELCompa(args.PRequestSource, args.PTCurrentVersion);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_SetCurrentWiuseVersionForRELCompa", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void WIU00_GetNews_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.WIU00_GetNews_args args = new BTRF03ServiceSL.WIU00_GetNews_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetNews_result result = new BTRF03ServiceSL.WIU00_GetNews_result();
      try {
        result.Success = iface_.WIU00_GetNews(args.PRequestSource, args.PLanguage);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetNews", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void WIU00_GetBatteriesWebPageSource_V1_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.WIU00_GetBatteriesWebPageSource_V1_args args = new BTRF03ServiceSL.WIU00_GetBatteriesWebPageSource_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetBatteriesWebPageSource_V1_result result = new BTRF03ServiceSL.WIU00_GetBatteriesWebPageSource_V1_result();
      try {
        result.Success = iface_.WIU00_GetBatteriesWebPageSource_V1(args.PRequestSource, args.PLanguage);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetBatteriesWebPageSource_V1", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void WIU00_GetFtpPathForOrderImages_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.WIU00_GetFtpPathForOrderImages_args args = new BTRF03ServiceSL.WIU00_GetFtpPathForOrderImages_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetFtpPathForOrderImages_result result = new BTRF03ServiceSL.WIU00_GetFtpPathForOrderImages_result();
      try {
        result.Success = iface_.WIU00_GetFtpPathForOrderImages(args.PRequestSource);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetFtpPathForOrderImages", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    public void WIU00_GetEndpointForDownloads_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
    {
      BTRF03ServiceSL.WIU00_GetEndpointForDownloads_V0_args args = new BTRF03ServiceSL.WIU00_GetEndpointForDownloads_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetEndpointForDownloads_V0_result result = new BTRF03ServiceSL.WIU00_GetEndpointForDownloads_V0_result();
      try {
        result.Success = iface_.WIU00_GetEndpointForDownloads_V0(args.PRequestSource);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetEndpointForDownloads_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

  }


  #if !SILVERLIGHT
  [Serializable]
  #endif
  public partial class INV00_GetPricelistEnpointCollByRELUid_V0_args : Thrift.Protocol.TBase
  {
    private string _pRequestSource;

    [Serializable]
    public struct Isset {
      public bool pRequestSource;
    }
    public Isset __isset;
    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRequestSource {
      get {
        return _pRequestSource;
      }
      set {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }


    public void Read (Thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == Thrift.Protocol.TType.Stop) { 
            break;
          }
          switch (field.ID)
          {
            case 3:
              if (field.Type == Thrift.Protocol.TType.String) {
                PRequestSource = iprot.ReadString();
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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

    public void Write(Thrift.Protocol.TProtocol oprot) {
      oprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("INV00_GetPricelistEnpointCollByRELUid_V0_args");
        oprot.WriteStructBegin(struc);
        Thrift.Protocol.TField field = new Thrift.Protocol.TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource";
          field.Type = Thrift.Protocol.TType.String;
          field.ID = 3;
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

    public override string ToString() {
      System.Text.StringBuilder __sb = new System.Text.StringBuilder("INV00_GetPricelistEnpointCollByRELUid_V0_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ");
        __sb.Append(PRequestSource);
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  #if !SILVERLIGHT
  [Serializable]
  #endif
  public partial class INV00_GetPricelistEnpointCollByRELUid_V0_result : Thrift.Protocol.TBase
  {
    private TINVPricelistEndpointCollStruct _success;
    private EvoException _error;

    [Serializable]
    public struct Isset {
      public bool success;
      public bool error;
    }
    public Isset __isset;
    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public TINVPricelistEndpointCollStruct Success {
      get {
        return _success;
      }
      set {
        __isset.success = true;
        this._success = value;
      }
    }

    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public EvoException Error {
      get {
        return _error;
      }
      set {
        __isset.error = true;
        this._error = value;
      }
    }


    public void Read (Thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == Thrift.Protocol.TType.Stop) { 
            break;
          }
          switch (field.ID)
          {
            case 0:
              if (field.Type == Thrift.Protocol.TType.Struct) {
                Success = new TINVPricelistEndpointCollStruct();
                Success.Read(iprot);
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 1:
              if (field.Type == Thrift.Protocol.TType.Struct) {
                Error = new EvoException();
                Error.Read(iprot);
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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

    public void Write(Thrift.Protocol.TProtocol oprot) {
      oprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("INV00_GetPricelistEnpointCollByRELUid_V0_result");
        oprot.WriteStructBegin(struc);
        Thrift.Protocol.TField field = new Thrift.Protocol.TField();
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success";
            field.Type = Thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error";
            field.Type = Thrift.Protocol.TType.Struct;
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

    public override string ToString() {
      System.Text.StringBuilder __sb = new System.Text.StringBuilder("INV00_GetPricelistEnpointCollByRELUid_V0_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success== null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error== null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  #if !SILVERLIGHT
  [Serializable]
  #endif
  public partial class GetWiuseBrandCollByRELPointer_args : Thrift.Protocol.TBase
  {
    private string _pRequestSource;
    private string _pRELUid;

    [Serializable]
    public struct Isset {
      public bool pRequestSource;
      public bool pRELUid;
    }
    public Isset __isset;
    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRequestSource {
      get {
        return _pRequestSource;
      }
      set {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }

    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRELUid {
      get {
        return _pRELUid;
      }
      set {
        __isset.pRELUid = true;
        this._pRELUid = value;
      }
    }


    public void Read (Thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == Thrift.Protocol.TType.Stop) { 
            break;
          }
          switch (field.ID)
          {
            case 3:
              if (field.Type == Thrift.Protocol.TType.String) {
                PRequestSource = iprot.ReadString();
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 4:
              if (field.Type == Thrift.Protocol.TType.String) {
                PRELUid = iprot.ReadString();
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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

    public void Write(Thrift.Protocol.TProtocol oprot) {
      oprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("GetWiuseBrandCollByRELPointer_args");
        oprot.WriteStructBegin(struc);
        Thrift.Protocol.TField field = new Thrift.Protocol.TField();
        if (PRequestSource != null && __isset.pRequestSource) {
          field.Name = "pRequestSource";
          field.Type = Thrift.Protocol.TType.String;
          field.ID = 3;
          oprot.WriteFieldBegin(field);
          oprot.WriteString(PRequestSource);
          oprot.WriteFieldEnd();
        }
        if (PRELUid != null && __isset.pRELUid) {
          field.Name = "pRELUid";
          field.Type = Thrift.Protocol.TType.String;
          field.ID = 4;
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

    public override string ToString() {
      System.Text.StringBuilder __sb = new System.Text.StringBuilder("GetWiuseBrandCollByRELPointer_args(");
      bool __first = true;
      if (PRequestSource != null && __isset.pRequestSource) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRequestSource: ");
        __sb.Append(PRequestSource);
      }
      if (PRELUid != null && __isset.pRELUid) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("PRELUid: ");
        __sb.Append(PRELUid);
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  #if !SILVERLIGHT
  [Serializable]
  #endif
  public partial class GetWiuseBrandCollByRELPointer_result : Thrift.Protocol.TBase
  {
    private TARTTRANSStructColl _success;
    private EvoException _error;

    [Serializable]
    public struct Isset {
      public bool success;
      public bool error;
    }
    public Isset __isset;
    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public TARTTRANSStructColl Success {
      get {
        return _success;
      }
      set {
        __isset.success = true;
        this._success = value;
      }
    }

    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public EvoException Error {
      get {
        return _error;
      }
      set {
        __isset.error = true;
        this._error = value;
      }
    }


    public void Read (Thrift.Protocol.TProtocol iprot)
    {
      iprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TField field;
        iprot.ReadStructBegin();
        while (true)
        {
          field = iprot.ReadFieldBegin();
          if (field.Type == Thrift.Protocol.TType.Stop) { 
            break;
          }
          switch (field.ID)
          {
            case 0:
              if (field.Type == Thrift.Protocol.TType.Struct) {
                Success = new TARTTRANSStructColl();
                Success.Read(iprot);
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            case 1:
              if (field.Type == Thrift.Protocol.TType.Struct) {
                Error = new EvoException();
                Error.Read(iprot);
              } else { 
                Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
              }
              break;
            default: 
              Thrift.Protocol.TProtocolUtil.Skip(iprot, field.Type);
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

    public void Write(Thrift.Protocol.TProtocol oprot) {
      oprot.IncrementRecursionDepth();
      try
      {
        Thrift.Protocol.TStruct struc = new Thrift.Protocol.TStruct("GetWiuseBrandCollByRELPointer_result");
        oprot.WriteStructBegin(struc);
        Thrift.Protocol.TField field = new Thrift.Protocol.TField();
        if (this.__isset.success) {
          if (Success != null) {
            field.Name = "Success";
            field.Type = Thrift.Protocol.TType.Struct;
            field.ID = 0;
            oprot.WriteFieldBegin(field);
            Success.Write(oprot);
            oprot.WriteFieldEnd();
          }
        } else if (this.__isset.error) {
          if (Error != null) {
            field.Name = "Error";
            field.Type = Thrift.Protocol.TType.Struct;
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

    public override string ToString() {
      System.Text.StringBuilder __sb = new System.Text.StringBuilder("GetWiuseBrandCollByRELPointer_result(");
      bool __first = true;
      if (Success != null && __isset.success) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Success: ");
        __sb.Append(Success== null ? "<null>" : Success.ToString());
      }
      if (Error != null && __isset.error) {
        if(!__first) { __sb.Append(", "); }
        __first = false;
        __sb.Append("Error: ");
        __sb.Append(Error== null ? "<null>" : Error.ToString());
      }
      __sb.Append(")");
      return __sb.ToString();
    }

  }


  #if !SILVERLIGHT
  [Serializable]
  #endif
  public partial class GetWiuseCategoryIdByRELPointer_args : Thrift.Protocol.TBase
  {
    private string _pRequestSource;
    private string _pRELPointerTable;
    private string _pRELPointerCD;

    public Isset __isset;
    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRequestSource {
      get {
        return _pRequestSource;
      }
      set {
        __isset.pRequestSource = true;
        this._pRequestSource = value;
      }
    }

    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRELPointerTable {
      get {
        return _pRELPointerTable;
      }
      set {
        __isset.pRELPointerTable = true;
        this._pRELPointerTable = value;
      }
    }

    #if !SILVERLIGHT
    [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2225")]
    #endif
    public string PRELPointerCD {
      get {
        return _pRELPointerCD;
      }
      set {
        __isset.pRELPointerCD = true;
        this._pRELPointerCD = value;
      }
    }

    public long PRELPointerId { get; set; }

    public GetWiuseCategoryIdByRELPointer_args() {
    }

    public GetWiuseCategoryIdByRELPointer_args(long pRELPointerId) : this() {
      this.PRELPointerId = pRELPointerId;
    }
  }
}
