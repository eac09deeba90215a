/*
 * Client-side Apache Thrift stubs for the order, relation and account operations of the
 * BTRF03ServiceSL service, all inside the partial Client class. Each public operation is a
 * blocking call made of two steps: its send_ half writes a Call message named after the operation,
 * fills a generated args struct, ends the message and flushes the transport, and its recv_ half
 * reads the reply from the input protocol. Every recv_ half follows one pattern: an Exception
 * reply becomes a thrown TApplicationException, a set success field is returned, a set error field
 * is thrown, and any other reply raises MissingResult. All calls share oprot_, iprot_ and seqid_.
 * Because recv_ never checks the reply's name or sequence id, each send_ has to be paired with its
 * own recv_ before the next call starts.
 */
using System;
using Thrift;
using Thrift.Collections;
using Thrift.Protocol;
using Thrift.Transport;
using ServiceInterface.GlobalStructs;

public partial class BTRF03ServiceSL
{
  public partial class Client : IDisposable, Iface {
    /// <summary>
    /// Blocking wrapper that sends the request and then reads the reply on the same connection; the
    /// caller gets either the collection from the success field or an exception.
    /// </summary>
    public TORDLINHDCollStruct ORD00_GetKeepOrCancels_V0(string pRequestSource)
    {
      send_ORD00_GetKeepOrCancels_V0(pRequestSource);
      return recv_ORD00_GetKeepOrCancels_V0();
    }

    /// <summary>
    /// Serializes the single request-source string into the args struct and sends it as a Call
    /// message named "ORD00_GetKeepOrCancels_V0"; the name must match the server's handler exactly,
    /// because the server dispatches on that string.
    /// </summary>
    public void send_ORD00_GetKeepOrCancels_V0(string pRequestSource)
    {
      // The current seqid_ goes into the message header; nothing in this method changes it, so
      // every request from this client carries the same value.
      oprot_.WriteMessageBegin(new TMessage("ORD00_GetKeepOrCancels_V0", TMessageType.Call, seqid_));
      ORD00_GetKeepOrCancels_V0_args args = new ORD00_GetKeepOrCancels_V0_args();
      args.PRequestSource = pRequestSource;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      // Flush pushes the buffered bytes to the server; on a buffered or framed transport the
      // request may stay local until this call, and the reply read would then block.
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reads the reply to the GetKeepOrCancels request. It assumes the next message on iprot_ is
    /// that reply, because it checks neither the message name nor the sequence id.
    /// </summary>
    public TORDLINHDCollStruct recv_ORD00_GetKeepOrCancels_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      // A server-side failure outside the declared results arrives as an Exception-type message,
      // which holds a TApplicationException instead of a result struct.
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        // The message end is consumed before throwing so the input protocol sits at the start of
        // the next message if the client is used again.
        iprot_.ReadMessageEnd();
        throw x;
      }
      // The generated result struct holds one optional success field and one optional error field;
      // Read fills whichever one the server wrote and records it in __isset.
      ORD00_GetKeepOrCancels_V0_result result = new ORD00_GetKeepOrCancels_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      // Success is checked first, so if a reply somehow had both fields set, the value would be
      // returned and the error ignored.
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      // Reached when the reply names neither field, for example a void-like or mismatched payload;
      // MissingResult tells the caller the reply held no usable outcome.
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_GetKeepOrCancels_V0 failed: unknown result");
    }

    /// <summary>
    /// Blocking call that sends an action string together with one order-line struct and returns
    /// the server's generic return struct.
    /// </summary>
    public TGLBReturnStruct ORD00_KeepOrCancelOrderLine_V0(string pRequestSource, string pAction, TORDLINHDStruct pTORDLINHDStruct)
    {
      send_ORD00_KeepOrCancelOrderLine_V0(pRequestSource, pAction, pTORDLINHDStruct);
      return recv_ORD00_KeepOrCancelOrderLine_V0();
    }

    /// <summary>
    /// Copies all three arguments into the args struct in one step; Write serializes only the
    /// fields that were assigned, so a null struct argument is left to the generated Write code to
    /// handle.
    /// </summary>
    public void send_ORD00_KeepOrCancelOrderLine_V0(string pRequestSource, string pAction, TORDLINHDStruct pTORDLINHDStruct)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_KeepOrCancelOrderLine_V0", TMessageType.Call, seqid_));
      ORD00_KeepOrCancelOrderLine_V0_args args = new ORD00_KeepOrCancelOrderLine_V0_args();
      args.PRequestSource = pRequestSource;
      args.PAction = pAction;
      args.PTORDLINHDStruct = pTORDLINHDStruct;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Same reply decoding as the other recv_ methods, typed to the generic return struct used by
    /// most update-style calls in this file.
    /// </summary>
    public TGLBReturnStruct recv_ORD00_KeepOrCancelOrderLine_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_KeepOrCancelOrderLine_V0_result result = new ORD00_KeepOrCancelOrderLine_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_KeepOrCancelOrderLine_V0 failed: unknown result");
    }

    /// <summary>
    /// Round-trips a V3 external order: the same struct type is sent and returned, so the caller
    /// receives the server's version of the order rather than a changed copy of its own.
    /// </summary>
    public TORD_ExternalOrdersStruct_V3 ORD00_SendOrder_V3(string pRequestSource, TORD_ExternalOrdersStruct_V3 pTORDORDERStruct)
    {
      send_ORD00_SendOrder_V3(pRequestSource, pTORDORDERStruct);
      return recv_ORD00_SendOrder_V3();
    }

    /// <summary>
    /// The args property is named PTORDORDERStruct even though its type is
    /// TORD_ExternalOrdersStruct_V3; the name only labels the generated field and does not change
    /// the encoding.
    /// </summary>
    public void send_ORD00_SendOrder_V3(string pRequestSource, TORD_ExternalOrdersStruct_V3 pTORDORDERStruct)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_SendOrder_V3", TMessageType.Call, seqid_));
      ORD00_SendOrder_V3_args args = new ORD00_SendOrder_V3_args();
      args.PRequestSource = pRequestSource;
      args.PTORDORDERStruct = pTORDORDERStruct;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the order struct from the success field; a declared server error is thrown as
    /// result.Error and is not wrapped.
    /// </summary>
    public TORD_ExternalOrdersStruct_V3 recv_ORD00_SendOrder_V3()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_SendOrder_V3_result result = new ORD00_SendOrder_V3_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_SendOrder_V3 failed: unknown result");
    }

    /// <summary>
    /// Sends the category id, order id, security code and the new state as a long; the wrapper does
    /// no range or value checking before sending.
    /// </summary>
    public TGLBReturnStruct ORD00_UpdateOrderStatus_V1(string pRequestSource, long pCategoryId, long pOrderId, string pSecurityCode, long pNewOrderState)
    {
      send_ORD00_UpdateOrderStatus_V1(pRequestSource, pCategoryId, pOrderId, pSecurityCode, pNewOrderState);
      return recv_ORD00_UpdateOrderStatus_V1();
    }

    /// <summary>
    /// Five fields are copied into the args struct; each long field is encoded as a Thrift i64, so
    /// the full long range reaches the server unchanged.
    /// </summary>
    public void send_ORD00_UpdateOrderStatus_V1(string pRequestSource, long pCategoryId, long pOrderId, string pSecurityCode, long pNewOrderState)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_UpdateOrderStatus_V1", TMessageType.Call, seqid_));
      ORD00_UpdateOrderStatus_V1_args args = new ORD00_UpdateOrderStatus_V1_args();
      args.PRequestSource = pRequestSource;
      args.PCategoryId = pCategoryId;
      args.POrderId = pOrderId;
      args.PSecurityCode = pSecurityCode;
      args.PNewOrderState = pNewOrderState;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Decodes the status-update reply; an unset success field with no error gives a MissingResult
    /// exception naming this operation.
    /// </summary>
    public TGLBReturnStruct recv_ORD00_UpdateOrderStatus_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_UpdateOrderStatus_V1_result result = new ORD00_UpdateOrderStatus_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_UpdateOrderStatus_V1 failed: unknown result");
    }

    /// <summary>
    /// Sends a collection of property values for one order, identified by category id plus order
    /// id, and returns the generic return struct.
    /// </summary>
    public TGLBReturnStruct ORD00_UpdateOrderPropertyValues_V0(string pRequestSource, long pCategoryId, long pOrderId, TPRPPRPVAStructColl pTPRPPRPVAStructColl)
    {
      send_ORD00_UpdateOrderPropertyValues_V0(pRequestSource, pCategoryId, pOrderId, pTPRPPRPVAStructColl);
      return recv_ORD00_UpdateOrderPropertyValues_V0();
    }

    /// <summary>
    /// The collection reference is stored in the args struct and serialized by args.Write; an empty
    /// collection is sent as it is.
    /// </summary>
    public void send_ORD00_UpdateOrderPropertyValues_V0(string pRequestSource, long pCategoryId, long pOrderId, TPRPPRPVAStructColl pTPRPPRPVAStructColl)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_UpdateOrderPropertyValues_V0", TMessageType.Call, seqid_));
      ORD00_UpdateOrderPropertyValues_V0_args args = new ORD00_UpdateOrderPropertyValues_V0_args();
      args.PRequestSource = pRequestSource;
      args.PCategoryId = pCategoryId;
      args.POrderId = pOrderId;
      args.PTPRPPRPVAStructColl = pTPRPPRPVAStructColl;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reply decoding for the property update, with the same success-before-error order as the
    /// other methods in this class.
    /// </summary>
    public TGLBReturnStruct recv_ORD00_UpdateOrderPropertyValues_V0()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_UpdateOrderPropertyValues_V0_result result = new ORD00_UpdateOrderPropertyValues_V0_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_UpdateOrderPropertyValues_V0 failed: unknown result");
    }

    /// <summary>
    /// Queries the orders of one relation, addressed by a table name, code and id triple, between a
    /// start and an end value passed as doubles.
    /// </summary>
    public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndDateTimeRange(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, double pStartDate, double pEndDate)
    {
      send_ORD00_GetOrdersByCustomerAndDateTimeRange(pRequestSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pStartDate, pEndDate);
      return recv_ORD00_GetOrdersByCustomerAndDateTimeRange();
    }

    /// <summary>
    /// The six arguments are written as given; the start and end values travel as Thrift doubles
    /// with no conversion, so their meaning is fixed by the server.
    /// </summary>
    public void send_ORD00_GetOrdersByCustomerAndDateTimeRange(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, double pStartDate, double pEndDate)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_GetOrdersByCustomerAndDateTimeRange", TMessageType.Call, seqid_));
      ORD00_GetOrdersByCustomerAndDateTimeRange_args args = new ORD00_GetOrdersByCustomerAndDateTimeRange_args();
      args.PRequestSource = pRequestSource;
      args.PRELPointerTable = pRELPointerTable;
      args.PRELPointerCd = pRELPointerCd;
      args.PRELPointerId = pRELPointerId;
      // No ordering check is made between start and end here; a start later than the end is still
      // sent to the server.
      args.PStartDate = pStartDate;
      args.PEndDate = pEndDate;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the order collection; whether an empty match comes back as an empty collection or as
    /// an error depends on what the server puts in the reply.
    /// </summary>
    public TORDORDERCollStruct recv_ORD00_GetOrdersByCustomerAndDateTimeRange()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_GetOrdersByCustomerAndDateTimeRange_result result = new ORD00_GetOrdersByCustomerAndDateTimeRange_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_GetOrdersByCustomerAndDateTimeRange failed: unknown result");
    }

    /// <summary>
    /// Fetches the full order with its detail lines for one category id plus order id pair; this
    /// call names its first parameter pSource instead of pRequestSource.
    /// </summary>
    public TORDORDERInfoStructExt_V2 ORD00_GetCompleteOrderAndDetailInformation_V2(string pSource, long pOrderCategoryId, long pOrderId)
    {
      send_ORD00_GetCompleteOrderAndDetailInformation_V2(pSource, pOrderCategoryId, pOrderId);
      return recv_ORD00_GetCompleteOrderAndDetailInformation_V2();
    }

    /// <summary>
    /// Writes pSource and the two ids; the message name carries the _V2 suffix, which must match
    /// the server-side method name exactly.
    /// </summary>
    public void send_ORD00_GetCompleteOrderAndDetailInformation_V2(string pSource, long pOrderCategoryId, long pOrderId)
    {
      oprot_.WriteMessageBegin(new TMessage("ORD00_GetCompleteOrderAndDetailInformation_V2", TMessageType.Call, seqid_));
      ORD00_GetCompleteOrderAndDetailInformation_V2_args args = new ORD00_GetCompleteOrderAndDetailInformation_V2_args();
      args.PSource = pSource;
      args.POrderCategoryId = pOrderCategoryId;
      args.POrderId = pOrderId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the extended V2 info struct read from the success field of the result struct.
    /// </summary>
    public TORDORDERInfoStructExt_V2 recv_ORD00_GetCompleteOrderAndDetailInformation_V2()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      ORD00_GetCompleteOrderAndDetailInformation_V2_result result = new ORD00_GetCompleteOrderAndDetailInformation_V2_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "ORD00_GetCompleteOrderAndDetailInformation_V2 failed: unknown result");
    }

    /// <summary>
    /// Looks up one relation struct by a relation uid string together with the request source.
    /// </summary>
    public TRELCOMPAStruct GetRELCompaByRelUid(string pRequestSource, string pRelationUid)
    {
      send_GetRELCompaByRelUid(pRequestSource, pRelationUid);
      return recv_GetRELCompaByRelUid();
    }

    /// <summary>
    /// Both string arguments are copied into the args struct before Write; the uid is sent exactly
    /// as given, with no trimming or validation.
    /// </summary>
    public void send_GetRELCompaByRelUid(string pRequestSource, string pRelationUid)
    {
      oprot_.WriteMessageBegin(new TMessage("GetRELCompaByRelUid", TMessageType.Call, seqid_));
      GetRELCompaByRelUid_args args = new GetRELCompaByRelUid_args();
      args.PRequestSource = pRequestSource;
      args.PRelationUid = pRelationUid;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Decodes the lookup reply; with neither field set, the caller gets MissingResult instead of a
    /// null struct.
    /// </summary>
    public TRELCOMPAStruct recv_GetRELCompaByRelUid()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      GetRELCompaByRelUid_result result = new GetRELCompaByRelUid_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetRELCompaByRelUid failed: unknown result");
    }

    /// <summary>
    /// Returns the child relations of the node addressed by the same table, code and id triple used
    /// by the order-range query.
    /// </summary>
    public TRELRelationInfoStructColl GetChildrenByRelPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId)
    {
      send_GetChildrenByRelPointer(pRequestSource, pRELPointerTable, pRELPointerCd, pRELPointerId);
      return recv_GetChildrenByRelPointer();
    }

    /// <summary>
    /// The pointer triple is serialized as two strings and a long; all three values plus the
    /// request source go into one args struct.
    /// </summary>
    public void send_GetChildrenByRelPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId)
    {
      oprot_.WriteMessageBegin(new TMessage("GetChildrenByRelPointer", TMessageType.Call, seqid_));
      GetChildrenByRelPointer_args args = new GetChildrenByRelPointer_args();
      args.PRequestSource = pRequestSource;
      args.PRELPointerTable = pRELPointerTable;
      args.PRELPointerCd = pRELPointerCd;
      args.PRELPointerId = pRELPointerId;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the child relation collection, or throws the declared error or MissingResult as in
    /// every other recv_ method here.
    /// </summary>
    public TRELRelationInfoStructColl recv_GetChildrenByRelPointer()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      GetChildrenByRelPointer_result result = new GetChildrenByRelPointer_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "GetChildrenByRelPointer failed: unknown result");
    }

    /// <summary>
    /// Sends an email and password pair and returns a relation info struct when the server accepts
    /// the login; a rejection comes back through the error field as an exception.
    /// </summary>
    public TRELInfoStruct REL00_LogInAccount_V1(string pEmail, string pPassword)
    {
      send_REL00_LogInAccount_V1(pEmail, pPassword);
      return recv_REL00_LogInAccount_V1();
    }

    /// <summary>
    /// The password is placed into the args struct as a plain string field; this method applies no
    /// hashing or encoding of its own before Write.
    /// </summary>
    public void send_REL00_LogInAccount_V1(string pEmail, string pPassword)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_LogInAccount_V1", TMessageType.Call, seqid_));
      REL00_LogInAccount_V1_args args = new REL00_LogInAccount_V1_args();
      args.PEmail = pEmail;
      args.PPassword = pPassword;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reads the login reply; the caller tells a failed login apart from a missing reply by the
    /// exception type, declared error versus TApplicationException.
    /// </summary>
    public TRELInfoStruct recv_REL00_LogInAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_LogInAccount_V1_result result = new REL00_LogInAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_LogInAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Asks the server to set a token for the account that matches the given email and returns the
    /// resulting token struct.
    /// </summary>
    public TRELTokenStruct REL00_SetTokenForAccount_V1(string pEmail)
    {
      send_REL00_SetTokenForAccount_V1(pEmail);
      return recv_REL00_SetTokenForAccount_V1();
    }

    /// <summary>
    /// Only the email is sent; any token value in the returned struct is produced by the server.
    /// </summary>
    public void send_REL00_SetTokenForAccount_V1(string pEmail)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_SetTokenForAccount_V1", TMessageType.Call, seqid_));
      REL00_SetTokenForAccount_V1_args args = new REL00_SetTokenForAccount_V1_args();
      args.PEmail = pEmail;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Token struct from the success field; the same decoding order applies as in the other recv_
    /// methods.
    /// </summary>
    public TRELTokenStruct recv_REL00_SetTokenForAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_SetTokenForAccount_V1_result result = new REL00_SetTokenForAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_SetTokenForAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Reads back the token currently held for an email instead of setting a new one; it uses the
    /// same token struct type as the set call.
    /// </summary>
    public TRELTokenStruct REL00_GetTokenForAccount_V1(string pEmail)
    {
      send_REL00_GetTokenForAccount_V1(pEmail);
      return recv_REL00_GetTokenForAccount_V1();
    }

    /// <summary>
    /// Same single-field args as the set call but under a different message name, so the server
    /// routes it to the read operation.
    /// </summary>
    public void send_REL00_GetTokenForAccount_V1(string pEmail)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_GetTokenForAccount_V1", TMessageType.Call, seqid_));
      REL00_GetTokenForAccount_V1_args args = new REL00_GetTokenForAccount_V1_args();
      args.PEmail = pEmail;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Decodes the token-read reply through the shared success, error, MissingResult sequence.
    /// </summary>
    public TRELTokenStruct recv_REL00_GetTokenForAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_GetTokenForAccount_V1_result result = new REL00_GetTokenForAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_GetTokenForAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Sends email, token, new password and its repeat, and returns a token struct; any comparison
    /// of the two password strings is left to the server.
    /// </summary>
    public TRELTokenStruct REL00_UpdatePasswordByToken_V1(string pEmail, string pToken, string pPassword, string pPasswordVerify)
    {
      send_REL00_UpdatePasswordByToken_V1(pEmail, pToken, pPassword, pPasswordVerify);
      return recv_REL00_UpdatePasswordByToken_V1();
    }

    /// <summary>
    /// All four strings are copied into the args struct in declaration order; the field ids used on
    /// the wire come from the generated args class.
    /// </summary>
    public void send_REL00_UpdatePasswordByToken_V1(string pEmail, string pToken, string pPassword, string pPasswordVerify)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_UpdatePasswordByToken_V1", TMessageType.Call, seqid_));
      REL00_UpdatePasswordByToken_V1_args args = new REL00_UpdatePasswordByToken_V1_args();
      args.PEmail = pEmail;
      args.PToken = pToken;
      args.PPassword = pPassword;
      args.PPasswordVerify = pPasswordVerify;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the token struct on success; a declared error, for example a token rejected by the
    /// server, arrives as result.Error and is thrown.
    /// </summary>
    public TRELTokenStruct recv_REL00_UpdatePasswordByToken_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_UpdatePasswordByToken_V1_result result = new REL00_UpdatePasswordByToken_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_UpdatePasswordByToken_V1 failed: unknown result");
    }

    /// <summary>
    /// Activates an account with an email and token pair and returns the generic return struct.
    /// </summary>
    public TGLBReturnStruct REL00_ActivateAccount_V1(string pEmail, string pToken)
    {
      send_REL00_ActivateAccount_V1(pEmail, pToken);
      return recv_REL00_ActivateAccount_V1();
    }

    /// <summary>
    /// Two string fields are written; the message name is the only thing that separates this
    /// request from the other email-plus-token calls on the wire.
    /// </summary>
    public void send_REL00_ActivateAccount_V1(string pEmail, string pToken)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_ActivateAccount_V1", TMessageType.Call, seqid_));
      REL00_ActivateAccount_V1_args args = new REL00_ActivateAccount_V1_args();
      args.PEmail = pEmail;
      args.PToken = pToken;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Reply decoding for activation; an Exception-type message is turned into a
    /// TApplicationException after its message end has been consumed.
    /// </summary>
    public TGLBReturnStruct recv_REL00_ActivateAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_ActivateAccount_V1_result result = new REL00_ActivateAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_ActivateAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Creates an account from a company struct, department struct, employee struct, contact
    /// collection and login credentials, and returns the new relation info.
    /// </summary>
    public TRELInfoStruct REL00_CreateAccount_V1(TRELCOMPAStruct_V1 pTRELCOMPA, TRELDEPARStruct pTRELDEPAR, TRELEMPLOStruct pTRELEMPLO, TRELCONTAStructColl pTRELCONTAStructColl, string pEmail, string pPassword)
    {
      send_REL00_CreateAccount_V1(pTRELCOMPA, pTRELDEPAR, pTRELEMPLO, pTRELCONTAStructColl, pEmail, pPassword);
      return recv_REL00_CreateAccount_V1();
    }

    /// <summary>
    /// Six arguments are copied into the args struct; each nested struct and the collection are
    /// serialized by args.Write as part of the same message.
    /// </summary>
    public void send_REL00_CreateAccount_V1(TRELCOMPAStruct_V1 pTRELCOMPA, TRELDEPARStruct pTRELDEPAR, TRELEMPLOStruct pTRELEMPLO, TRELCONTAStructColl pTRELCONTAStructColl, string pEmail, string pPassword)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_CreateAccount_V1", TMessageType.Call, seqid_));
      REL00_CreateAccount_V1_args args = new REL00_CreateAccount_V1_args();
      args.PTRELCOMPA = pTRELCOMPA;
      args.PTRELDEPAR = pTRELDEPAR;
      args.PTRELEMPLO = pTRELEMPLO;
      args.PTRELCONTAStructColl = pTRELCONTAStructColl;
      args.PEmail = pEmail;
      args.PPassword = pPassword;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Returns the relation info struct created by the server, or throws the declared error or
    /// MissingResult.
    /// </summary>
    public TRELInfoStruct recv_REL00_CreateAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_CreateAccount_V1_result result = new REL00_CreateAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_CreateAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Takes the same six arguments as account creation but returns only the generic return struct
    /// instead of relation info.
    /// </summary>
    public TGLBReturnStruct REL00_UpdateAccount_V1(TRELCOMPAStruct_V1 pTRELCOMPA, TRELDEPARStruct pTRELDEPAR, TRELEMPLOStruct pTRELEMPLO, TRELCONTAStructColl pTRELCONTAStructColl, string pEmail, string pPassword)
    {
      send_REL00_UpdateAccount_V1(pTRELCOMPA, pTRELDEPAR, pTRELEMPLO, pTRELCONTAStructColl, pEmail, pPassword);
      return recv_REL00_UpdateAccount_V1();
    }

    /// <summary>
    /// Uses the same field layout as the create request under the update message name, so the
    /// server decides create versus update by the name alone.
    /// </summary>
    public void send_REL00_UpdateAccount_V1(TRELCOMPAStruct_V1 pTRELCOMPA, TRELDEPARStruct pTRELDEPAR, TRELEMPLOStruct pTRELEMPLO, TRELCONTAStructColl pTRELCONTAStructColl, string pEmail, string pPassword)
    {
      oprot_.WriteMessageBegin(new TMessage("REL00_UpdateAccount_V1", TMessageType.Call, seqid_));
      REL00_UpdateAccount_V1_args args = new REL00_UpdateAccount_V1_args();
      args.PTRELCOMPA = pTRELCOMPA;
      args.PTRELDEPAR = pTRELDEPAR;
      args.PTRELEMPLO = pTRELEMPLO;
      args.PTRELCONTAStructColl = pTRELCONTAStructColl;
      args.PEmail = pEmail;
      args.PPassword = pPassword;
      args.Write(oprot_);
      oprot_.WriteMessageEnd();
      oprot_.Transport.Flush();
    }

    /// <summary>
    /// Decodes the update reply; like the others, it reads whatever message comes next on iprot_
    /// without matching its name.
    /// </summary>
    public TGLBReturnStruct recv_REL00_UpdateAccount_V1()
    {
      TMessage msg = iprot_.ReadMessageBegin();
      if (msg.Type == TMessageType.Exception) {
        TApplicationException x = TApplicationException.Read(iprot_);
        iprot_.ReadMessageEnd();
        throw x;
      }
      REL00_UpdateAccount_V1_result result = new REL00_UpdateAccount_V1_result();
      result.Read(iprot_);
      iprot_.ReadMessageEnd();
      if (result.__isset.success) {
        return result.Success;
      }
      else if (result.__isset.error) {
        throw result.Error;
      }
      throw new TApplicationException(TApplicationException.ExceptionType.MissingResult, "REL00_UpdateAccount_V1 failed: unknown result");
    }

    /// <summary>
    /// Blocking fetch of a relation info struct by company id; it follows the same
    /// send-then-receive order as every other public operation in this class.
    /// </summary>
    public TRELInfoStruct REL00_GetAccount_V1(long pCompanyId)
    {
      send_REL00_GetAccount_V1(pCompanyId);
      return recv_REL00_GetAccount_V1();
    }
  }
}
