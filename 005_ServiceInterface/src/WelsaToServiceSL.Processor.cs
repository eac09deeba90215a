/*
 * Server-side handlers for a Thrift service. Each _Process method finishes reading one call's
 * arguments from iprot, passes them unchanged to the matching method on iface_, and writes a Reply
 * message to oprot carrying either the return value or an EvoException. Every handler runs the
 * same steps in the same order: read args, end the inbound message, invoke, begin the reply with
 * the same name and seqid, write the result struct, end the message, flush. The caller must
 * already have read the message header from iprot, because no handler calls ReadMessageBegin. Only
 * EvoException is turned into a reply; any other exception leaves the method before anything is
 * written to oprot.
 */
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

public partial class BTRF03ServiceSL {
  public partial class Processor : Thrift.TProcessor {
    /// <summary>
    /// Handles GetRetourCollOfCustomer by passing four values to iface_ in this order: pointer
    /// table, pointer code, pointer id, start date. Its steps are the model that every handler
    /// below repeats.
    /// </summary>
    public void GetRetourCollOfCustomer_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      // A new args struct is created per call, so no field values carry over between requests.
      // Fields missing from the message keep whatever the new struct was initialised with.
      GetRetourCollOfCustomer_args args = new GetRetourCollOfCustomer_args();
      // Reads the argument fields of the message body, which follow the header the caller has
      // already consumed.
      args.Read(iprot);
      // Closes the inbound message once its struct is read. This has to happen before the reply is
      // written so that iprot is positioned at the end of this call.
      iprot.ReadMessageEnd();
      // The result starts empty. Below, either Success is assigned from the service's return value
      // or Error is assigned from a caught EvoException.
      GetRetourCollOfCustomer_result result = new GetRetourCollOfCustomer_result();
      try {
        // C# arguments are positional, so this order must match the parameter order of the iface_
        // method. A swap between two parameters of the same type would compile and silently pass
        // the wrong values.
        result.Success = iface_.GetRetourCollOfCustomer(args.PCustPointerTable, args.PCustPointerCd, args.PCustPointerId, args.PStartDate);
      } catch (EvoException error) {
        // The service exception becomes part of the reply, so the client receives it as a declared
        // error. Success stays unassigned in this case.
        result.Error = error;
      }
      // The reply reuses the incoming seqid so the client can pair it with its request. The name
      // string must equal the method name the client sent, so renaming a call means changing this
      // literal as well.
      oprot.WriteMessageBegin(new TMessage("GetRetourCollOfCustomer", TMessageType.Reply, seqid)); 
      // Serialises whichever of Success or Error was set into the reply body.
      result.Write(oprot);
      oprot.WriteMessageEnd();
      // Without this flush a buffered transport may hold the reply, and the client would keep
      // waiting for it.
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles AddRetourReasonWithExtraInfo by passing seven values in declaration order, including
    /// both image fields and the XML field. The reply is built exactly as in
    /// GetRetourCollOfCustomer_Process.
    /// </summary>
    public void AddRetourReasonWithExtraInfo_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      AddRetourReasonWithExtraInfo_args args = new AddRetourReasonWithExtraInfo_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      AddRetourReasonWithExtraInfo_result result = new AddRetourReasonWithExtraInfo_result();
      try {
        result.Success = iface_.AddRetourReasonWithExtraInfo(args.PUniqueId, args.PReasonCode, args.PCommentCust, args.PQuantity, args.PImageOfPacking, args.PImageOfPart, args.PRetourOrderXML);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("AddRetourReasonWithExtraInfo", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetUNIASInformationForCustomer with two values, request source first and unique id
    /// second. Neither is checked here, so null or empty values reach iface_ unchanged.
    /// </summary>
    public void GetUNIASInformationForCustomer_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetUNIASInformationForCustomer_args args = new GetUNIASInformationForCustomer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetUNIASInformationForCustomer_result result = new GetUNIASInformationForCustomer_result();
      try {
        result.Success = iface_.GetUNIASInformationForCustomer(args.PRequestSource, args.PUniqueId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetUNIASInformationForCustomer", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetWMSRETRSCollOfLanguageCd by passing only the language code. Whatever object
    /// iface_ returns is stored in Success and serialised as-is by result.Write.
    /// </summary>
    public void GetWMSRETRSCollOfLanguageCd_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetWMSRETRSCollOfLanguageCd_args args = new GetWMSRETRSCollOfLanguageCd_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetWMSRETRSCollOfLanguageCd_result result = new GetWMSRETRSCollOfLanguageCd_result();
      try {
        result.Success = iface_.GetWMSRETRSCollOfLanguageCd(args.PLanguageCd);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetWMSRETRSCollOfLanguageCd", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles EIF00_RequestStockByArticleName_V0 by passing PRELUid and the whole
    /// PArticleNameArray. This method does not inspect the array, so an empty or null array is left
    /// for iface_ to deal with.
    /// </summary>
    public void EIF00_RequestStockByArticleName_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      EIF00_RequestStockByArticleName_V0_args args = new EIF00_RequestStockByArticleName_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      EIF00_RequestStockByArticleName_V0_result result = new EIF00_RequestStockByArticleName_V0_result();
      try {
        result.Success = iface_.EIF00_RequestStockByArticleName_V0(args.PRELUid, args.PArticleNameArray);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("EIF00_RequestStockByArticleName_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles EIF00_GetStockResultByRequestUid_V0 by passing three values straight through:
    /// PRELUid, PRequestUid and the PSummarize flag.
    /// </summary>
    public void EIF00_GetStockResultByRequestUid_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      EIF00_GetStockResultByRequestUid_V0_args args = new EIF00_GetStockResultByRequestUid_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      EIF00_GetStockResultByRequestUid_V0_result result = new EIF00_GetStockResultByRequestUid_V0_result();
      try {
        result.Success = iface_.EIF00_GetStockResultByRequestUid_V0(args.PRELUid, args.PRequestUid, args.PSummarize);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("EIF00_GetStockResultByRequestUid_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles EIF00_GetStockStatistics_V0, whose service call takes no parameters. The args struct
    /// is still read so that the argument section of the message is consumed before ReadMessageEnd.
    /// </summary>
    public void EIF00_GetStockStatistics_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      EIF00_GetStockStatistics_V0_args args = new EIF00_GetStockStatistics_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      EIF00_GetStockStatistics_V0_result result = new EIF00_GetStockStatistics_V0_result();
      try {
        // The args read above contribute nothing to this call; only the return value or an
        // EvoException goes into the result.
        result.Success = iface_.EIF00_GetStockStatistics_V0();
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("EIF00_GetStockStatistics_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetARTTransCollByType by passing the request source and the type value unchanged.
    /// </summary>
    public void GetARTTransCollByType_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetARTTransCollByType_args args = new GetARTTransCollByType_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetARTTransCollByType_result result = new GetARTTransCollByType_result();
      try {
        result.Success = iface_.GetARTTransCollByType(args.PRequestSource, args.PType);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetARTTransCollByType", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetImageFromUri by passing the request source and URI without any checks in this
    /// method. Any value iface_ returns, including null, becomes Success.
    /// </summary>
    public void GetImageFromUri_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetImageFromUri_args args = new GetImageFromUri_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetImageFromUri_result result = new GetImageFromUri_result();
      try {
        result.Success = iface_.GetImageFromUri(args.PRequestSource, args.PUri);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetImageFromUri", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ART02_RegistrateSearchByVIN with six values: source, the three relation pointer
    /// parts (table, code, id), the VIN and the search platform.
    /// </summary>
    public void ART02_RegistrateSearchByVIN_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ART02_RegistrateSearchByVIN_args args = new ART02_RegistrateSearchByVIN_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ART02_RegistrateSearchByVIN_result result = new ART02_RegistrateSearchByVIN_result();
      try {
        result.Success = iface_.ART02_RegistrateSearchByVIN(args.PSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PVIN, args.PSearchPlatform);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ART02_RegistrateSearchByVIN", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ART02_GetARTArticCollObsByNameFromRepository. PLimit is passed without a range
    /// check, so a zero or negative limit is left for iface_ to interpret, followed by the search
    /// name.
    /// </summary>
    public void ART02_GetARTArticCollObsByNameFromRepository_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ART02_GetARTArticCollObsByNameFromRepository_args args = new ART02_GetARTArticCollObsByNameFromRepository_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ART02_GetARTArticCollObsByNameFromRepository_result result = new ART02_GetARTArticCollObsByNameFromRepository_result();
      try {
        result.Success = iface_.ART02_GetARTArticCollObsByNameFromRepository(args.PRequestSource, args.PLimit, args.PSearchName);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ART02_GetARTArticCollObsByNameFromRepository", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles INV00_GetINVPriceGroupByRelAndCat by passing the source, the relation pointer triple
    /// and PTBL_ARTCATEG_ID, in that order.
    /// </summary>
    public void INV00_GetINVPriceGroupByRelAndCat_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      INV00_GetINVPriceGroupByRelAndCat_args args = new INV00_GetINVPriceGroupByRelAndCat_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      INV00_GetINVPriceGroupByRelAndCat_result result = new INV00_GetINVPriceGroupByRelAndCat_result();
      try {
        result.Success = iface_.INV00_GetINVPriceGroupByRelAndCat(args.PSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PTBL_ARTCATEG_ID);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("INV00_GetINVPriceGroupByRelAndCat", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles INV00_GetCustomerCurrencyByRELUid_V0, whose only value passed to iface_ is
    /// PRequestSource.
    /// </summary>
    public void INV00_GetCustomerCurrencyByRELUid_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      INV00_GetCustomerCurrencyByRELUid_V0_args args = new INV00_GetCustomerCurrencyByRELUid_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      INV00_GetCustomerCurrencyByRELUid_V0_result result = new INV00_GetCustomerCurrencyByRELUid_V0_result();
      try {
        result.Success = iface_.INV00_GetCustomerCurrencyByRELUid_V0(args.PRequestSource);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("INV00_GetCustomerCurrencyByRELUid_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles INV00_AssignRelationToPriceGroup_V1 with six values: source, the relation pointer
    /// triple, the category id and the country code.
    /// </summary>
    public void INV00_AssignRelationToPriceGroup_V1_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      INV00_AssignRelationToPriceGroup_V1_args args = new INV00_AssignRelationToPriceGroup_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      INV00_AssignRelationToPriceGroup_V1_result result = new INV00_AssignRelationToPriceGroup_V1_result();
      try {
        result.Success = iface_.INV00_AssignRelationToPriceGroup_V1(args.PSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PCategoryId, args.PCountryCode);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("INV00_AssignRelationToPriceGroup_V1", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles CalculateArticlePricesFromListOfArticles_V1 with eight values. The last is a
    /// collection handed over as a single reference, and this method does not iterate or check its
    /// contents.
    /// </summary>
    public void CalculateArticlePricesFromListOfArticles_V1_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      CalculateArticlePricesFromListOfArticles_V1_args args = new CalculateArticlePricesFromListOfArticles_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      CalculateArticlePricesFromListOfArticles_V1_result result = new CalculateArticlePricesFromListOfArticles_V1_result();
      try {
        result.Success = iface_.CalculateArticlePricesFromListOfArticles_V1(args.PSource, args.PCustRELPointerTable, args.PCustRELPointerCd, args.PCustRELPointerId, args.PArticleCategoryId, args.PSalesCategoryId, args.PCurrency, args.PTBINVPricingGroupInfoSLTColl_V1);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("CalculateArticlePricesFromListOfArticles_V1", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetAlternativePriceCollByOriginalArticleName_V3, the call with the longest argument
    /// list here at ten values. The customer pointer triple sits between the article name and the
    /// category, sales, currency, country and language values.
    /// </summary>
    public void GetAlternativePriceCollByOriginalArticleName_V3_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetAlternativePriceCollByOriginalArticleName_V3_args args = new GetAlternativePriceCollByOriginalArticleName_V3_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetAlternativePriceCollByOriginalArticleName_V3_result result = new GetAlternativePriceCollByOriginalArticleName_V3_result();
      try {
        result.Success = iface_.GetAlternativePriceCollByOriginalArticleName_V3(args.PSource, args.PArticleName, args.PCustRELPointerTable, args.PCustRELPointerCd, args.PCustRELPointerId, args.PArticleCategoryId, args.PSalesCategory, args.PCurrency, args.PCountry, args.PLanguage);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetAlternativePriceCollByOriginalArticleName_V3", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles RequestLicense by passing seven values in declaration order, from the request source
    /// to the request code.
    /// </summary>
    public void RequestLicense_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      RequestLicense_args args = new RequestLicense_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      RequestLicense_result result = new RequestLicense_result();
      try {
        result.Success = iface_.RequestLicense(args.PRequestSource, args.PReleaseVersion, args.PCountryCode, args.PVATNumber, args.PDeviceName, args.PWindowsUsername, args.PRequestCode);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("RequestLicense", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_GetOrderLineStatusForCustomer with four values: source, order category id,
    /// order id and order line id.
    /// </summary>
    public void ORD00_GetOrderLineStatusForCustomer_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_GetOrderLineStatusForCustomer_args args = new ORD00_GetOrderLineStatusForCustomer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_GetOrderLineStatusForCustomer_result result = new ORD00_GetOrderLineStatusForCustomer_result();
      try {
        result.Success = iface_.ORD00_GetOrderLineStatusForCustomer(args.PSource, args.POrderCategoryId, args.POrderId, args.POrderlineId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_GetOrderLineStatusForCustomer", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_GetKeepOrCancels_V0 by passing only the request source.
    /// </summary>
    public void ORD00_GetKeepOrCancels_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_GetKeepOrCancels_V0_args args = new ORD00_GetKeepOrCancels_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_GetKeepOrCancels_V0_result result = new ORD00_GetKeepOrCancels_V0_result();
      try {
        result.Success = iface_.ORD00_GetKeepOrCancels_V0(args.PRequestSource);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_GetKeepOrCancels_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_KeepOrCancelOrderLine_V0. The action value and the order line struct go to
    /// iface_ together with the request source, and PAction is not examined here.
    /// </summary>
    public void ORD00_KeepOrCancelOrderLine_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_KeepOrCancelOrderLine_V0_args args = new ORD00_KeepOrCancelOrderLine_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_KeepOrCancelOrderLine_V0_result result = new ORD00_KeepOrCancelOrderLine_V0_result();
      try {
        result.Success = iface_.ORD00_KeepOrCancelOrderLine_V0(args.PRequestSource, args.PAction, args.PTORDLINHDStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_KeepOrCancelOrderLine_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_SendOrder_V3 by passing the request source and the order struct. An exception
    /// other than EvoException leaves the method before WriteMessageBegin, so the client gets no
    /// reply for this seqid.
    /// </summary>
    public void ORD00_SendOrder_V3_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_SendOrder_V3_args args = new ORD00_SendOrder_V3_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_SendOrder_V3_result result = new ORD00_SendOrder_V3_result();
      try {
        result.Success = iface_.ORD00_SendOrder_V3(args.PRequestSource, args.PTORDORDERStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_SendOrder_V3", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_UpdateOrderStatus_V1 with five values: request source, category id, order id,
    /// security code and the new order state. None of them is validated at this layer.
    /// </summary>
    public void ORD00_UpdateOrderStatus_V1_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_UpdateOrderStatus_V1_args args = new ORD00_UpdateOrderStatus_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_UpdateOrderStatus_V1_result result = new ORD00_UpdateOrderStatus_V1_result();
      try {
        result.Success = iface_.ORD00_UpdateOrderStatus_V1(args.PRequestSource, args.PCategoryId, args.POrderId, args.PSecurityCode, args.PNewOrderState);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_UpdateOrderStatus_V1", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_UpdateOrderPropertyValues_V0. The property value collection is passed whole,
    /// after the request source, category id and order id.
    /// </summary>
    public void ORD00_UpdateOrderPropertyValues_V0_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_UpdateOrderPropertyValues_V0_args args = new ORD00_UpdateOrderPropertyValues_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_UpdateOrderPropertyValues_V0_result result = new ORD00_UpdateOrderPropertyValues_V0_result();
      try {
        result.Success = iface_.ORD00_UpdateOrderPropertyValues_V0(args.PRequestSource, args.PCategoryId, args.POrderId, args.PTPRPPRPVAStructColl);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_UpdateOrderPropertyValues_V0", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_GetOrdersByCustomerAndDateTimeRange. The start and end dates are passed
    /// without being compared, so an end before the start reaches iface_ unchanged.
    /// </summary>
    public void ORD00_GetOrdersByCustomerAndDateTimeRange_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_GetOrdersByCustomerAndDateTimeRange_args args = new ORD00_GetOrdersByCustomerAndDateTimeRange_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_GetOrdersByCustomerAndDateTimeRange_result result = new ORD00_GetOrdersByCustomerAndDateTimeRange_result();
      try {
        result.Success = iface_.ORD00_GetOrdersByCustomerAndDateTimeRange(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PStartDate, args.PEndDate);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_GetOrdersByCustomerAndDateTimeRange", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles ORD00_GetCompleteOrderAndDetailInformation_V2 with three values: source, order
    /// category id and order id.
    /// </summary>
    public void ORD00_GetCompleteOrderAndDetailInformation_V2_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      ORD00_GetCompleteOrderAndDetailInformation_V2_args args = new ORD00_GetCompleteOrderAndDetailInformation_V2_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      ORD00_GetCompleteOrderAndDetailInformation_V2_result result = new ORD00_GetCompleteOrderAndDetailInformation_V2_result();
      try {
        result.Success = iface_.ORD00_GetCompleteOrderAndDetailInformation_V2(args.PSource, args.POrderCategoryId, args.POrderId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("ORD00_GetCompleteOrderAndDetailInformation_V2", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetRELCompaByRelUid by passing the request source and the relation uid.
    /// </summary>
    public void GetRELCompaByRelUid_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetRELCompaByRelUid_args args = new GetRELCompaByRelUid_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetRELCompaByRelUid_result result = new GetRELCompaByRelUid_result();
      try {
        result.Success = iface_.GetRELCompaByRelUid(args.PRequestSource, args.PRelationUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetRELCompaByRelUid", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles GetChildrenByRelPointer by passing the request source followed by the relation
    /// pointer table, code and id.
    /// </summary>
    public void GetChildrenByRelPointer_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      GetChildrenByRelPointer_args args = new GetChildrenByRelPointer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      GetChildrenByRelPointer_result result = new GetChildrenByRelPointer_result();
      try {
        result.Success = iface_.GetChildrenByRelPointer(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("GetChildrenByRelPointer", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles REL00_LogInAccount_V1 by passing the email and password values exactly as read. If
    /// iface_ signals a failure by throwing EvoException, the client receives it through
    /// result.Error.
    /// </summary>
    public void REL00_LogInAccount_V1_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      REL00_LogInAccount_V1_args args = new REL00_LogInAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      REL00_LogInAccount_V1_result result = new REL00_LogInAccount_V1_result();
      try {
        result.Success = iface_.REL00_LogInAccount_V1(args.PEmail, args.PPassword);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("REL00_LogInAccount_V1", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Handles REL00_SetTokenForAccount_V1, whose only value passed to iface_ is the email. As with
    /// every handler here, the reply is flushed before the method returns.
    /// </summary>
    public void REL00_SetTokenForAccount_V1_Process(int seqid, TProtocol iprot, TProtocol oprot)
    {
      REL00_SetTokenForAccount_V1_args args = new REL00_SetTokenForAccount_V1_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      REL00_SetTokenForAccount_V1_result result = new REL00_SetTokenForAccount_V1_result();
      try {
        result.Success = iface_.REL00_SetTokenForAccount_V1(args.PEmail);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new TMessage("REL00_SetTokenForAccount_V1", TMessageType.Reply, seqid)); 
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

  }

}
