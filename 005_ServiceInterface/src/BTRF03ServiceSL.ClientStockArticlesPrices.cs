/*
 * Client-side stubs for a set of remote Thrift calls covering customer information, stock
 * requests, article lookups, pricing, licensing and order-line status. Each call is split into a
 * send method and a recv method. The send method writes a Call message and its arguments struct to
 * oprot_, then flushes the transport. The recv method reads the reply from iprot_ and unwraps its
 * result struct. The synchronous public method for each call runs send and then recv, so it waits
 * for the reply before returning. All of them share the client's oprot_, iprot_ and seqid_ fields,
 * and each recv must follow its own send.
 */
using System;
using System.Collections.Generic;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

#pragma warning disable SA1205 // Partial elements should declare access
#pragma warning disable SA1402 // Single element per file
#pragma warning disable CA1716 // don't complain about VB keywords

public partial class BTRF03ServiceSL
{
  public partial class Client : IDisposable, BTRF03ServiceSL.Iface
  {
    /// <summary>
    /// Reads the reply to GetUNIASInformationForCustomer and consumes the next whole message from
    /// iprot_, so it must run only after that request has been sent. It returns the success value,
    /// rethrows the service's declared error, or throws MissingResult when the reply carries
    /// neither.
    /// </summary>
    public TWMSReturnInfoCollStruct recv_GetUNIASInformationForCustomer()
    {
      {
        // The header is read first so its type can choose the path before any result fields are
        // touched. Only the type is inspected; the header's name and sequence id play no part in
        // what happens next.
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          // An Exception-type reply carries a TApplicationException in place of the result struct.
          // It is read from the stream first, so the payload is consumed before anything is
          // thrown.
          TApplicationException x = TApplicationException.Read(iprot_);
          // Closing the message before throwing leaves the input protocol at a message boundary,
          // so the next recv on this client starts on a fresh header and not on leftover bytes.
          iprot_.ReadMessageEnd();
          throw x;
        }
        // The result struct for this call holds a success field and an error field. Its __isset
        // flags record which of them actually appeared on the wire while Read ran.
        var result = new GetUNIASInformationForCustomer_result();
        result.Read(iprot_);
        // ReadMessageEnd runs before the flags are examined, so the message is fully consumed on
        // every one of the three exits below.
        iprot_.ReadMessageEnd();
        // Success is tested before error. A reply that set both flags would therefore return the
        // value, and the error would never be thrown.
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          // The declared service error arrives as an ordinary field of the result struct and is
          // thrown exactly as read, so callers catch that type rather than a
          // TApplicationException.
          throw result.Error;
        }
        // Reached when neither flag is set, for example when the server returns an empty result
        // struct. The message names the call so the caller can tell which request lost its result.
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetUNIASInformationForCustomer failed: unknown result");
      }
    }
    /// <summary>
    /// Synchronous entry point for a language-code lookup. Any exception raised by send or recv
    /// propagates unchanged, and nothing here retries the call.
    /// </summary>
    public TWMSRETRSCollStruct GetWMSRETRSCollOfLanguageCd(string pLanguageCd)
    {
        {
      send_GetWMSRETRSCollOfLanguageCd(pLanguageCd);
      return recv_GetWMSRETRSCollOfLanguageCd();
        }
    }
    /// <summary>
    /// Starts one Call message whose name string must match the server's method name exactly,
    /// because Thrift dispatches by that name. The message is tagged with the current seqid_.
    /// </summary>
    public void send_GetWMSRETRSCollOfLanguageCd(string pLanguageCd)
    {
      oprot_.WriteMessageBegin(new TMessage("GetWMSRETRSCollOfLanguageCd", TMessageType.Call, seqid_));
      var args = new GetWMSRETRSCollOfLanguageCd_args();
      args.PLanguageCd = pLanguageCd;
      // The arguments struct is written between WriteMessageBegin and WriteMessageEnd. That keeps
      // the message framing balanced around the body.
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      // Flushing pushes any buffered request bytes out. Without it, a buffered transport could
      // hold the request while recv waits for a reply the server was never asked for.
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Same reply handling as the other recv methods. The unwrapped value is the
    /// TWMSRETRSCollStruct from GetWMSRETRSCollOfLanguageCd_result.
    /// </summary>
    public TWMSRETRSCollStruct recv_GetWMSRETRSCollOfLanguageCd()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new GetWMSRETRSCollOfLanguageCd_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        // A null collection can still be returned here if the server sent the success field with
        // no content. The flag only says the field was present.
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetWMSRETRSCollOfLanguageCd failed: unknown result");
      }
    }
    /// <summary>
    /// Sends pRELUid together with a list of article names and returns the TGLBReturnStruct exactly
    /// as read from the reply. No field of it is inspected on the client.
    /// </summary>
    public TGLBReturnStruct EIF00_RequestStockByArticleName_V0(string pRELUid, List<string> pArticleNameArray)
    {
        {
      send_EIF00_RequestStockByArticleName_V0(pRELUid, pArticleNameArray);
      return recv_EIF00_RequestStockByArticleName_V0();
        }
    }
    public void send_EIF00_RequestStockByArticleName_V0(string pRELUid, List<string> pArticleNameArray)
    {
      // Every send method in this client follows the same order: header, args, end, flush.
      // Changing the order would leave the message unframed or unsent.
      oprot_.WriteMessageBegin(new TMessage("EIF00_RequestStockByArticleName_V0", TMessageType.Call, seqid_));
      var args = new EIF00_RequestStockByArticleName_V0_args();
      args.PRELUid = pRELUid;
      // The whole name list travels inside the single args struct, so one call carries every name
      // rather than one round trip per article.
      args.PArticleNameArray = pArticleNameArray;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reads the reply to the stock request. Errors take the same three routes as every other recv:
    /// application exception, declared error, or missing result.
    /// </summary>
    public TGLBReturnStruct recv_EIF00_RequestStockByArticleName_V0()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new EIF00_RequestStockByArticleName_V0_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "EIF00_RequestStockByArticleName_V0 failed: unknown result");
      }
    }
    /// <summary>
    /// Fetches a stock result for pRequestUid under pRELUid. pSummarize is passed through
    /// untouched, and its effect is decided by the server, not here.
    /// </summary>
    public TEIFStockResultStruct EIF00_GetStockResultByRequestUid_V0(string pRELUid, string pRequestUid, bool pSummarize)
    {
        {
      send_EIF00_GetStockResultByRequestUid_V0(pRELUid, pRequestUid, pSummarize);
      return recv_EIF00_GetStockResultByRequestUid_V0();
        }
    }
    public void send_EIF00_GetStockResultByRequestUid_V0(string pRELUid, string pRequestUid, bool pSummarize)
    {
      oprot_.WriteMessageBegin(new TMessage("EIF00_GetStockResultByRequestUid_V0", TMessageType.Call, seqid_));
      var args = new EIF00_GetStockResultByRequestUid_V0_args();
      args.PRELUid = pRELUid;
      args.PRequestUid = pRequestUid;
      // The bool is written as a field of the args struct alongside the two strings, so all three
      // arrive in one message.
      args.PSummarize = pSummarize;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns a TEIFStockResultStruct. An application-level failure on the server surfaces here as
    /// a TApplicationException rather than as a partly filled result.
    /// </summary>
    public TEIFStockResultStruct recv_EIF00_GetStockResultByRequestUid_V0()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new EIF00_GetStockResultByRequestUid_V0_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "EIF00_GetStockResultByRequestUid_V0 failed: unknown result");
      }
    }
    /// <summary>
    /// Parameterless call, yet it still runs the full send-then-recv round trip.
    /// </summary>
    public TEIFStockStatisticsStruct EIF00_GetStockStatistics_V0()
    {
        {
      send_EIF00_GetStockStatistics_V0();
      return recv_EIF00_GetStockStatistics_V0();
        }
    }
    public void send_EIF00_GetStockStatistics_V0()
    {
      oprot_.WriteMessageBegin(new TMessage("EIF00_GetStockStatistics_V0", TMessageType.Call, seqid_));
      // An empty args struct is still written, so this message body has the same shape as every
      // other call and the server can read it the same way.
      var args = new EIF00_GetStockStatistics_V0_args();
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reads the statistics reply. Because the request had no arguments, any error comes back only
    /// through the reply paths below.
    /// </summary>
    public TEIFStockStatisticsStruct recv_EIF00_GetStockStatistics_V0()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new EIF00_GetStockStatistics_V0_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "EIF00_GetStockStatistics_V0 failed: unknown result");
      }
    }
    /// <summary>
    /// Looks up a transaction collection by pRequestSource and pType. Both strings go out
    /// unchanged, and no validation of either happens on the client side.
    /// </summary>
    public TARTTRANSStructColl GetARTTransCollByType(string pRequestSource, string pType)
    {
        {
      send_GetARTTransCollByType(pRequestSource, pType);
      return recv_GetARTTransCollByType();
        }
    }
    public void send_GetARTTransCollByType(string pRequestSource, string pType)
    {
      // The message name is a literal that must stay identical to the server's method name,
      // independent of the C# method name beside it.
      oprot_.WriteMessageBegin(new TMessage("GetARTTransCollByType", TMessageType.Call, seqid_));
      var args = new GetARTTransCollByType_args();
      args.PRequestSource = pRequestSource;
      args.PType = pType;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the TARTTRANSStructColl read from the reply, or throws one of the three exception
    /// kinds.
    /// </summary>
    public TARTTRANSStructColl recv_GetARTTransCollByType()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new GetARTTransCollByType_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetARTTransCollByType failed: unknown result");
      }
    }
    /// <summary>
    /// Passes pUri to the server as a plain string. The client opens no connection to that URI
    /// itself; only the image data carried in the reply comes back.
    /// </summary>
    public TImageStruct GetImageFromUri(string pRequestSource, string pUri)
    {
        {
      send_GetImageFromUri(pRequestSource, pUri);
      return recv_GetImageFromUri();
        }
    }
    public void send_GetImageFromUri(string pRequestSource, string pUri)
    {
      oprot_.WriteMessageBegin(new TMessage("GetImageFromUri", TMessageType.Call, seqid_));
      var args = new GetImageFromUri_args();
      args.PRequestSource = pRequestSource;
      args.PUri = pUri;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// The returned TImageStruct is whatever the server put in the success field. Nothing is
    /// decoded or checked here.
    /// </summary>
    public TImageStruct recv_GetImageFromUri()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new GetImageFromUri_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetImageFromUri failed: unknown result");
      }
    }
    /// <summary>
    /// Registers a VIN search. pRELPointerId is a long and pSearchPlatform a short, matching
    /// Thrift's i64 and i16 wire types; a platform value above 32767 cannot be passed without an
    /// explicit cast at the call site.
    /// </summary>
    public TGLBReturnStruct ART02_RegistrateSearchByVIN(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pVIN, short pSearchPlatform)
    {
        {
      send_ART02_RegistrateSearchByVIN(pSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pVIN, pSearchPlatform);
      return recv_ART02_RegistrateSearchByVIN();
        }
    }
    public void send_ART02_RegistrateSearchByVIN(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pVIN, short pSearchPlatform)
    {
      oprot_.WriteMessageBegin(new TMessage("ART02_RegistrateSearchByVIN", TMessageType.Call, seqid_));
      var args = new ART02_RegistrateSearchByVIN_args();
      args.PSource = pSource;
      // The three RELPointer values (table, code and id) are set side by side. The same trio
      // appears in several calls below, so they are sent as a group each time.
      args.PRELPointerTable = pRELPointerTable;
      args.PRELPointerCd = pRELPointerCd;
      args.PRELPointerId = pRELPointerId;
      args.PVIN = pVIN;
      args.PSearchPlatform = pSearchPlatform;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the TGLBReturnStruct from the reply. A missing result throws rather than returning
    /// null.
    /// </summary>
    public TGLBReturnStruct recv_ART02_RegistrateSearchByVIN()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new ART02_RegistrateSearchByVIN_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ART02_RegistrateSearchByVIN failed: unknown result");
      }
    }
    /// <summary>
    /// Searches articles by name. pLimit is a short, so the largest limit a caller can express is
    /// 32767, and it is sent as given with no clamping here.
    /// </summary>
    public TARTARTICStructColl ART02_GetARTArticCollObsByNameFromRepository(string pRequestSource, short pLimit, string pSearchName)
    {
        {
      send_ART02_GetARTArticCollObsByNameFromRepository(pRequestSource, pLimit, pSearchName);
      return recv_ART02_GetARTArticCollObsByNameFromRepository();
        }
    }
    public void send_ART02_GetARTArticCollObsByNameFromRepository(string pRequestSource, short pLimit, string pSearchName)
    {
      oprot_.WriteMessageBegin(new TMessage("ART02_GetARTArticCollObsByNameFromRepository", TMessageType.Call, seqid_));
      var args = new ART02_GetARTArticCollObsByNameFromRepository_args();
      args.PRequestSource = pRequestSource;
      args.PLimit = pLimit;
      args.PSearchName = pSearchName;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// The collection returned is a new object read from the reply. The caller's arguments are
    /// never modified by it.
    /// </summary>
    public TARTARTICStructColl recv_ART02_GetARTArticCollObsByNameFromRepository()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new ART02_GetARTArticCollObsByNameFromRepository_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ART02_GetARTArticCollObsByNameFromRepository failed: unknown result");
      }
    }
    /// <summary>
    /// Looks up a price group for a relation and an article category id. The two long ids are
    /// written as 64-bit fields, so values beyond the int range pass intact.
    /// </summary>
    public TINVRELCPStruct INV00_GetINVPriceGroupByRelAndCat(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, long pTBL_ARTCATEG_ID)
    {
        {
      send_INV00_GetINVPriceGroupByRelAndCat(pSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pTBL_ARTCATEG_ID);
      return recv_INV00_GetINVPriceGroupByRelAndCat();
        }
    }
    public void send_INV00_GetINVPriceGroupByRelAndCat(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, long pTBL_ARTCATEG_ID)
    {
      oprot_.WriteMessageBegin(new TMessage("INV00_GetINVPriceGroupByRelAndCat", TMessageType.Call, seqid_));
      var args = new INV00_GetINVPriceGroupByRelAndCat_args();
      args.PSource = pSource;
      args.PRELPointerTable = pRELPointerTable;
      args.PRELPointerCd = pRELPointerCd;
      args.PRELPointerId = pRELPointerId;
      args.PTBL_ARTCATEG_ID = pTBL_ARTCATEG_ID;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns a TINVRELCPStruct. The declared error and the application exception stay
    /// distinguishable to callers because they are thrown as different types.
    /// </summary>
    public TINVRELCPStruct recv_INV00_GetINVPriceGroupByRelAndCat()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new INV00_GetINVPriceGroupByRelAndCat_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "INV00_GetINVPriceGroupByRelAndCat failed: unknown result");
      }
    }
    /// <summary>
    /// The only call in this group that returns a plain string. The method name mentions a RELUid,
    /// but the only thing sent is pRequestSource.
    /// </summary>
    public string INV00_GetCustomerCurrencyByRELUid_V0(string pRequestSource)
    {
        {
      send_INV00_GetCustomerCurrencyByRELUid_V0(pRequestSource);
      return recv_INV00_GetCustomerCurrencyByRELUid_V0();
        }
    }
    public void send_INV00_GetCustomerCurrencyByRELUid_V0(string pRequestSource)
    {
      oprot_.WriteMessageBegin(new TMessage("INV00_GetCustomerCurrencyByRELUid_V0", TMessageType.Call, seqid_));
      var args = new INV00_GetCustomerCurrencyByRELUid_V0_args();
      args.PRequestSource = pRequestSource;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// The string is returned whenever the success flag is set, so an empty string from the server
    /// comes back as a value, not as an error.
    /// </summary>
    public string recv_INV00_GetCustomerCurrencyByRELUid_V0()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new INV00_GetCustomerCurrencyByRELUid_V0_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "INV00_GetCustomerCurrencyByRELUid_V0 failed: unknown result");
      }
    }
    /// <summary>
    /// Assigns a relation to a price group. It takes pCategoryId and pCountryCode along with the
    /// RELPointer trio and the source string.
    /// </summary>
    public TGLBReturnStruct INV00_AssignRelationToPriceGroup_V1(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, long pCategoryId, string pCountryCode)
    {
        {
      send_INV00_AssignRelationToPriceGroup_V1(pSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pCategoryId, pCountryCode);
      return recv_INV00_AssignRelationToPriceGroup_V1();
        }
    }
    public void send_INV00_AssignRelationToPriceGroup_V1(string pSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, long pCategoryId, string pCountryCode)
    {
      oprot_.WriteMessageBegin(new TMessage("INV00_AssignRelationToPriceGroup_V1", TMessageType.Call, seqid_));
      var args = new INV00_AssignRelationToPriceGroup_V1_args();
      args.PSource = pSource;
      args.PRELPointerTable = pRELPointerTable;
      args.PRELPointerCd = pRELPointerCd;
      args.PRELPointerId = pRELPointerId;
      args.PCategoryId = pCategoryId;
      args.PCountryCode = pCountryCode;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Success here is a TGLBReturnStruct. Any status fields inside it are left for the caller to
    /// check.
    /// </summary>
    public TGLBReturnStruct recv_INV00_AssignRelationToPriceGroup_V1()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new INV00_AssignRelationToPriceGroup_V1_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "INV00_AssignRelationToPriceGroup_V1 failed: unknown result");
      }
    }
    /// <summary>
    /// Sends a whole pricing collection and gets back a collection of the same type. The reply is a
    /// newly read object, so callers must use the return value; the argument they passed is not
    /// updated in place.
    /// </summary>
    public TBINVPricingGroupInfoSLTCollStruct_V1 CalculateArticlePricesFromListOfArticles_V1(string pSource, string pCustRELPointerTable, string pCustRELPointerCd, long pCustRELPointerId, long pArticleCategoryId, long pSalesCategoryId, string pCurrency, TBINVPricingGroupInfoSLTCollStruct_V1 pTBINVPricingGroupInfoSLTColl_V1)
    {
        {
      send_CalculateArticlePricesFromListOfArticles_V1(pSource, pCustRELPointerTable, pCustRELPointerCd, pCustRELPointerId, pArticleCategoryId, pSalesCategoryId, pCurrency, pTBINVPricingGroupInfoSLTColl_V1);
      return recv_CalculateArticlePricesFromListOfArticles_V1();
        }
    }
    public void send_CalculateArticlePricesFromListOfArticles_V1(string pSource, string pCustRELPointerTable, string pCustRELPointerCd, long pCustRELPointerId, long pArticleCategoryId, long pSalesCategoryId, string pCurrency, TBINVPricingGroupInfoSLTCollStruct_V1 pTBINVPricingGroupInfoSLTColl_V1)
    {
      oprot_.WriteMessageBegin(new TMessage("CalculateArticlePricesFromListOfArticles_V1", TMessageType.Call, seqid_));
      var args = new CalculateArticlePricesFromListOfArticles_V1_args();
      args.PSource = pSource;
      args.PCustRELPointerTable = pCustRELPointerTable;
      args.PCustRELPointerCd = pCustRELPointerCd;
      args.PCustRELPointerId = pCustRELPointerId;
      args.PArticleCategoryId = pArticleCategoryId;
      args.PSalesCategoryId = pSalesCategoryId;
      args.PCurrency = pCurrency;
      // The input collection is the last field of the args struct and is written in the same
      // message as the customer, category and currency values.
      args.PTBINVPricingGroupInfoSLTColl_V1 = pTBINVPricingGroupInfoSLTColl_V1;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reads the priced collection. If the server omits it, the caller gets MissingResult rather
    /// than the original input back.
    /// </summary>
    public TBINVPricingGroupInfoSLTCollStruct_V1 recv_CalculateArticlePricesFromListOfArticles_V1()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new CalculateArticlePricesFromListOfArticles_V1_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "CalculateArticlePricesFromListOfArticles_V1 failed: unknown result");
      }
    }
    /// <summary>
    /// Ten arguments in all: source, article name, customer RELPointer trio, article and sales
    /// category ids, currency, country and language. They must be passed in exactly this order,
    /// because several neighbours share the string type and are easy to swap.
    /// </summary>
    public TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 GetAlternativePriceCollByOriginalArticleName_V3(string pSource, string pArticleName, string pCustRELPointerTable, string pCustRELPointerCd, long pCustRELPointerId, long pArticleCategoryId, long pSalesCategory, string pCurrency, string pCountry, string pLanguage)
    {
        {
      send_GetAlternativePriceCollByOriginalArticleName_V3(pSource, pArticleName, pCustRELPointerTable, pCustRELPointerCd, pCustRELPointerId, pArticleCategoryId, pSalesCategory, pCurrency, pCountry, pLanguage);
      return recv_GetAlternativePriceCollByOriginalArticleName_V3();
        }
    }
    public void send_GetAlternativePriceCollByOriginalArticleName_V3(string pSource, string pArticleName, string pCustRELPointerTable, string pCustRELPointerCd, long pCustRELPointerId, long pArticleCategoryId, long pSalesCategory, string pCurrency, string pCountry, string pLanguage)
    {
      oprot_.WriteMessageBegin(new TMessage("GetAlternativePriceCollByOriginalArticleName_V3", TMessageType.Call, seqid_));
      var args = new GetAlternativePriceCollByOriginalArticleName_V3_args();
      args.PSource = pSource;
      args.PArticleName = pArticleName;
      args.PCustRELPointerTable = pCustRELPointerTable;
      args.PCustRELPointerCd = pCustRELPointerCd;
      args.PCustRELPointerId = pCustRELPointerId;
      args.PArticleCategoryId = pArticleCategoryId;
      args.PSalesCategory = pSalesCategory;
      args.PCurrency = pCurrency;
      args.PCountry = pCountry;
      args.PLanguage = pLanguage;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns a TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4, even though the call itself
    /// is named with _V3.
    /// </summary>
    public TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4 recv_GetAlternativePriceCollByOriginalArticleName_V3()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new GetAlternativePriceCollByOriginalArticleName_V3_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetAlternativePriceCollByOriginalArticleName_V3 failed: unknown result");
      }
    }
    /// <summary>
    /// Sends seven strings for a licence request, including pVATNumber, pDeviceName and
    /// pWindowsUsername. All of them go to the server unchanged in one message.
    /// </summary>
    public TORD_LicenseRequestStruct RequestLicense(string pRequestSource, string pReleaseVersion, string pCountryCode, string pVATNumber, string pDeviceName, string pWindowsUsername, string pRequestCode)
    {
        {
      send_RequestLicense(pRequestSource, pReleaseVersion, pCountryCode, pVATNumber, pDeviceName, pWindowsUsername, pRequestCode);
      return recv_RequestLicense();
        }
    }
    public void send_RequestLicense(string pRequestSource, string pReleaseVersion, string pCountryCode, string pVATNumber, string pDeviceName, string pWindowsUsername, string pRequestCode)
    {
      oprot_.WriteMessageBegin(new TMessage("RequestLicense", TMessageType.Call, seqid_));
      var args = new RequestLicense_args();
      args.PRequestSource = pRequestSource;
      args.PReleaseVersion = pReleaseVersion;
      args.PCountryCode = pCountryCode;
      args.PVATNumber = pVATNumber;
      args.PDeviceName = pDeviceName;
      args.PWindowsUsername = pWindowsUsername;
      args.PRequestCode = pRequestCode;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the TORD_LicenseRequestStruct read from the reply, and follows the same three-way
    /// exit as the other recv methods.
    /// </summary>
    public TORD_LicenseRequestStruct recv_RequestLicense()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new RequestLicense_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "RequestLicense failed: unknown result");
      }
    }
    /// <summary>
    /// Asks for a customer-facing order-line status. The order is identified by three longs:
    /// category id, order id and line id.
    /// </summary>
    public TORDORDEDCustomerStatusStruct ORD00_GetOrderLineStatusForCustomer(string pSource, long pOrderCategoryId, long pOrderId, long pOrderlineId)
    {
        {
      send_ORD00_GetOrderLineStatusForCustomer(pSource, pOrderCategoryId, pOrderId, pOrderlineId);
      return recv_ORD00_GetOrderLineStatusForCustomer();
        }
    }
    public void send_ORD00_GetOrderLineStatusForCustomer(string pSource, long pOrderCategoryId, long pOrderId, long pOrderlineId)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_GetOrderLineStatusForCustomer", TMessageType.Call, seqid_));
      var args = new ORD00_GetOrderLineStatusForCustomer_args();
      args.PSource = pSource;
      args.POrderCategoryId = pOrderCategoryId;
      args.POrderId = pOrderId;
      args.POrderlineId = pOrderlineId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Last recv in this client. Like the rest, it leaves iprot_ at a message boundary whether it
    /// returns or throws, so the client can be reused for the next call.
    /// </summary>
    public TORDORDEDCustomerStatusStruct recv_ORD00_GetOrderLineStatusForCustomer()
    {
        {
        TMessage msg = iprot_.ReadMessageBegin();
        if (msg.Type == TMessageType.Exception) {
          TApplicationException x = TApplicationException.Read(iprot_);
          iprot_.ReadMessageEnd();
          throw x;
        }
        var result = new ORD00_GetOrderLineStatusForCustomer_result();
        result.Read(iprot_);
        iprot_.ReadMessageEnd();
        if (result.__isset.success)
        {
          return result.Success;
        }
        else if (result.__isset.error)
        {
          throw result.Error;
        }
        throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_GetOrderLineStatusForCustomer failed: unknown result");
      }
    }
  }
}
