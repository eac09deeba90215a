/*
 * Dispatches incoming Thrift calls for the service. Process reads a message header, looks up the
 * handler stored under the message name in processMap_, and either answers with an UnknownMethod
 * exception or passes the still-open input and output protocols to one of the _Process methods
 * below. Each handler follows the same steps: read its args struct, end the input message, call
 * the matching iface_ method, put the return value or a caught EvoException into a result struct,
 * and write that struct as a Reply carrying the request's sequence id. Process turns only
 * IOException into a false return; any other exception leaves Process.
 */
using System;
using System.IO;
using System.Linq;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;

 
public partial class BTRF03ServiceSL {
  public partial class Processor : Thrift.TProcessor {
    /// <summary>
    /// Returns true once a message has been consumed and answered, and false when an IOException
    /// stopped the exchange. A caller that loops over messages on one connection can treat false as
    /// the signal to stop reading.
    /// </summary>
    public bool Process(Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      try {
                // Only the header is read here. The argument struct that follows stays on the
                // stream for the chosen handler, or for the Skip below, to consume.
                Thrift.Protocol.TMessage msg = iprot.ReadMessageBegin();
                BTRF03ServiceSL.Processor.ProcessFunction fn;
                // When no handler is stored under the name, TryGetValue leaves fn at its default
                // of null, and that selects the unknown-method branch.
                processMap_.TryGetValue(msg.Name, out fn);
                if (fn == null) {
          // The unread argument struct is skipped and the message ended so the input stream lines
          // up with the next message. Without this, its bytes would be read as the next header.
          Thrift.Protocol.TProtocolUtil.Skip(iprot, Thrift.Protocol.TType.Struct);
          iprot.ReadMessageEnd();
          // For a request named "Foo" with sequence id 3, the client gets an Exception message
          // named "Foo" with id 3. Its payload carries UnknownMethod and the text Invalid method
          // name: 'Foo'.
          Thrift.TApplicationException x = new Thrift.TApplicationException (Thrift.TApplicationException.ExceptionType.UnknownMethod, "Invalid method name: '"+msg.Name+"'");
                    oprot.WriteMessageBegin(new Thrift.Protocol.TMessage(msg.Name, Thrift.Protocol.TMessageType.Exception, msg.SeqID));
          x.Write(oprot);
          oprot.WriteMessageEnd();
          // Flush pushes the error reply out now. Over a buffered transport it could otherwise
          // stay in memory while the server waits for the next request.
          oprot.Transport.Flush();
                    // An unknown name still counts as handled, so the connection stays usable for
                    // later calls.
                    return true;
        }
        // The handler reads the rest of the message and writes and flushes its own reply. Process
        // writes nothing more after the handler returns.
        fn(msg.SeqID, iprot, oprot);
      } catch (IOException) {
        // An IOException raised while reading, inside any handler or while flushing, ends
        // processing with false.
        return false;
      }
      return true;
    }

    /// <summary>
    /// Forwards only the request source to the service; no other argument field is read from args.
    /// </summary>
    public void INV00_GetPricelistEnpointCollByRELUid_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.INV00_GetPricelistEnpointCollByRELUid_V0_args args = new BTRF03ServiceSL.INV00_GetPricelistEnpointCollByRELUid_V0_args();
      // args.Read consumes the argument struct that Process left on the stream after reading the
      // header.
      args.Read(iprot);
      // The input message is ended before the service call, so the request is fully consumed even
      // if the call below throws.
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.INV00_GetPricelistEnpointCollByRELUid_V0_result result = new BTRF03ServiceSL.INV00_GetPricelistEnpointCollByRELUid_V0_result();
      try {
        // When the call returns, its value becomes Success. An EvoException is stored in Error
        // instead, Success is not assigned, and the client receives the error as the reply
        // payload. An exception of any other type skips the reply and propagates up through
        // Process.
        result.Success = iface_.INV00_GetPricelistEnpointCollByRELUid_V0(args.PRequestSource);
      } catch (EvoException error) {
        result.Error = error;
      }
      // The reply repeats the method name and the seqid that Process read, so a client with
      // several calls outstanding can pair this answer with its request.
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("INV00_GetPricelistEnpointCollByRELUid_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      // Flush sends the reply now, because Process does not flush after a handler returns.
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Forwards the request source and then PRELUid. The interface method binds them by position,
    /// so swapping them here would pass wrong values without a compile error if both have the same
    /// type.
    /// </summary>
    public void GetWiuseBrandCollByRELPointer_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetWiuseBrandCollByRELPointer_args args = new BTRF03ServiceSL.GetWiuseBrandCollByRELPointer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetWiuseBrandCollByRELPointer_result result = new BTRF03ServiceSL.GetWiuseBrandCollByRELPointer_result();
      try {
        result.Success = iface_.GetWiuseBrandCollByRELPointer(args.PRequestSource, args.PRELUid);
      } catch (EvoException error) {
        // A caught EvoException becomes the reply's payload, so the client sees the error instead
        // of a lost connection.
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseBrandCollByRELPointer", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// The pointer is passed as three separate values, table, CD and id, after the request source.
    /// Each pointer-based handler in this processor passes them in that same order.
    /// </summary>
    public void GetWiuseCategoryIdByRELPointer_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetWiuseCategoryIdByRELPointer_args args = new BTRF03ServiceSL.GetWiuseCategoryIdByRELPointer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetWiuseCategoryIdByRELPointer_result result = new BTRF03ServiceSL.GetWiuseCategoryIdByRELPointer_result();
      try {
        // Only EvoException is turned into a reply; any other exception thrown here leaves the
        // method before a reply is written.
        result.Success = iface_.GetWiuseCategoryIdByRELPointer(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCD, args.PRELPointerId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseCategoryIdByRELPointer", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Forwards the request source and PRELUid, the same two values as the brand lookup, but under
    /// its own args, result and message name.
    /// </summary>
    public void REL00_GetWiuseRightsByRELUID_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.REL00_GetWiuseRightsByRELUID_V0_args args = new BTRF03ServiceSL.REL00_GetWiuseRightsByRELUID_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.REL00_GetWiuseRightsByRELUID_V0_result result = new BTRF03ServiceSL.REL00_GetWiuseRightsByRELUID_V0_result();
      try {
        result.Success = iface_.REL00_GetWiuseRightsByRELUID_V0(args.PRequestSource, args.PRELUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_GetWiuseRightsByRELUID_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Takes the same four values as the category-id lookup above, and differs only in which iface_
    /// method receives them and in the reply name.
    /// </summary>
    public void GetWiuseParamsByRELPointer_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetWiuseParamsByRELPointer_args args = new BTRF03ServiceSL.GetWiuseParamsByRELPointer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetWiuseParamsByRELPointer_result result = new BTRF03ServiceSL.GetWiuseParamsByRELPointer_result();
      try {
        result.Success = iface_.GetWiuseParamsByRELPointer(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCD, args.PRELPointerId);
      } catch (EvoException error) {
        result.Error = error;
      }
      // The name written here must be the method's own name. Copying a handler and keeping the old
      // string would tag the reply with the wrong method.
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseParamsByRELPointer", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the start and end date in that order. This layer does not check that start precedes
    /// end, so any range the client sends reaches the service unchanged.
    /// </summary>
    public void ORD00_GetOrdersByCustomerAndDateTimeRange_V2_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args args = new BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result result = new BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result();
      try {
        // The reply carries whatever the service returns for the range; an EvoException for a bad
        // range comes back as Error in the same reply.
        result.Success = iface_.ORD00_GetOrdersByCustomerAndDateTimeRange_V2(args.PRequestSource, args.PStartDate, args.PEndDate);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByCustomerAndDateTimeRange_V2", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the customer pointer as table, Cd and id, followed by a PTPRPPRPVAStruct value, five
    /// arguments in all, bound by position.
    /// </summary>
    public void ORD00_GetOrdersByTPRPPRPVAStruct_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_GetOrdersByTPRPPRPVAStruct_args args = new BTRF03ServiceSL.ORD00_GetOrdersByTPRPPRPVAStruct_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_GetOrdersByTPRPPRPVAStruct_result result = new BTRF03ServiceSL.ORD00_GetOrdersByTPRPPRPVAStruct_result();
      try {
        result.Success = iface_.ORD00_GetOrdersByTPRPPRPVAStruct(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PTPRPPRPVAStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByTPRPPRPVAStruct", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Unlike most handlers here, this one reads the source from PSource rather than
    /// PRequestSource, and then passes the order category id and the order id.
    /// </summary>
    public void ORD00_GetCompleteOrderAndDetailInformation_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_GetCompleteOrderAndDetailInformation_args args = new BTRF03ServiceSL.ORD00_GetCompleteOrderAndDetailInformation_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_GetCompleteOrderAndDetailInformation_result result = new BTRF03ServiceSL.ORD00_GetCompleteOrderAndDetailInformation_result();
      try {
        // Argument order is source, category, order id. Swapping the two ids would still compile
        // if they share a type, but it would look up a different order.
        result.Success = iface_.ORD00_GetCompleteOrderAndDetailInformation(args.PSource, args.POrderCategoryId, args.POrderId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetCompleteOrderAndDetailInformation", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the customer pointer triple followed by the article name, five values in all.
    /// </summary>
    public void ORD00_GetOrdersByCustomerAndArticleName_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndArticleName_args args = new BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndArticleName_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndArticleName_result result = new BTRF03ServiceSL.ORD00_GetOrdersByCustomerAndArticleName_result();
      try {
        result.Success = iface_.ORD00_GetOrdersByCustomerAndArticleName(args.PRequestSource, args.PRELPointerTable, args.PRELPointerCd, args.PRELPointerId, args.PArticleName);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByCustomerAndArticleName", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the request source and PBrand. No RELUid field is read from args, whatever the method
    /// name says.
    /// </summary>
    public void INV00_GetPricelistParametersByRELUid_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.INV00_GetPricelistParametersByRELUid_V0_args args = new BTRF03ServiceSL.INV00_GetPricelistParametersByRELUid_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.INV00_GetPricelistParametersByRELUid_V0_result result = new BTRF03ServiceSL.INV00_GetPricelistParametersByRELUid_V0_result();
      try {
        result.Success = iface_.INV00_GetPricelistParametersByRELUid_V0(args.PRequestSource, args.PBrand);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("INV00_GetPricelistParametersByRELUid_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Version 2 forwards PArticleCategoryId as a third value after the source and article name.
    /// </summary>
    public void WMS01_GetStockInformationByArticleName_V2_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V2_args args = new BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V2_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V2_result result = new BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V2_result();
      try {
        // Each version has its own args and result types and its own reply name, so clients of V2
        // and V3 are served side by side through separate processMap_ entries.
        result.Success = iface_.WMS01_GetStockInformationByArticleName_V2(args.PSource, args.PArticleName, args.PArticleCategoryId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WMS01_GetStockInformationByArticleName_V2", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Version 3 takes only the source and the article name; no category id is read from args.
    /// </summary>
    public void WMS01_GetStockInformationByArticleName_V3_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V3_args args = new BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V3_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V3_result result = new BTRF03ServiceSL.WMS01_GetStockInformationByArticleName_V3_result();
      try {
        result.Success = iface_.WMS01_GetStockInformationByArticleName_V3(args.PSource, args.PArticleName);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WMS01_GetStockInformationByArticleName_V3", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// V4 and V5 take the same two values, the request source and PTORDORDERStruct. They differ
    /// only in their args and result types and in the name written on the reply.
    /// </summary>
    public void ORD00_SendOrder_V4_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_SendOrder_V4_args args = new BTRF03ServiceSL.ORD00_SendOrder_V4_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_SendOrder_V4_result result = new BTRF03ServiceSL.ORD00_SendOrder_V4_result();
      try {
        // The order struct is passed to the service exactly as args.Read decoded it; this layer
        // applies no changes or checks to it.
        result.Success = iface_.ORD00_SendOrder_V4(args.PRequestSource, args.PTORDORDERStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_SendOrder_V4", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Kept separate from V4 so that a request named ORD00_SendOrder_V5 reaches
    /// iface_.ORD00_SendOrder_V5 and is answered under that name.
    /// </summary>
    public void ORD00_SendOrder_V5_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.ORD00_SendOrder_V5_args args = new BTRF03ServiceSL.ORD00_SendOrder_V5_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.ORD00_SendOrder_V5_result result = new BTRF03ServiceSL.ORD00_SendOrder_V5_result();
      try {
        result.Success = iface_.ORD00_SendOrder_V5(args.PRequestSource, args.PTORDORDERStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_SendOrder_V5", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes six values: the request source, the pointer triple (table, CD, id), and then the
    /// begin and end date.
    /// </summary>
    public void GetDocsByPointerAndPeriod_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetDocsByPointerAndPeriod_args args = new BTRF03ServiceSL.GetDocsByPointerAndPeriod_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetDocsByPointerAndPeriod_result result = new BTRF03ServiceSL.GetDocsByPointerAndPeriod_result();
      try {
        // The two dates go last and in begin, end order. Dates are passed through without any
        // range check here.
        result.Success = iface_.GetDocsByPointerAndPeriod(args.PRequestSource, args.PPointerTable, args.PPointerCD, args.PPointerId, args.PBeginDate, args.PEndDate);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetDocsByPointerAndPeriod", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Forwards the request source and the document GUID read from args.
    /// </summary>
    public void GetDocumentByDocGUID_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetDocumentByDocGUID_args args = new BTRF03ServiceSL.GetDocumentByDocGUID_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetDocumentByDocGUID_result result = new BTRF03ServiceSL.GetDocumentByDocGUID_result();
      try {
        result.Success = iface_.GetDocumentByDocGUID(args.PRequestSource, args.PDocGUID);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetDocumentByDocGUID", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes nine positional values. PSearchForAlternatives and PIsAlphaScaleOrder sit next to
    /// each other, so if they share a type, swapping them would compile and silently change the
    /// pricing request.
    /// </summary>
    public void INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args args = new BTRF03ServiceSL.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result result = new BTRF03ServiceSL.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2_result();
      try {
        // The article collection struct is the last argument, after country and language.
        result.Success = iface_.INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2(args.PSource, args.PArticleCategoryId, args.PSalesCategoryId, args.PCurrency, args.PSearchForAlternatives, args.PIsAlphaScaleOrder, args.PCountry, args.PLanguage, args.PTINVArticlePriceInfoCollStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("INV00_CalculatePricesFromListOfArticlesWithAlternatives_V2", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes seven values. Unlike the INV00 variant above, it passes no article or sales category
    /// id and takes the collection as PTINVArticlePriceInfoCollStruct_V2.
    /// </summary>
    public void WIU00_CalculateArticlePricesInclAlternatives_V2_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_CalculateArticlePricesInclAlternatives_V2_args args = new BTRF03ServiceSL.WIU00_CalculateArticlePricesInclAlternatives_V2_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_CalculateArticlePricesInclAlternatives_V2_result result = new BTRF03ServiceSL.WIU00_CalculateArticlePricesInclAlternatives_V2_result();
      try {
        result.Success = iface_.WIU00_CalculateArticlePricesInclAlternatives_V2(args.PSource, args.PCurrency, args.PSearchForAlternatives, args.PIsAlphaScaleOrder, args.PCountry, args.PLanguage, args.PTINVArticlePriceInfoCollStruct_V2);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_CalculateArticlePricesInclAlternatives_V2", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the source, PUID, the article name and the quantity in that order.
    /// </summary>
    public void WIU00_PPSetReservedArticle_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_PPSetReservedArticle_V0_args args = new BTRF03ServiceSL.WIU00_PPSetReservedArticle_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_PPSetReservedArticle_V0_result result = new BTRF03ServiceSL.WIU00_PPSetReservedArticle_V0_result();
      try {
        // The quantity goes through without any sign or range check in this layer, so zero or
        // negative values reach the service as sent.
        result.Success = iface_.WIU00_PPSetReservedArticle_V0(args.PSource, args.PUID, args.PArticleName, args.PQuantity);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_PPSetReservedArticle_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes only the source and PUID, with no article name or quantity.
    /// </summary>
    public void WIU00_PPSetReleaseReserved_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_PPSetReleaseReserved_V0_args args = new BTRF03ServiceSL.WIU00_PPSetReleaseReserved_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_PPSetReleaseReserved_V0_result result = new BTRF03ServiceSL.WIU00_PPSetReleaseReserved_V0_result();
      try {
        result.Success = iface_.WIU00_PPSetReleaseReserved_V0(args.PSource, args.PUID);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_PPSetReleaseReserved_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes only the e-mail address; unlike most handlers here, no request source is read from
    /// args.
    /// </summary>
    public void WIU00_GetWIUCompaCollObsByEmail_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_GetWIUCompaCollObsByEmail_V0_args args = new BTRF03ServiceSL.WIU00_GetWIUCompaCollObsByEmail_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetWIUCompaCollObsByEmail_V0_result result = new BTRF03ServiceSL.WIU00_GetWIUCompaCollObsByEmail_V0_result();
      try {
        // An empty or unmatched address is not treated specially here. The service's return value
        // or EvoException is what reaches the client.
        result.Success = iface_.WIU00_GetWIUCompaCollObsByEmail_V0(args.PEMailAddress);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetWIUCompaCollObsByEmail_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the PTWIUCompaStruct value and the PIsNewCustomer flag, and no request source.
    /// </summary>
    public void WIU00_RegisterWIUCompa_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_RegisterWIUCompa_V0_args args = new BTRF03ServiceSL.WIU00_RegisterWIUCompa_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_RegisterWIUCompa_V0_result result = new BTRF03ServiceSL.WIU00_RegisterWIUCompa_V0_result();
      try {
        result.Success = iface_.WIU00_RegisterWIUCompa_V0(args.PTWIUCompaStruct, args.PIsNewCustomer);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_RegisterWIUCompa_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes PRELUid and then the registration e-mail address.
    /// </summary>
    public void WIU00_UnregisterWIUCompa_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_UnregisterWIUCompa_V0_args args = new BTRF03ServiceSL.WIU00_UnregisterWIUCompa_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_UnregisterWIUCompa_V0_result result = new BTRF03ServiceSL.WIU00_UnregisterWIUCompa_V0_result();
      try {
        result.Success = iface_.WIU00_UnregisterWIUCompa_V0(args.PRELUid, args.PRegistrationEmail);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_UnregisterWIUCompa_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes PRELUid and a PTRELDEPARStruct value in that order.
    /// </summary>
    public void WIU00_CreateRELDepar_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_CreateRELDepar_V0_args args = new BTRF03ServiceSL.WIU00_CreateRELDepar_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_CreateRELDepar_V0_result result = new BTRF03ServiceSL.WIU00_CreateRELDepar_V0_result();
      try {
        result.Success = iface_.WIU00_CreateRELDepar_V0(args.PRELUid, args.PTRELDEPARStruct);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_CreateRELDepar_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes PRELUid, then PStateCd, then PDeparId. The state code comes before the id, so keep
    /// that order when editing the call.
    /// </summary>
    public void WIU00_UpdateRELDeparStateCd_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_UpdateRELDeparStateCd_V0_args args = new BTRF03ServiceSL.WIU00_UpdateRELDeparStateCd_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_UpdateRELDeparStateCd_V0_result result = new BTRF03ServiceSL.WIU00_UpdateRELDeparStateCd_V0_result();
      try {
        result.Success = iface_.WIU00_UpdateRELDeparStateCd_V0(args.PRELUid, args.PStateCd, args.PDeparId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_UpdateRELDeparStateCd_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes PRELUid alone; no request source is read from args.
    /// </summary>
    public void WIU00_GetDeliveryAddressesByRELUid_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_GetDeliveryAddressesByRELUid_V0_args args = new BTRF03ServiceSL.WIU00_GetDeliveryAddressesByRELUid_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetDeliveryAddressesByRELUid_V0_result result = new BTRF03ServiceSL.WIU00_GetDeliveryAddressesByRELUid_V0_result();
      try {
        result.Success = iface_.WIU00_GetDeliveryAddressesByRELUid_V0(args.PRELUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetDeliveryAddressesByRELUid_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes PRELUid alone, like the delivery-address lookup above, but replies under its own name
    /// and result type.
    /// </summary>
    public void WIU00_GetKeyPerformanceIndexes_V0_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.WIU00_GetKeyPerformanceIndexes_V0_args args = new BTRF03ServiceSL.WIU00_GetKeyPerformanceIndexes_V0_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.WIU00_GetKeyPerformanceIndexes_V0_result result = new BTRF03ServiceSL.WIU00_GetKeyPerformanceIndexes_V0_result();
      try {
        result.Success = iface_.WIU00_GetKeyPerformanceIndexes_V0(args.PRELUid);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("WIU00_GetKeyPerformanceIndexes_V0", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

    /// <summary>
    /// Passes the customer pointer as table, Cd and id, with no request source ahead of them.
    /// </summary>
    public void GetWMSRETRSCollForCustomer_Process(int seqid, Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot) {
      BTRF03ServiceSL.GetWMSRETRSCollForCustomer_args args = new BTRF03ServiceSL.GetWMSRETRSCollForCustomer_args();
      args.Read(iprot);
      iprot.ReadMessageEnd();
      BTRF03ServiceSL.GetWMSRETRSCollForCustomer_result result = new BTRF03ServiceSL.GetWMSRETRSCollForCustomer_result();
      try {
        // Any EvoException from the lookup is sent back in the reply, and as in every handler
        // here, the client gets a reply message for this seqid either way.
        result.Success = iface_.GetWMSRETRSCollForCustomer(args.PCustPointerTable, args.PCustPointerCd, args.PCustPointerId);
      } catch (EvoException error) {
        result.Error = error;
      }
      oprot.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWMSRETRSCollForCustomer", Thrift.Protocol.TMessageType.Reply, seqid));
      result.Write(oprot);
      oprot.WriteMessageEnd();
      oprot.Transport.Flush();
    }

  }
}
