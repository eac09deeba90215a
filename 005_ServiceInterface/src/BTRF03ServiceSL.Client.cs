/*
 * Runs a set of remote operations on a Thrift service through blocking calls. Each public call
 * method first calls its send_ method, which writes a Call message named after the operation and
 * stamped with the current seqid_, copies the parameters into an operation-specific args struct,
 * serializes it and flushes the transport. It then calls its recv_ method, which reads the next
 * message from iprot_. Each recv_ method settles the reply in the same order: a transport
 * exception message is rethrown, a set success value is returned, a set error is thrown, and
 * anything else becomes a MissingResult exception. All calls share oprot_, iprot_ and seqid_, so
 * on one client each send must be followed by its own recv before another call starts.
 */
using System;
using System.Collections.Generic;
using Thrift;
using Thrift.Protocol;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  public partial class Client : IDisposable, Iface
  {
    /// <summary>
    /// Only writes the request. The reply stays on the input protocol until
    /// recv_GetDocumentByDocGUID reads it, so a caller that uses this method directly must call
    /// that recv before sending anything else on this client.
    /// </summary>
    public void send_GetDocumentByDocGUID(string pRequestSource, string pDocGUID)
    {
      // The name string is what the server dispatches on, so it must match the remote operation
      // exactly, character for character. The seqid_ value is stamped on the envelope as is,
      // because this method does not change it.
      oprot_.WriteMessageBegin(new TMessage("GetDocumentByDocGUID", TMessageType.Call, seqid_));
      var args = new GetDocumentByDocGUID_args();
      args.PRequestSource = pRequestSource;
      args.PDocGUID = pDocGUID;
      // Serialization happens here, after both fields are assigned. A field assigned after this
      // line would not reach the wire.
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      // The preceding writes may sit in a transport buffer. The flush puts them on the wire, and
      // without it the server may never see the request.
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// The result comes in one of three ways: the decoded success value, a thrown server-declared
    /// error, or a thrown TApplicationException. Null is returned only if the success field was
    /// marked set while holding null.
    /// </summary>
    public TRELDOCARStructExt recv_GetDocumentByDocGUID()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      // An Exception-typed message holds a TApplicationException body instead of a result struct,
      // so reading it as GetDocumentByDocGUID_result would misparse the stream.
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        // Closing the message before the throw keeps iprot_ positioned at the start of the next
        // reply.
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new GetDocumentByDocGUID_result();
      // Read fills the result fields and their __isset flags from the wire. The flags, not null
      // checks, decide the branch taken below.
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      // Success is tested first. For example, a reply carrying only field success yields that
      // struct, a reply carrying only error throws it, and a reply carrying both returns success
      // and drops the error.
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      // This branch runs when neither flag was set after reading, such as an empty result struct.
      // The method name in the message identifies which call lost its result.
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetDocumentByDocGUID failed: unknown result");
    }

    /// <summary>
    /// The two longs and the two bools are sent without checks, and the collection struct goes out
    /// whole. The struct that comes back replaces nothing in the caller's argument, so callers
    /// should read prices from the returned instance.
    /// </summary>
    public TINVArticlePriceInfoCollStruct INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(string pSource, long pArticleCategoryId, long pSalesCategoryId, string pCurrency, bool pSearchForAlternatives, bool pIsAlphaScaleOrder, string pCountry, string pLanguage, TINVArticlePriceInfoCollStruct pTINVArticlePriceInfoCollStruct)
    {
      send_INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(pSource, pArticleCategoryId, pSalesCategoryId, pCurrency, pSearchForAlternatives, pIsAlphaScaleOrder, pCountry, pLanguage, pTINVArticlePriceInfoCollStruct);
      return recv_INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2();
    }

    public void send_INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(string pSource, long pArticleCategoryId, long pSalesCategoryId, string pCurrency, bool pSearchForAlternatives, bool pIsAlphaScaleOrder, string pCountry, string pLanguage, TINVArticlePriceInfoCollStruct pTINVArticlePriceInfoCollStruct)
    {
      // The _V2 suffix is part of the operation name. Sending a different suffix would address a
      // different remote operation or none.
      oprot_.WriteMessageBegin(new TMessage("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2", TMessageType.Call, seqid_));
      var args = new INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args();
      args.PSource = pSource;
      args.PArticleCategoryId = pArticleCategoryId;
      args.PSalesCategoryId = pSalesCategoryId;
      args.PCurrency = pCurrency;
      args.PSearchForAlternatives = pSearchForAlternatives;
      args.PIsAlphaScaleOrder = pIsAlphaScaleOrder;
      args.PCountry = pCountry;
      args.PLanguage = pLanguage;
      // The whole collection is attached here and only serialized by Write on the next line, so
      // its contents at that moment are what the server receives.
      args.PTINVArticlePriceInfoCollStruct = pTINVArticlePriceInfoCollStruct;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// This follows the same three-way resolution as recv_GetDocumentByDocGUID, here with a price
    /// collection as the success type.
    /// </summary>
    public TINVArticlePriceInfoCollStruct recv_INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2 failed: unknown result");
    }

    /// <summary>
    /// Unlike the INV00 call, this one takes no category ids and carries the _V2 collection type
    /// both ways. Apart from that, the parameters pass through in the same order.
    /// </summary>
    public TINVArticlePriceInfoCollStruct_V2 WIU00_CalculateArticlePricesInclAlternatives_V2(string pSource, string pCurrency, bool pSearchForAlternatives, bool pIsAlphaScaleOrder, string pCountry, string pLanguage, TINVArticlePriceInfoCollStruct_V2 pTINVArticlePriceInfoCollStruct_V2)
    {
      send_WIU00_CalculateArticlePricesInclAlternatives_V2(pSource, pCurrency, pSearchForAlternatives, pIsAlphaScaleOrder, pCountry, pLanguage, pTINVArticlePriceInfoCollStruct_V2);
      return recv_WIU00_CalculateArticlePricesInclAlternatives_V2();
    }

    public void send_WIU00_CalculateArticlePricesInclAlternatives_V2(string pSource, string pCurrency, bool pSearchForAlternatives, bool pIsAlphaScaleOrder, string pCountry, string pLanguage, TINVArticlePriceInfoCollStruct_V2 pTINVArticlePriceInfoCollStruct_V2)
    {
      // The operation name differs from the INV00 one even though both calculate over an article
      // collection, so the two are not interchangeable on the wire.
      oprot_.WriteMessageBegin(new TMessage("WIU00_CalculateArticlePricesInclAlternatives_V2", TMessageType.Call, seqid_));
      var args = new WIU00_CalculateArticlePricesInclAlternatives_V2_args();
      args.PSource = pSource;
      args.PCurrency = pCurrency;
      args.PSearchForAlternatives = pSearchForAlternatives;
      args.PIsAlphaScaleOrder = pIsAlphaScaleOrder;
      args.PCountry = pCountry;
      args.PLanguage = pLanguage;
      args.PTINVArticlePriceInfoCollStruct_V2 = pTINVArticlePriceInfoCollStruct_V2;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// This reads one reply and returns the _V2 collection, or throws as in the other recv_
    /// methods.
    /// </summary>
    public TINVArticlePriceInfoCollStruct_V2 recv_WIU00_CalculateArticlePricesInclAlternatives_V2()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_CalculateArticlePricesInclAlternatives_V2_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_CalculateArticlePricesInclAlternatives_V2 failed: unknown result");
    }

    /// <summary>
    /// The quantity is a 16-bit short, so its range is -32768 to 32767. A caller holding an int
    /// must cast it, and (short)40000 becomes -25536, which would be sent as is.
    /// </summary>
    public TWMSPPReservedStruct WIU00_PPSetReservedArticle_V0(string pUnitUid, string pPromoUID, string pArticleName, short pReservedQuantity)
    {
      send_WIU00_PPSetReservedArticle_V0(pUnitUid, pPromoUID, pArticleName, pReservedQuantity);
      return recv_WIU00_PPSetReservedArticle_V0();
    }

    public void send_WIU00_PPSetReservedArticle_V0(string pUnitUid, string pPromoUID, string pArticleName, short pReservedQuantity)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_PPSetReservedArticle_V0", TMessageType.Call, seqid_));
      var args = new WIU00_PPSetReservedArticle_V0_args();
      // The caller's parameter names differ from the args field names: pUnitUid fills PSource,
      // pPromoUID fills PUID, and pReservedQuantity fills PQuantity. Renaming either side must
      // keep this mapping, or values land in the wrong field.
      args.PSource = pUnitUid;
      args.PUID = pPromoUID;
      args.PArticleName = pArticleName;
      args.PQuantity = pReservedQuantity;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// The success type is TWMSPPReservedStruct. The other outcomes are handled the same way as in
    /// every recv_ method here.
    /// </summary>
    public TWMSPPReservedStruct recv_WIU00_PPSetReservedArticle_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_PPSetReservedArticle_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_PPSetReservedArticle_V0 failed: unknown result");
    }

    /// <summary>
    /// This takes the same two identifiers as the reserve call and maps them to the same PSource
    /// and PUID fields, but returns only a TGLBReturnStruct.
    /// </summary>
    public TGLBReturnStruct WIU00_PPSetReleaseReserved_V0(string pUnitUid, string pPromoUID)
    {
      send_WIU00_PPSetReleaseReserved_V0(pUnitUid, pPromoUID);
      return recv_WIU00_PPSetReleaseReserved_V0();
    }

    public void send_WIU00_PPSetReleaseReserved_V0(string pUnitUid, string pPromoUID)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_PPSetReleaseReserved_V0", TMessageType.Call, seqid_));
      var args = new WIU00_PPSetReleaseReserved_V0_args();
      // The mapping is the same as in send_WIU00_PPSetReservedArticle_V0: the unit uid goes to
      // PSource and the promo uid to PUID.
      args.PSource = pUnitUid;
      args.PUID = pPromoUID;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_PPSetReleaseReserved_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_PPSetReleaseReserved_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_PPSetReleaseReserved_V0 failed: unknown result");
    }

    /// <summary>
    /// The email string is forwarded without any format check. A malformed or empty address
    /// surfaces only through the server's reply or error.
    /// </summary>
    public TWIUCompaCollStruct WIU00_GetWIUCompaCollObsByEmail_V0(string pEMailAddress)
    {
      send_WIU00_GetWIUCompaCollObsByEmail_V0(pEMailAddress);
      return recv_WIU00_GetWIUCompaCollObsByEmail_V0();
    }

    public void send_WIU00_GetWIUCompaCollObsByEmail_V0(string pEMailAddress)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_GetWIUCompaCollObsByEmail_V0", TMessageType.Call, seqid_));
      var args = new WIU00_GetWIUCompaCollObsByEmail_V0_args();
      // This is the only argument of the request.
      args.PEMailAddress = pEMailAddress;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TWIUCompaCollStruct recv_WIU00_GetWIUCompaCollObsByEmail_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_GetWIUCompaCollObsByEmail_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_GetWIUCompaCollObsByEmail_V0 failed: unknown result");
    }

    /// <summary>
    /// The struct and the flag go out together in one request. The flag is a plain bool, so the
    /// server cannot tell an unset value from false.
    /// </summary>
    public TGLBReturnStruct WIU00_RegisterWIUCompa_V0(TWIUCompaStruct pTWIUCompaStruct, bool pIsNewCustomer)
    {
      send_WIU00_RegisterWIUCompa_V0(pTWIUCompaStruct, pIsNewCustomer);
      return recv_WIU00_RegisterWIUCompa_V0();
    }

    public void send_WIU00_RegisterWIUCompa_V0(TWIUCompaStruct pTWIUCompaStruct, bool pIsNewCustomer)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_RegisterWIUCompa_V0", TMessageType.Call, seqid_));
      var args = new WIU00_RegisterWIUCompa_V0_args();
      // The struct is serialized by the Write call two lines below, not when it is assigned here.
      args.PTWIUCompaStruct = pTWIUCompaStruct;
      args.PIsNewCustomer = pIsNewCustomer;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_RegisterWIUCompa_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_RegisterWIUCompa_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_RegisterWIUCompa_V0 failed: unknown result");
    }

    /// <summary>
    /// The relation uid and the email are both strings, written in that order into PRELUid and
    /// PRegistrationEmail.
    /// </summary>
    public TGLBReturnStruct WIU00_UnregisterWIUCompa_V0(string pRELUid, string pRegistrationEmail)
    {
      send_WIU00_UnregisterWIUCompa_V0(pRELUid, pRegistrationEmail);
      return recv_WIU00_UnregisterWIUCompa_V0();
    }

    public void send_WIU00_UnregisterWIUCompa_V0(string pRELUid, string pRegistrationEmail)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_UnregisterWIUCompa_V0", TMessageType.Call, seqid_));
      var args = new WIU00_UnregisterWIUCompa_V0_args();
      args.PRELUid = pRELUid;
      args.PRegistrationEmail = pRegistrationEmail;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_UnregisterWIUCompa_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_UnregisterWIUCompa_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_UnregisterWIUCompa_V0 failed: unknown result");
    }

    /// <summary>
    /// The relation uid and a department struct are sent in one message. The returned
    /// TGLBReturnStruct is the only outcome the caller sees apart from exceptions.
    /// </summary>
    public TGLBReturnStruct WIU00_CreateRELDepar_V0(string pRELUid, TRELDEPARStruct pTRELDEPARStruct)
    {
      send_WIU00_CreateRELDepar_V0(pRELUid, pTRELDEPARStruct);
      return recv_WIU00_CreateRELDepar_V0();
    }

    public void send_WIU00_CreateRELDepar_V0(string pRELUid, TRELDEPARStruct pTRELDEPARStruct)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_CreateRELDepar_V0", TMessageType.Call, seqid_));
      var args = new WIU00_CreateRELDepar_V0_args();
      args.PRELUid = pRELUid;
      args.PTRELDEPARStruct = pTRELDEPARStruct;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_CreateRELDepar_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_CreateRELDepar_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_CreateRELDepar_V0 failed: unknown result");
    }

    /// <summary>
    /// The state code is a free string and the id a 64-bit long, and both are forwarded unchecked.
    /// A zero or negative id still produces a request.
    /// </summary>
    public TGLBReturnStruct WIU00_UpdateRELDeparStateCd_V0(string pRELUid, string pStateCd, long pDeparId)
    {
      send_WIU00_UpdateRELDeparStateCd_V0(pRELUid, pStateCd, pDeparId);
      return recv_WIU00_UpdateRELDeparStateCd_V0();
    }

    public void send_WIU00_UpdateRELDeparStateCd_V0(string pRELUid, string pStateCd, long pDeparId)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_UpdateRELDeparStateCd_V0", TMessageType.Call, seqid_));
      var args = new WIU00_UpdateRELDeparStateCd_V0_args();
      args.PRELUid = pRELUid;
      args.PStateCd = pStateCd;
      args.PDeparId = pDeparId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TGLBReturnStruct recv_WIU00_UpdateRELDeparStateCd_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_UpdateRELDeparStateCd_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_UpdateRELDeparStateCd_V0 failed: unknown result");
    }

    /// <summary>
    /// The relation uid is the only input. The reply is a collection struct whose emptiness on no
    /// match is decided by the server.
    /// </summary>
    public TRELDEPARStructColl WIU00_GetDeliveryAddressesByRELUid_V0(string pRELUid)
    {
      send_WIU00_GetDeliveryAddressesByRELUid_V0(pRELUid);
      return recv_WIU00_GetDeliveryAddressesByRELUid_V0();
    }

    public void send_WIU00_GetDeliveryAddressesByRELUid_V0(string pRELUid)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_GetDeliveryAddressesByRELUid_V0", TMessageType.Call, seqid_));
      var args = new WIU00_GetDeliveryAddressesByRELUid_V0_args();
      args.PRELUid = pRELUid;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TRELDEPARStructColl recv_WIU00_GetDeliveryAddressesByRELUid_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_GetDeliveryAddressesByRELUid_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_GetDeliveryAddressesByRELUid_V0 failed: unknown result");
    }

    /// <summary>
    /// This is a single-string request like the delivery address lookup, but it decodes a different
    /// success type.
    /// </summary>
    public TWIUKeyPerformanceIndexesStruct WIU00_GetKeyPerformanceIndexes_V0(string pRELUid)
    {
      send_WIU00_GetKeyPerformanceIndexes_V0(pRELUid);
      return recv_WIU00_GetKeyPerformanceIndexes_V0();
    }

    public void send_WIU00_GetKeyPerformanceIndexes_V0(string pRELUid)
    {
      oprot_.WriteMessageBegin(new TMessage("WIU00_GetKeyPerformanceIndexes_V0", TMessageType.Call, seqid_));
      var args = new WIU00_GetKeyPerformanceIndexes_V0_args();
      args.PRELUid = pRELUid;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TWIUKeyPerformanceIndexesStruct recv_WIU00_GetKeyPerformanceIndexes_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new WIU00_GetKeyPerformanceIndexes_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "WIU00_GetKeyPerformanceIndexes_V0 failed: unknown result");
    }

    /// <summary>
    /// The pointer table, code and id triple is forwarded exactly as given. All three are needed to
    /// name the customer remotely.
    /// </summary>
    public TWMSRETRSCollStruct GetWMSRETRSCollForCustomer(string pCustPointerTable, string pCustPointerCd, long pCustPointerId)
    {
      send_GetWMSRETRSCollForCustomer(pCustPointerTable, pCustPointerCd, pCustPointerId);
      return recv_GetWMSRETRSCollForCustomer();
    }

    public void send_GetWMSRETRSCollForCustomer(string pCustPointerTable, string pCustPointerCd, long pCustPointerId)
    {
      oprot_.WriteMessageBegin(new TMessage("GetWMSRETRSCollForCustomer", TMessageType.Call, seqid_));
      var args = new GetWMSRETRSCollForCustomer_args();
      args.PCustPointerTable = pCustPointerTable;
      args.PCustPointerCd = pCustPointerCd;
      args.PCustPointerId = pCustPointerId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TWMSRETRSCollStruct recv_GetWMSRETRSCollForCustomer()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new GetWMSRETRSCollForCustomer_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetWMSRETRSCollForCustomer failed: unknown result");
    }

    /// <summary>
    /// Only a start date is sent, as a double. No end bound is part of this request, and no
    /// conversion of the date happens here.
    /// </summary>
    public TWMSRETRNStructCollExt GetRetourCollOfCustomer(string pCustPointerTable, string pCustPointerCd, long pCustPointerId, double pStartDate)
    {
      send_GetRetourCollOfCustomer(pCustPointerTable, pCustPointerCd, pCustPointerId, pStartDate);
      return recv_GetRetourCollOfCustomer();
    }

    public void send_GetRetourCollOfCustomer(string pCustPointerTable, string pCustPointerCd, long pCustPointerId, double pStartDate)
    {
      oprot_.WriteMessageBegin(new TMessage("GetRetourCollOfCustomer", TMessageType.Call, seqid_));
      var args = new GetRetourCollOfCustomer_args();
      args.PCustPointerTable = pCustPointerTable;
      args.PCustPointerCd = pCustPointerCd;
      args.PCustPointerId = pCustPointerId;
      // The double is written unchanged, so any fractional part is kept in the request.
      args.PStartDate = pStartDate;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    public TWMSRETRNStructCollExt recv_GetRetourCollOfCustomer()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new GetRetourCollOfCustomer_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetRetourCollOfCustomer failed: unknown result");
    }

    /// <summary>
    /// Both images travel inside this one message together with the XML string. The request size
    /// therefore grows with the byte array lengths, and everything is written before the single
    /// flush.
    /// </summary>
    public TGLBReturnStruct AddRetourReasonWithExtraInfo(string pUniqueId, string pReasonCode, string pCommentCust, short pQuantity, byte[] pImageOfPacking, byte[] pImageOfPart, string pRetourOrderXML)
    {
      send_AddRetourReasonWithExtraInfo(pUniqueId, pReasonCode, pCommentCust, pQuantity, pImageOfPacking, pImageOfPart, pRetourOrderXML);
      return recv_AddRetourReasonWithExtraInfo();
    }

    public void send_AddRetourReasonWithExtraInfo(string pUniqueId, string pReasonCode, string pCommentCust, short pQuantity, byte[] pImageOfPacking, byte[] pImageOfPart, string pRetourOrderXML)
    {
      oprot_.WriteMessageBegin(new TMessage("AddRetourReasonWithExtraInfo", TMessageType.Call, seqid_));
      var args = new AddRetourReasonWithExtraInfo_args();
      args.PUniqueId = pUniqueId;
      args.PReasonCode = pReasonCode;
      args.PCommentCust = pCommentCust;
      args.PQuantity = pQuantity;
      // The arrays are attached by reference and serialized by Write below. Any change to them
      // before that point would be sent.
      args.PImageOfPacking = pImageOfPacking;
      args.PImageOfPart = pImageOfPart;
      // The XML is treated as opaque text. Nothing here parses or validates it.
      args.PRetourOrderXML = pRetourOrderXML;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// A success returns a TGLBReturnStruct, and the other outcomes follow the shared order of
    /// exception message, declared error, then MissingResult.
    /// </summary>
    public TGLBReturnStruct recv_AddRetourReasonWithExtraInfo()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      var result = new AddRetourReasonWithExtraInfo_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "AddRetourReasonWithExtraInfo failed: unknown result");
    }

    /// <summary>
    /// The wrapper blocks until recv_GetUNIASInformationForCustomer has read the reply to this
    /// request.
    /// </summary>
    public TWMSReturnInfoCollStruct GetUNIASInformationForCustomer(string pRequestSource, string pUniqueId)
    {
      send_GetUNIASInformationForCustomer(pRequestSource, pUniqueId);
      return recv_GetUNIASInformationForCustomer();
    }

    /// <summary>
    /// The request source and the unique id are the only fields set. This follows the same
    /// envelope, Write and flush order as every send_ method above.
    /// </summary>
    public void send_GetUNIASInformationForCustomer(string pRequestSource, string pUniqueId)
    {
      oprot_.WriteMessageBegin(new TMessage("GetUNIASInformationForCustomer", TMessageType.Call, seqid_));
      var args = new GetUNIASInformationForCustomer_args();
      args.PRequestSource = pRequestSource;
      args.PUniqueId = pUniqueId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }
  }
}
