/*
 * Client-side stubs and a server-side dispatch table for a Thrift RPC service. In Client, each
 * remote operation has a send_ method, which writes a Call message (operation name, seqid_ and an
 * argument struct) to oprot_ and flushes it. Its recv_ method reads the reply from iprot_ and
 * turns it into a return value or an exception, and the public wrapper runs the two back to back.
 * Processor works the other way: its constructor fills processMap_ with operation names keyed to
 * handler delegates, so an incoming message name selects the code that serves it.
 */
using System;
using System.Collections.Generic;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

public partial class BTRF03ServiceSL {

  public partial class Client : IDisposable, Iface {

    /// <summary>
    /// Writes a REL00_GetAccount_V1 request without waiting for the answer. A caller using it
    /// directly must call recv_REL00_GetAccount_V1 on the same client before sending anything else,
    /// because recv_ reads whatever reply comes next from the shared input protocol.
    /// </summary>
    public void send_REL00_GetAccount_V1(long pCompanyId)
    {
      // The message name written here is the key the serving side looks up in processMap_, so it
      // must match the registered string exactly; seqid_ is written as it is and not changed by
      // this method.
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_GetAccount_V1", Thrift.Protocol.TMessageType.Call, seqid_));
      REL00_GetAccount_V1_args args = new REL00_GetAccount_V1_args();
      args.PCompanyId = pCompanyId;
      // Serializes the argument struct, holding the company id set above, as the body of the Call
      // message between the begin and end markers.
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      // Flushing pushes buffered request bytes onto the wire; without it a buffered transport
      // could hold the request back, and the following recv_ call would wait for a reply to a
      // request the server never got.
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Maps one reply to an outcome in a fixed order: first an Exception-typed message, then a
    /// declared success value, then the declared error, and finally a MissingResult exception when
    /// neither field arrived.
    /// </summary>
    public TRELInfoStruct recv_REL00_GetAccount_V1()
    {
      // Blocks until a reply header arrives on iprot_; only the header's message type decides what
      // is read next.
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      // An Exception-typed reply carries a TApplicationException as its body instead of a _result
      // struct, so it must be decoded with TApplicationException.Read, not with the result
      // struct's reader.
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        // Closing the message before throwing leaves iprot_ at the start of the next message, so a
        // later recv_ call does not begin reading in the middle of this one.
        iprot_.ReadMessageEnd();
        throw x;
      }
      // A fresh result struct is filled per reply, and ReadMessageEnd follows before any return or
      // throw, so the stream is always past this reply when the method exits normally or through
      // the two declared paths.
      REL00_GetAccount_V1_result result = new REL00_GetAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      // The __isset flags tell a field that was present in the reply apart from one left at its
      // default, so Success is returned only if the reply actually set it.
      if (result.__isset.success) {
        return result.Success;
      }
      // The declared service error is rethrown as the deserialized object itself, not wrapped, so
      // callers catch the service's own exception type.
      if (result.__isset.error) {
        throw result.Error;
      }
      // Reached when both flags are false; for a reference-typed return this means a reply that
      // omits the value produces this exception and never a null return value.
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "REL00_GetAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Blocking call: sends the search request, then waits for its TRELSearchCollStruct reply;
    /// exceptions from either half propagate unchanged to the caller.
    /// </summary>
    public TRELSearchCollStruct REL00_SearchForRelation_V1(short pSearchOn, long pcategoryId, string pPointerTable, string pPointerCd, long pPropertyId, string pSearchText, int pLimit)
    {
      send_REL00_SearchForRelation_V1(pSearchOn, pcategoryId, pPointerTable, pPointerCd, pPropertyId, pSearchText, pLimit);
      return recv_REL00_SearchForRelation_V1();
    }

    /// <summary>
    /// Copies each of the seven parameters one to one into the args struct. Strings such as
    /// pSearchText and pPointerTable pass through this method without checks, so handling of null
    /// or empty text is left to the args struct and the server.
    /// </summary>
    public void send_REL00_SearchForRelation_V1(short pSearchOn, long pcategoryId, string pPointerTable, string pPointerCd, long pPropertyId, string pSearchText, int pLimit)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_SearchForRelation_V1", Thrift.Protocol.TMessageType.Call, seqid_));
      REL00_SearchForRelation_V1_args args = new REL00_SearchForRelation_V1_args();
      args.PSearchOn = pSearchOn;
      args.PcategoryId = pcategoryId;
      args.PPointerTable = pPointerTable;
      args.PPointerCd = pPointerCd;
      args.PPropertyId = pPropertyId;
      args.PSearchText = pSearchText;
      // pLimit is sent exactly as given: for example, 25 travels as 25. This client imposes no
      // range on it, so zero or negative values reach the server unchanged.
      args.PLimit = pLimit;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Same reply handling as recv_REL00_GetAccount_V1; only the result struct type, the returned
    /// type and the error text differ.
    /// </summary>
    public TRELSearchCollStruct recv_REL00_SearchForRelation_V1()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_SearchForRelation_V1_result result = new REL00_SearchForRelation_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "REL00_SearchForRelation_V1 failed: unknown result");
    }

    /// <summary>
    /// The _V1 and unsuffixed GetCompanyOfPRPRelationUId calls take the same parameter but are
    /// separate wire operations with different names and return types (TRELCOMPAStruct_V1 versus
    /// TRELCOMPAStruct). Swapping one for the other changes both the handler the server dispatches
    /// to and the struct the client decodes.
    /// </summary>
    public TRELCOMPAStruct_V1 GetCompanyOfPRPRelationUId_V1(string pRelationUid)
    {
      send_GetCompanyOfPRPRelationUId_V1(pRelationUid);
      return recv_GetCompanyOfPRPRelationUId_V1();
    }

    public void send_GetCompanyOfPRPRelationUId_V1(string pRelationUid)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetCompanyOfPRPRelationUId_V1", Thrift.Protocol.TMessageType.Call, seqid_));
      GetCompanyOfPRPRelationUId_V1_args args = new GetCompanyOfPRPRelationUId_V1_args();
      args.PRelationUid = pRelationUid;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TRELCOMPAStruct_V1 recv_GetCompanyOfPRPRelationUId_V1()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      GetCompanyOfPRPRelationUId_V1_result result = new GetCompanyOfPRPRelationUId_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetCompanyOfPRPRelationUId_V1 failed: unknown result");
    }

    /// <summary>
    /// Returns a plain string; because recv_ returns only when the success flag is set, a reply
    /// without a value surfaces as a TApplicationException rather than as null.
    /// </summary>
    public string GetRELResouEndpointByRelationGuid(string pRELUid, string pResourceGroup, string pResource)
    {
      send_GetRELResouEndpointByRelationGuid(pRELUid, pResourceGroup, pResource);
      return recv_GetRELResouEndpointByRelationGuid();
    }

    public void send_GetRELResouEndpointByRelationGuid(string pRELUid, string pResourceGroup, string pResource)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetRELResouEndpointByRelationGuid", Thrift.Protocol.TMessageType.Call, seqid_));
      GetRELResouEndpointByRelationGuid_args args = new GetRELResouEndpointByRelationGuid_args();
      args.PRELUid = pRELUid;
      args.PResourceGroup = pResourceGroup;
      args.PResource = pResource;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public string recv_GetRELResouEndpointByRelationGuid()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      GetRELResouEndpointByRelationGuid_result result = new GetRELResouEndpointByRelationGuid_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetRELResouEndpointByRelationGuid failed: unknown result");
    }

    public TRELCOMPAStruct GetCompanyOfPRPRelationUId(string pRelationUid)
    {
      send_GetCompanyOfPRPRelationUId(pRelationUid);
      return recv_GetCompanyOfPRPRelationUId();
    }

    public void send_GetCompanyOfPRPRelationUId(string pRelationUid)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetCompanyOfPRPRelationUId", Thrift.Protocol.TMessageType.Call, seqid_));
      GetCompanyOfPRPRelationUId_args args = new GetCompanyOfPRPRelationUId_args();
      args.PRelationUid = pRelationUid;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TRELCOMPAStruct recv_GetCompanyOfPRPRelationUId()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      GetCompanyOfPRPRelationUId_result result = new GetCompanyOfPRPRelationUId_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetCompanyOfPRPRelationUId failed: unknown result");
    }

    /// <summary>
    /// Sends the request source and version text and returns the server's TGLBReturnStruct
    /// unexamined, so any status that struct carries must be checked by the caller.
    /// </summary>
    public TGLBReturnStruct WIU00_SetCurrentWiuseVersionForRELCompa(string pRequestSource, string pTCurrentVersion)
    {
      send_WIU00_SetCurrentWiuseVersionForRELCompa(pRequestSource, pTCurrentVersion);
      return recv_WIU00_SetCurrentWiuseVersionForRELCompa();
    }

    public void send_WIU00_SetCurrentWiuseVersionForRELCompa(string pRequestSource, string pTCurrentVersion)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_SetCurrentWiuseVersionForRELCompa", Thrift.Protocol.TMessageType.Call, seqid_));
      WIU00_SetCurrentWiuseVersionForRELCompa_args args = new WIU00_SetCurrentWiuseVersionForRELCompa_args();
      args.PRequestSource = pRequestSource;
      args.PTCurrentVersion = pTCurrentVersion;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_SetCurrentWiuseVersionForRELCompa()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      WIU00_SetCurrentWiuseVersionForRELCompa_result result = new WIU00_SetCurrentWiuseVersionForRELCompa_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WIU00_SetCurrentWiuseVersionForRELCompa failed: unknown result");
    }

    /// <summary>
    /// pRequestSource and pLanguage are forwarded untouched, so the accepted format of the language
    /// value is whatever the server accepts.
    /// </summary>
    public string WIU00_GetNews(string pRequestSource, string pLanguage)
    {
      send_WIU00_GetNews(pRequestSource, pLanguage);
      return recv_WIU00_GetNews();
    }

    public void send_WIU00_GetNews(string pRequestSource, string pLanguage)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetNews", Thrift.Protocol.TMessageType.Call, seqid_));
      WIU00_GetNews_args args = new WIU00_GetNews_args();
      args.PRequestSource = pRequestSource;
      args.PLanguage = pLanguage;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public string recv_WIU00_GetNews()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      WIU00_GetNews_result result = new WIU00_GetNews_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WIU00_GetNews failed: unknown result");
    }

    public string WIU00_GetBatteriesWebPageSource_V1(string pRequestSource, string pLanguage)
    {
      send_WIU00_GetBatteriesWebPageSource_V1(pRequestSource, pLanguage);
      return recv_WIU00_GetBatteriesWebPageSource_V1();
    }

    public void send_WIU00_GetBatteriesWebPageSource_V1(string pRequestSource, string pLanguage)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetBatteriesWebPageSource_V1", Thrift.Protocol.TMessageType.Call, seqid_));
      WIU00_GetBatteriesWebPageSource_V1_args args = new WIU00_GetBatteriesWebPageSource_V1_args();
      args.PRequestSource = pRequestSource;
      args.PLanguage = pLanguage;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public string recv_WIU00_GetBatteriesWebPageSource_V1()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      WIU00_GetBatteriesWebPageSource_V1_result result = new WIU00_GetBatteriesWebPageSource_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WIU00_GetBatteriesWebPageSource_V1 failed: unknown result");
    }

    /// <summary>
    /// Returns the path string from the reply as is; no validation or normalization happens on the
    /// client side.
    /// </summary>
    public string WIU00_GetFtpPathForOrderImages(string pRequestSource)
    {
      send_WIU00_GetFtpPathForOrderImages(pRequestSource);
      return recv_WIU00_GetFtpPathForOrderImages();
    }

    public void send_WIU00_GetFtpPathForOrderImages(string pRequestSource)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetFtpPathForOrderImages", Thrift.Protocol.TMessageType.Call, seqid_));
      WIU00_GetFtpPathForOrderImages_args args = new WIU00_GetFtpPathForOrderImages_args();
      args.PRequestSource = pRequestSource;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public string recv_WIU00_GetFtpPathForOrderImages()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      WIU00_GetFtpPathForOrderImages_result result = new WIU00_GetFtpPathForOrderImages_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WIU00_GetFtpPathForOrderImages failed: unknown result");
    }

    /// <summary>
    /// Takes only pRequestSource; everything about the endpoint comes back inside the
    /// TGLBReturnStruct, which the caller has to unpack.
    /// </summary>
    public TGLBReturnStruct WIU00_GetEndpointForDownloads_V0(string pRequestSource)
    {
      send_WIU00_GetEndpointForDownloads_V0(pRequestSource);
      return recv_WIU00_GetEndpointForDownloads_V0();
    }

    public void send_WIU00_GetEndpointForDownloads_V0(string pRequestSource)
    {
      oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetEndpointForDownloads_V0", Thrift.Protocol.TMessageType.Call, seqid_));
      WIU00_GetEndpointForDownloads_V0_args args = new WIU00_GetEndpointForDownloads_V0_args();
      args.PRequestSource = pRequestSource;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_GetEndpointForDownloads_V0()
    {
      Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == Thrift.Protocol.TMessageType.Exception) {
        Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      WIU00_GetEndpointForDownloads_V0_result result = new WIU00_GetEndpointForDownloads_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WIU00_GetEndpointForDownloads_V0 failed: unknown result");
    }

  }
  public partial class Processor : Thrift.TProcessor {
    /// <summary>
    /// Stores the service implementation and registers one handler per operation name, 72 entries
    /// in all, each key paired with the handler whose name is that key plus _Process.
    /// </summary>
    public Processor(Iface iface)
    {
      iface_ = iface;
      // Assigning through the indexer adds or replaces, so a name registered twice keeps the later
      // handler instead of throwing. Keys use the default ordinal, case-sensitive string
      // comparison, so a request name differing only in case finds no entry.
      processMap_["INV00_GetPricelistEnpointCollByRELUid_V0"] = INV00_GetPricelistEnpointCollByRELUid_V0_Process;
      processMap_["GetWiuseBrandCollByRELPointer"] = GetWiuseBrandCollByRELPointer_Process;
      processMap_["GetWiuseCategoryIdByRELPointer"] = GetWiuseCategoryIdByRELPointer_Process;
      processMap_["REL00_GetWiuseRightsByRELUID_V0"] = REL00_GetWiuseRightsByRELUID_V0_Process;
      processMap_["GetWiuseParamsByRELPointer"] = GetWiuseParamsByRELPointer_Process;
      processMap_["ORD00_GetOrdersByCustomerAndDateTimeRange_V2"] = ORD00_GetOrdersByCustomerAndDateTimeRange_V2_Process;
      processMap_["ORD00_GetOrdersByTPRPPRPVAStruct"] = ORD00_GetOrdersByTPRPPRPVAStruct_Process;
      processMap_["ORD00_GetCompleteOrderAndDetailInformation"] = ORD00_GetCompleteOrderAndDetailInformation_Process;
      processMap_["ORD00_GetOrdersByCustomerAndArticleName"] = ORD00_GetOrdersByCustomerAndArticleName_Process;
      processMap_["INV00_GetPricelistParametersByRELUid_V0"] = INV00_GetPricelistParametersByRELUid_V0_Process;
      processMap_["WMS01_GetStockInformationByArticleName_V2"] = WMS01_GetStockInformationByArticleName_V2_Process;
      processMap_["WMS01_GetStockInformationByArticleName_V3"] = WMS01_GetStockInformationByArticleName_V3_Process;
      // Versioned names such as ORD00_SendOrder_V3, _V4 and _V5 are separate keys, so each version
      // name dispatches to its own handler and callers built against any of those versions can
      // still be routed.
      processMap_["ORD00_SendOrder_V4"] = ORD00_SendOrder_V4_Process;
      processMap_["ORD00_SendOrder_V5"] = ORD00_SendOrder_V5_Process;
      processMap_["GetDocsByPointerAndPeriod"] = GetDocsByPointerAndPeriod_Process;
      processMap_["GetDocumentByDocGUID"] = GetDocumentByDocGUID_Process;
      processMap_["INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2"] = INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_Process;
      processMap_["WIU00_CalculateArticlePricesInclAlternatives_V2"] = WIU00_CalculateArticlePricesInclAlternatives_V2_Process;
      processMap_["WIU00_PPSetReservedArticle_V0"] = WIU00_PPSetReservedArticle_V0_Process;
      processMap_["WIU00_PPSetReleaseReserved_V0"] = WIU00_PPSetReleaseReserved_V0_Process;
      processMap_["WIU00_GetWIUCompaCollObsByEmail_V0"] = WIU00_GetWIUCompaCollObsByEmail_V0_Process;
      processMap_["WIU00_RegisterWIUCompa_V0"] = WIU00_RegisterWIUCompa_V0_Process;
      processMap_["WIU00_UnregisterWIUCompa_V0"] = WIU00_UnregisterWIUCompa_V0_Process;
      processMap_["WIU00_CreateRELDepar_V0"] = WIU00_CreateRELDepar_V0_Process;
      processMap_["WIU00_UpdateRELDeparStateCd_V0"] = WIU00_UpdateRELDeparStateCd_V0_Process;
      processMap_["WIU00_GetDeliveryAddressesByRELUid_V0"] = WIU00_GetDeliveryAddressesByRELUid_V0_Process;
      processMap_["WIU00_GetKeyPerformanceIndexes_V0"] = WIU00_GetKeyPerformanceIndexes_V0_Process;
      processMap_["GetWMSRETRSCollForCustomer"] = GetWMSRETRSCollForCustomer_Process;
      processMap_["GetRetourCollOfCustomer"] = GetRetourCollOfCustomer_Process;
      processMap_["AddRetourReasonWithExtraInfo"] = AddRetourReasonWithExtraInfo_Process;
      processMap_["GetUNIASInformationForCustomer"] = GetUNIASInformationForCustomer_Process;
      processMap_["GetWMSRETRSCollOfLanguageCd"] = GetWMSRETRSCollOfLanguageCd_Process;
      processMap_["EIF00_RequestStockByArticleName_V0"] = EIF00_RequestStockByArticleName_V0_Process;
      processMap_["EIF00_GetStockResultByRequestUid_V0"] = EIF00_GetStockResultByRequestUid_V0_Process;
      processMap_["EIF00_GetStockStatistics_V0"] = EIF00_GetStockStatistics_V0_Process;
      processMap_["GetARTTransCollByType"] = GetARTTransCollByType_Process;
      processMap_["GetImageFromUri"] = GetImageFromUri_Process;
      processMap_["ART02_RegistrateSearchByVIN"] = ART02_RegistrateSearchByVIN_Process;
      processMap_["ART02_GetARTArticCollObsByNameFromRepository"] = ART02_GetARTArticCollObsByNameFromRepository_Process;
      processMap_["INV00_GetINVPriceGroupByRelAndCat"] = INV00_GetINVPriceGroupByRelAndCat_Process;
      processMap_["INV00_GetCustomerCurrencyByRELUid_V0"] = INV00_GetCustomerCurrencyByRELUid_V0_Process;
      processMap_["INV00_AssignRelationToPriceGroup_V1"] = INV00_AssignRelationToPriceGroup_V1_Process;
      processMap_["CalculateArticlePricesFromListOfArticles_V1"] = CalculateArticlePricesFromListOfArticles_V1_Process;
      processMap_["GetAlternativePriceCollByOriginalArticleName_V3"] = GetAlternativePriceCollByOriginalArticleName_V3_Process;
      processMap_["RequestLicense"] = RequestLicense_Process;
      processMap_["ORD00_GetOrderLineStatusForCustomer"] = ORD00_GetOrderLineStatusForCustomer_Process;
      processMap_["ORD00_GetKeepOrCancels_V0"] = ORD00_GetKeepOrCancels_V0_Process;
      processMap_["ORD00_KeepOrCancelOrderLine_V0"] = ORD00_KeepOrCancelOrderLine_V0_Process;
      processMap_["ORD00_SendOrder_V3"] = ORD00_SendOrder_V3_Process;
      processMap_["ORD00_UpdateOrderStatus_V1"] = ORD00_UpdateOrderStatus_V1_Process;
      processMap_["ORD00_UpdateOrderPropertyValues_V0"] = ORD00_UpdateOrderPropertyValues_V0_Process;
      processMap_["ORD00_GetOrdersByCustomerAndDateTimeRange"] = ORD00_GetOrdersByCustomerAndDateTimeRange_Process;
      processMap_["ORD00_GetCompleteOrderAndDetailInformation_V2"] = ORD00_GetCompleteOrderAndDetailInformation_V2_Process;
      processMap_["GetRELCompaByRelUid"] = GetRELCompaByRelUid_Process;
      processMap_["GetChildrenByRelPointer"] = GetChildrenByRelPointer_Process;
      processMap_["REL00_LogInAccount_V1"] = REL00_LogInAccount_V1_Process;
      processMap_["REL00_SetTokenForAccount_V1"] = REL00_SetTokenForAccount_V1_Process;
      processMap_["REL00_GetTokenForAccount_V1"] = REL00_GetTokenForAccount_V1_Process;
      processMap_["REL00_UpdatePasswordByToken_V1"] = REL00_UpdatePasswordByToken_V1_Process;
      processMap_["REL00_ActivateAccount_V1"] = REL00_ActivateAccount_V1_Process;
      processMap_["REL00_CreateAccount_V1"] = REL00_CreateAccount_V1_Process;
      processMap_["REL00_UpdateAccount_V1"] = REL00_UpdateAccount_V1_Process;
      // These last ten keys are exactly the ten operation names the Client above writes in its
      // send_ methods, so a request from that Client finds its handler here by exact match.
      processMap_["REL00_GetAccount_V1"] = REL00_GetAccount_V1_Process;
      processMap_["REL00_SearchForRelation_V1"] = REL00_SearchForRelation_V1_Process;
      processMap_["GetCompanyOfPRPRelationUId_V1"] = GetCompanyOfPRPRelationUId_V1_Process;
      processMap_["GetRELResouEndpointByRelationGuid"] = GetRELResouEndpointByRelationGuid_Process;
      processMap_["GetCompanyOfPRPRelationUId"] = GetCompanyOfPRPRelationUId_Process;
      processMap_["WIU00_SetCurrentWiuseVersionForRELCompa"] = WIU00_SetCurrentWiuseVersionForRELCompa_Process;
      processMap_["WIU00_GetNews"] = WIU00_GetNews_Process;
      processMap_["WIU00_GetBatteriesWebPageSource_V1"] = WIU00_GetBatteriesWebPageSource_V1_Process;
      processMap_["WIU00_GetFtpPathForOrderImages"] = WIU00_GetFtpPathForOrderImages_Process;
      // Registration order does not affect lookup, since dispatch goes by exact key and not by
      // position.
      processMap_["WIU00_GetEndpointForDownloads_V0"] = WIU00_GetEndpointForDownloads_V0_Process;
    }

    /// <summary>
    /// The signature every handler shares: the incoming sequence id, which a handler can use in its
    /// reply, plus the input and output protocols of the current exchange.
    /// </summary>
    protected delegate void ProcessFunction(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot);
    /// <summary>
    /// Set once in the constructor; it holds the Iface implementation that the registered handlers
    /// have access to.
    /// </summary>
    private Iface iface_;
    /// <summary>
    /// Field initializers run before the constructor body, so the dictionary already exists when
    /// the constructor fills it; being protected, it can also be extended or overridden by derived
    /// classes.
    /// </summary>
    protected Dictionary<string, ProcessFunction> processMap_ = new Dictionary<string, ProcessFunction>();
  }

}
