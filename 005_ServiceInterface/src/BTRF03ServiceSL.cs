/*
 * Turns method calls into synchronous Thrift remote calls over a pair of protocols. Each public
 * operation first writes a Call message to the output protocol: a header with the method name, an
 * args struct holding the parameters, and a flush of the transport. It then blocks until it has
 * read exactly one reply message from the input protocol. Every reply is decoded the same way. An
 * Exception-type message is read and thrown as a TApplicationException. Otherwise a result struct
 * is read and one of three things happens: its success value is returned, its declared error is
 * thrown, or a MissingResult exception is raised when neither was set. The send_ and recv_ halves
 * are public and share the two protocol fields with no locking, so calls on one client have to run
 * one after another, each send followed by its own receive.
 */
using System;
using System.Collections.Generic;

public partial class BTRF03ServiceSL
{
    public partial class Client : IDisposable, Iface
    {
        /// <summary>
        /// Protocol that replies are read from. Each recv_ method reads one whole message, from
        /// ReadMessageBegin through ReadMessageEnd, so the next reply starts at a message boundary.
        /// </summary>
        protected Thrift.Protocol.TProtocol iprot_;
        /// <summary>
        /// Protocol that requests are written to. Each send_ method writes one complete message and
        /// flushes the transport before it returns.
        /// </summary>
        protected Thrift.Protocol.TProtocol oprot_;
        /// <summary>
        /// Sequence id put into every outgoing message header. The receive methods read the reply
        /// header but look only at its type, so a reply is matched to its call purely by the order
        /// in which replies arrive.
        /// </summary>
        protected int seqid_;

        /// <summary>
        /// Set by the first Dispose(bool) call. Later calls find it true and skip releasing the
        /// protocols.
        /// </summary>
        private bool _IsDisposed;

        /// <summary>
        /// Passes the same protocol object for both directions, so requests and replies go over one
        /// underlying transport.
        /// </summary>
        public Client(Thrift.Protocol.TProtocol prot)
            : this(prot, prot)
        {
        }

        /// <summary>
        /// Stores the protocols as given, with no null check. A null protocol shows up only when a
        /// send_ or recv_ method uses it, while Dispose skips a null protocol.
        /// </summary>
        public Client(Thrift.Protocol.TProtocol iprot, Thrift.Protocol.TProtocol oprot)
        {
            iprot_ = iprot;
            oprot_ = oprot;
        }

        public Thrift.Protocol.TProtocol InputProtocol

        {
            // Returns the object given to the constructor, so a caller using the split send_/recv_
            // methods sees the protocol the client reads from.
            get { return iprot_; }
        }
        public Thrift.Protocol.TProtocol OutputProtocol
        {
            // Returns the object requests are written to. When the single-argument constructor was
            // used, this is the same object as InputProtocol.
            get { return oprot_; }
        }

        public void Dispose()
        {
            // Always passes true, so the protocols are disposed. Repeated calls are harmless
            // because the inner method checks the flag.
            Dispose(true);
        }

        protected virtual void Dispose(bool disposing)
        {
            // Only the first call does any releasing. Any later call falls through to setting the
            // flag again.
            if (!_IsDisposed)
            {
                // When disposing is false, only the flag is set. Other managed objects must not be
                // touched from a finalization path, because they may already be finalized.
                if (disposing)
                {
                    // The two protocols are checked separately, so a client built with a null on
                    // one side still releases the other.
                    if (iprot_ != null)
                    {
                        iprot_.Dispose();
                    }
                    if (oprot_ != null)
                    {
                        oprot_.Dispose();
                    }
                }
            }
            // Set whether or not disposing was true. After this, a second Dispose call on the
            // client leaves the protocols alone.
            _IsDisposed = true;
        }


        /// <summary>
        /// Returns POCO: INV00_GetPricelistEnpointCollByRELUid_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <returns></returns>
        public TINVPricelistEndpointCollStruct INV00_GetPricelistEnpointCollByRELUid_V0(string pRequestSource)
        {
            // Blocking round trip: the request is fully written and flushed before any read
            // starts. The call returns only after one reply message has been consumed. An
            // exception from either half reaches the caller unchanged, and if the send throws, no
            // reply is read.
            send_INV00_GetPricelistEnpointCollByRELUid_V0(pRequestSource);
            return recv_INV00_GetPricelistEnpointCollByRELUid_V0();
        }

        /// <summary>
        /// Send method for: INV00_GetPricelistEnpointCollByRELUid_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_INV00_GetPricelistEnpointCollByRELUid_V0(string pRequestSource)
        {
            // The header carries the method name the server dispatches on, plus the Call type. The
            // name must match the server's name exactly, including its spelling. A name the server
            // does not recognise comes back as an Exception-type reply.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("INV00_GetPricelistEnpointCollByRELUid_V0", Thrift.Protocol.TMessageType.Call, seqid_));
            // A new args struct is built for every call, so no parameter value carries over from
            // an earlier request. Here it holds only the single pRequestSource string.
            var args = new INV00_GetPricelistEnpointCollByRELUid_V0_args();
            args.PRequestSource = pRequestSource;
            args.Write(oprot_);
            // WriteMessageEnd closes the message framing, and the flush hands any buffered bytes
            // to the transport. Without the flush, the request could sit in a local buffer while
            // recv_ waits for a reply that never comes.
            oprot_.WriteMessageEnd();
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: INV00_GetPricelistEnpointCollByRELUid_V0
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: INV00_GetPricelistEnpointCollByRELUid_V0 result</returns>
        public TINVPricelistEndpointCollStruct recv_INV00_GetPricelistEnpointCollByRELUid_V0()
        {
            // Blocks until a reply header arrives. The header's name and sequence id are read but
            // not checked; only its type decides the branch below.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            // An Exception-type message carries a TApplicationException in place of a result
            // struct. The server sends one when it cannot dispatch or complete the call.
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                // Reads the exception's message and type from the reply body. It is not thrown
                // until after the message end has been consumed.
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                // The message end is read before throwing, so the input protocol is left at a
                // boundary and a later call on this client can read its own reply.
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result struct has one success slot and one declared error slot. Read fills
            // whichever the server wrote and records it in the __isset flags.
            var result = new INV00_GetPricelistEnpointCollByRELUid_V0_result();
            // Consumes the whole result struct from the reply body, leaving only the message end,
            // which is read on the next line.
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            // Success is checked before error. If a reply somehow set both flags, the success
            // value would be returned and the error ignored.
            if (result.__isset.success)
            {
                return result.Success;
            }
            // The declared error is thrown as the exception object decoded from the reply, so
            // callers can catch its own type rather than a transport or protocol exception.
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Reached when the reply had neither a success value nor the declared error, for
            // example a result struct with no fields in it. The MissingResult type and the method
            // name in the text separate this case from transport failures.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "INV00_GetPricelistEnpointCollByRELUid_V0 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: GetWiuseBrandCollByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELUid"></param>
        /// <returns></returns>
        public TARTTRANSStructColl GetWiuseBrandCollByRELPointer(string pRequestSource, string pRELUid)
        {
            // Same send-then-receive pairing as the other wrappers. Two strings go out, and a
            // TARTTRANSStructColl comes back only if the server set the success field.
            send_GetWiuseBrandCollByRELPointer(pRequestSource, pRELUid);
            return recv_GetWiuseBrandCollByRELPointer();
        }

        /// <summary>
        /// Send method for: GetWiuseBrandCollByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELUid"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_GetWiuseBrandCollByRELPointer(string pRequestSource, string pRELUid)
        {
            // A fresh header is built for this call, stamped with the current seqid_ like every
            // other request from this client.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseBrandCollByRELPointer", Thrift.Protocol.TMessageType.Call, seqid_));
            // Both strings are assigned before Write because Write serializes the struct exactly
            // as it stands at that moment.
            var args = new GetWiuseBrandCollByRELPointer_args();
            args.PRequestSource = pRequestSource;
            args.PRELUid = pRELUid;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // This flush is what actually sends the request. A transport failure surfaces here as
            // an exception, and the matching recv_ is then never reached from the wrapper.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: GetWiuseBrandCollByRELPointer
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: GetWiuseBrandCollByRELPointer result</returns>
        public TARTTRANSStructColl recv_GetWiuseBrandCollByRELPointer()
        {
            // If the connection closed or the bytes are malformed, this read throws, and the
            // result struct below is never built.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                // An Exception-type reply has no result struct to decode, so
                // TApplicationException.Read decodes the body instead.
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result type is specific to this method, so its success slot is typed as
            // TARTTRANSStructColl.
            var result = new GetWiuseBrandCollByRELPointer_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            // A non-null collection read here is returned as is, even when it holds no items. An
            // empty collection still counts as success.
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // The exception text names this method, so a caller making several calls in sequence
            // can tell which reply lacked a result.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetWiuseBrandCollByRELPointer failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: GetWiuseCategoryIdByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCD"></param>
        /// <param name="pRELPointerId"></param>
        /// <returns></returns>
        public long GetWiuseCategoryIdByRELPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCD, long pRELPointerId)
        {
            // Returns a long. Because a value type cannot be null, whether a result arrived is
            // known only from the isset flag that recv_ checks.
            send_GetWiuseCategoryIdByRELPointer(pRequestSource, pRELPointerTable, pRELPointerCD, pRELPointerId);
            return recv_GetWiuseCategoryIdByRELPointer();
        }

        /// <summary>
        /// Send method for: GetWiuseCategoryIdByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCD"></param>
        /// <param name="pRELPointerId"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_GetWiuseCategoryIdByRELPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCD, long pRELPointerId)
        {
            // The header uses this operation's own name, so the server routes it separately from
            // GetWiuseParamsByRELPointer, which takes the same four parameters.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseCategoryIdByRELPointer", Thrift.Protocol.TMessageType.Call, seqid_));
            // Each of the four parameters is copied onto the args struct under the matching
            // property name. The args type decides how they are laid out on the wire.
            var args = new GetWiuseCategoryIdByRELPointer_args();
            args.PRequestSource = pRequestSource;
            args.PRELPointerTable = pRELPointerTable;
            args.PRELPointerCD = pRELPointerCD;
            args.PRELPointerId = pRELPointerId;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // The request leaves the client only once this flush completes. Up to here a failure
            // cannot have reached the server.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: GetWiuseCategoryIdByRELPointer
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: GetWiuseCategoryIdByRELPointer result</returns>
        public long recv_GetWiuseCategoryIdByRELPointer()
        {
            // Reads the reply header. A call made with no prior send_ on this client would block
            // here waiting for bytes.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result struct for a long return keeps a separate isset flag, because the default
            // value 0 is indistinguishable from a real zero.
            var result = new GetWiuseCategoryIdByRELPointer_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            // This flag separates a real zero from an absent value. A reply with Success 0 and the
            // flag set returns 0, while a reply with neither flag set falls through to the
            // MissingResult exception.
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Thrown after the reply has been fully read, so the protocol is still usable for the
            // next call even though this one failed.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetWiuseCategoryIdByRELPointer failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: REL00_GetWiuseRightsByRELUID_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELUid"></param>
        /// <returns></returns>
        public global::System.Collections.Generic.List<short> REL00_GetWiuseRightsByRELUID_V0(string pRequestSource, string pRELUid)
        {
            // Returns the List<short> the result struct decoded. An empty list is a valid success
            // and is distinct from the MissingResult case.
            send_REL00_GetWiuseRightsByRELUID_V0(pRequestSource, pRELUid);
            return recv_REL00_GetWiuseRightsByRELUID_V0();
        }

        /// <summary>
        /// Send method for: REL00_GetWiuseRightsByRELUID_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELUid"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_REL00_GetWiuseRightsByRELUID_V0(string pRequestSource, string pRELUid)
        {
            // The request message names this operation, and its args struct carries the source
            // string and the RELUid string.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("REL00_GetWiuseRightsByRELUID_V0", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new REL00_GetWiuseRightsByRELUID_V0_args();
            args.PRequestSource = pRequestSource;
            // The second string goes into PRELUid. Swapping it with PRequestSource would send a
            // valid but different request rather than fail.
            args.PRELUid = pRELUid;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes so the server receives the request before this client starts blocking on the
            // reply.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: REL00_GetWiuseRightsByRELUID_V0
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: REL00_GetWiuseRightsByRELUID_V0 result</returns>
        public global::System.Collections.Generic.List<short> recv_REL00_GetWiuseRightsByRELUID_V0()
        {
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                // A server-side failure reply goes to the caller as a TApplicationException rather
                // than as the declared error type.
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result struct is local to this call. The list it decodes is handed to the
            // caller, and the client keeps no reference to it.
            var result = new REL00_GetWiuseRightsByRELUID_V0_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                // The list is returned exactly as decoded, with no copying, sorting or
                // de-duplication of its short values.
                return result.Success;
            }
            if (result.__isset.error)
            {
                // The declared error path takes priority over the MissingResult fallback but comes
                // after success.
                throw result.Error;
            }
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "REL00_GetWiuseRightsByRELUID_V0 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: GetWiuseParamsByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCD"></param>
        /// <param name="pRELPointerId"></param>
        /// <returns></returns>
        public global::System.Collections.Generic.List<short> GetWiuseParamsByRELPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCD, long pRELPointerId)
        {
            // Takes the same four parameters as GetWiuseCategoryIdByRELPointer but has its own
            // method name, args type and result type, and returns a list of shorts instead of one
            // long.
            send_GetWiuseParamsByRELPointer(pRequestSource, pRELPointerTable, pRELPointerCD, pRELPointerId);
            return recv_GetWiuseParamsByRELPointer();
        }

        /// <summary>
        /// Send method for: GetWiuseParamsByRELPointer
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCD"></param>
        /// <param name="pRELPointerId"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_GetWiuseParamsByRELPointer(string pRequestSource, string pRELPointerTable, string pRELPointerCD, long pRELPointerId)
        {
            // The method name in the header is the only thing telling the server which of the two
            // same-shaped pointer operations is meant.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetWiuseParamsByRELPointer", Thrift.Protocol.TMessageType.Call, seqid_));
            // The long pRELPointerId is sent as given. Nothing here rejects zero or negative ids.
            var args = new GetWiuseParamsByRELPointer_args();
            args.PRequestSource = pRequestSource;
            args.PRELPointerTable = pRELPointerTable;
            args.PRELPointerCD = pRELPointerCD;
            args.PRELPointerId = pRELPointerId;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // After the flush, the send half is done. The wrapper then calls recv_ on the same
            // client.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: GetWiuseParamsByRELPointer
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: GetWiuseParamsByRELPointer result</returns>
        public global::System.Collections.Generic.List<short> recv_GetWiuseParamsByRELPointer()
        {
            // One reply header is read per receive. If a reply from a different call were waiting,
            // it would be consumed here.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // This operation's result type holds a List<short> success slot alongside the error
            // slot.
            var result = new GetWiuseParamsByRELPointer_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when the server replied with neither a list nor the declared error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetWiuseParamsByRELPointer failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_GetOrdersByCustomerAndDateTimeRange_V2
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pStartDate"></param>
        /// <param name="pEndDate"></param>
        /// <returns></returns>
        public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndDateTimeRange_V2(string pRequestSource, double pStartDate, double pEndDate)
        {
            // The dates are plain doubles. The client neither converts nor validates them, so
            // their encoding and whether start must come before end are left to the server.
            send_ORD00_GetOrdersByCustomerAndDateTimeRange_V2(pRequestSource, pStartDate, pEndDate);
            return recv_ORD00_GetOrdersByCustomerAndDateTimeRange_V2();
        }

        /// <summary>
        /// Send method for: ORD00_GetOrdersByCustomerAndDateTimeRange_V2
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pStartDate"></param>
        /// <param name="pEndDate"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_GetOrdersByCustomerAndDateTimeRange_V2(string pRequestSource, double pStartDate, double pEndDate)
        {
            // The header names the _V2 operation. Changing this string would route the call to a
            // different server method, or to none.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByCustomerAndDateTimeRange_V2", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_GetOrdersByCustomerAndDateTimeRange_V2_args();
            args.PRequestSource = pRequestSource;
            // Start and end are copied in as given. Passing them swapped produces a different
            // query, not a client-side error.
            args.PStartDate = pStartDate;
            args.PEndDate = pEndDate;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes the three-field request before the reply is awaited.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_GetOrdersByCustomerAndDateTimeRange_V2
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_GetOrdersByCustomerAndDateTimeRange_V2 result</returns>
        public TORDORDERCollStruct recv_ORD00_GetOrdersByCustomerAndDateTimeRange_V2()
        {
            // Blocks until the order collection reply or a server exception arrives.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // Uses this method's own result type, even though the success type TORDORDERCollStruct
            // is shared with other order queries.
            var result = new ORD00_GetOrdersByCustomerAndDateTimeRange_V2_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                // Returns the decoded order collection. A collection with no orders is still a
                // success here.
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Names the _V2 method so failures can be told apart from the other order queries that
            // return the same type.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_GetOrdersByCustomerAndDateTimeRange_V2 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_GetOrdersByTPRPPRPVAStruct
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCd"></param>
        /// <param name="pRELPointerId"></param>
        /// <param name="pTPRPPRPVAStruct"></param>
        /// <returns></returns>
        public TORDORDERCollStruct ORD00_GetOrdersByTPRPPRPVAStruct(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, TPRPPRPVAStruct pTPRPPRPVAStruct)
        {
            // The struct argument is handed to the args object by reference and serialized during
            // Write. The client keeps no copy once the send returns.
            send_ORD00_GetOrdersByTPRPPRPVAStruct(pRequestSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pTPRPPRPVAStruct);
            return recv_ORD00_GetOrdersByTPRPPRPVAStruct();
        }

        /// <summary>
        /// Send method for: ORD00_GetOrdersByTPRPPRPVAStruct
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCd"></param>
        /// <param name="pRELPointerId"></param>
        /// <param name="pTPRPPRPVAStruct"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_GetOrdersByTPRPPRPVAStruct(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, TPRPPRPVAStruct pTPRPPRPVAStruct)
        {
            // The header names this operation, and its args carry a three-part pointer plus a
            // structured filter.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByTPRPPRPVAStruct", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_GetOrdersByTPRPPRPVAStruct_args();
            args.PRequestSource = pRequestSource;
            args.PRELPointerTable = pRELPointerTable;
            args.PRELPointerCd = pRELPointerCd;
            args.PRELPointerId = pRELPointerId;
            // The caller's struct is assigned, not copied, so it is serialized in whatever state
            // it has when Write runs on the next line.
            args.PTPRPPRPVAStruct = pTPRPPRPVAStruct;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // The flush sends the pointer fields and the nested struct together as one request
            // message.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_GetOrdersByTPRPPRPVAStruct
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_GetOrdersByTPRPPRPVAStruct result</returns>
        public TORDORDERCollStruct recv_ORD00_GetOrdersByTPRPPRPVAStruct()
        {
            // If the server rejects the call outright, the reply type here is Exception and the
            // branch below handles it.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result struct shares its success type with the other order-collection queries
            // but is decoded only for this method.
            var result = new ORD00_GetOrdersByTPRPPRPVAStruct_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Reached when the reply had neither orders nor the declared error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_GetOrdersByTPRPPRPVAStruct failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_GetCompleteOrderAndDetailInformation
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pOrderCategoryId"></param>
        /// <param name="pOrderId"></param>
        /// <returns></returns>
        public TORDORDERInfoStructExt ORD00_GetCompleteOrderAndDetailInformation(string pSource, long pOrderCategoryId, long pOrderId)
        {
            // The two ids are passed straight through to the send half. Nothing here checks them
            // for zero or negative values.
            send_ORD00_GetCompleteOrderAndDetailInformation(pSource, pOrderCategoryId, pOrderId);
            return recv_ORD00_GetCompleteOrderAndDetailInformation();
        }

        /// <summary>
        /// Send method for: ORD00_GetCompleteOrderAndDetailInformation
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pOrderCategoryId"></param>
        /// <param name="pOrderId"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_GetCompleteOrderAndDetailInformation(string pSource, long pOrderCategoryId, long pOrderId)
        {
            // The method name here is the one the server dispatches on for the complete
            // order-and-detail lookup.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetCompleteOrderAndDetailInformation", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_GetCompleteOrderAndDetailInformation_args();
            // This operation names its first parameter pSource rather than pRequestSource, so its
            // args property is PSource.
            args.PSource = pSource;
            args.POrderCategoryId = pOrderCategoryId;
            args.POrderId = pOrderId;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Only after this flush can the server see the category id and order id.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_GetCompleteOrderAndDetailInformation
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_GetCompleteOrderAndDetailInformation result</returns>
        public TORDORDERInfoStructExt recv_ORD00_GetCompleteOrderAndDetailInformation()
        {
            // Reads the reply header for the detail lookup, which returns one
            // TORDORDERInfoStructExt rather than a collection.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result struct's success slot holds a single extended order-info struct.
            var result = new ORD00_GetCompleteOrderAndDetailInformation_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                // The decoded struct is returned to the caller, and the result wrapper is
                // discarded.
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when the server sent back neither an order-info struct nor the declared
            // error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_GetCompleteOrderAndDetailInformation failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_GetOrdersByCustomerAndArticleName
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCd"></param>
        /// <param name="pRELPointerId"></param>
        /// <param name="pArticleName"></param>
        /// <returns></returns>
        public TORDORDERCollStruct ORD00_GetOrdersByCustomerAndArticleName(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pArticleName)
        {
            // Sends a three-part pointer and an article name, then blocks for the matching order
            // collection.
            send_ORD00_GetOrdersByCustomerAndArticleName(pRequestSource, pRELPointerTable, pRELPointerCd, pRELPointerId, pArticleName);
            return recv_ORD00_GetOrdersByCustomerAndArticleName();
        }

        /// <summary>
        /// Send method for: ORD00_GetOrdersByCustomerAndArticleName
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pRELPointerTable"></param>
        /// <param name="pRELPointerCd"></param>
        /// <param name="pRELPointerId"></param>
        /// <param name="pArticleName"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_GetOrdersByCustomerAndArticleName(string pRequestSource, string pRELPointerTable, string pRELPointerCd, long pRELPointerId, string pArticleName)
        {
            // The header uses this operation's name, one of the order queries that all return
            // TORDORDERCollStruct.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_GetOrdersByCustomerAndArticleName", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_GetOrdersByCustomerAndArticleName_args();
            args.PRequestSource = pRequestSource;
            args.PRELPointerTable = pRELPointerTable;
            args.PRELPointerCd = pRELPointerCd;
            args.PRELPointerId = pRELPointerId;
            // The article name is sent as the caller gave it. Any trimming or case handling
            // happens on the server, not here.
            args.PArticleName = pArticleName;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Completes the request so the server can start the article-name search.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_GetOrdersByCustomerAndArticleName
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_GetOrdersByCustomerAndArticleName result</returns>
        public TORDORDERCollStruct recv_ORD00_GetOrdersByCustomerAndArticleName()
        {
            // Blocks for the reply to the article-name query.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // This result struct is decoded only for this method, though its success type matches
            // the other order queries.
            var result = new ORD00_GetOrdersByCustomerAndArticleName_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Names this operation so a MissingResult here is not confused with other order-query
            // failures.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_GetOrdersByCustomerAndArticleName failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: INV00_GetPricelistParametersByRELUid_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pBrand"></param>
        /// <returns></returns>
        public TINVCustomerPricelistParamStruct INV00_GetPricelistParametersByRELUid_V0(string pRequestSource, string pBrand)
        {
            // Sends the source and a brand string and returns the decoded pricelist-parameter
            // struct.
            send_INV00_GetPricelistParametersByRELUid_V0(pRequestSource, pBrand);
            return recv_INV00_GetPricelistParametersByRELUid_V0();
        }

        /// <summary>
        /// Send method for: INV00_GetPricelistParametersByRELUid_V0
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pBrand"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_INV00_GetPricelistParametersByRELUid_V0(string pRequestSource, string pBrand)
        {
            // The header carries the _V0 operation name. The request is routed by this string, not
            // by the parameter list.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("INV00_GetPricelistParametersByRELUid_V0", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new INV00_GetPricelistParametersByRELUid_V0_args();
            args.PRequestSource = pRequestSource;
            // The brand string is the only argument besides the source, and it is forwarded
            // unchanged.
            args.PBrand = pBrand;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes the two-string request before waiting for the parameter struct.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: INV00_GetPricelistParametersByRELUid_V0
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: INV00_GetPricelistParametersByRELUid_V0 result</returns>
        public TINVCustomerPricelistParamStruct recv_INV00_GetPricelistParametersByRELUid_V0()
        {
            // Reads the reply header for the pricelist-parameter call.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The success slot of this result type holds a TINVCustomerPricelistParamStruct.
            var result = new INV00_GetPricelistParametersByRELUid_V0_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when neither the parameter struct nor the declared error was present in the
            // reply.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "INV00_GetPricelistParametersByRELUid_V0 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: WMS01_GetStockInformationByArticleName_V2
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pArticleName"></param>
        /// <param name="pArticleCategoryId"></param>
        /// <returns></returns>
        public TWMSStockInformationStruct_V2 WMS01_GetStockInformationByArticleName_V2(string pSource, string pArticleName, long pArticleCategoryId)
        {
            // Sends an article name plus a category id and returns stock information in the V2
            // struct shape.
            send_WMS01_GetStockInformationByArticleName_V2(pSource, pArticleName, pArticleCategoryId);
            return recv_WMS01_GetStockInformationByArticleName_V2();
        }

        /// <summary>
        /// Send method for: WMS01_GetStockInformationByArticleName_V2
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pArticleName"></param>
        /// <param name="pArticleCategoryId"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_WMS01_GetStockInformationByArticleName_V2(string pSource, string pArticleName, long pArticleCategoryId)
        {
            // The header names the _V2 stock lookup, which differs from _V3 by taking a category
            // id.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WMS01_GetStockInformationByArticleName_V2", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new WMS01_GetStockInformationByArticleName_V2_args();
            args.PSource = pSource;
            args.PArticleName = pArticleName;
            // The category id is sent as given. A value of 0 is sent like any other.
            args.PArticleCategoryId = pArticleCategoryId;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Sends the three-field stock request.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: WMS01_GetStockInformationByArticleName_V2
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: WMS01_GetStockInformationByArticleName_V2 result</returns>
        public TWMSStockInformationStruct_V2 recv_WMS01_GetStockInformationByArticleName_V2()
        {
            // Blocks for the stock-information reply or a server exception.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The _V2 result type holds a TWMSStockInformationStruct_V2 success value.
            var result = new WMS01_GetStockInformationByArticleName_V2_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when the _V2 reply held neither stock information nor the declared error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WMS01_GetStockInformationByArticleName_V2 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: WMS01_GetStockInformationByArticleName_V3
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pArticleName"></param>
        /// <returns></returns>
        public TWMSStockInformationStruct_V2 WMS01_GetStockInformationByArticleName_V3(string pSource, string pArticleName)
        {
            // Returns the same struct type as the V2 call but sends no category id. The two are
            // separate server methods with their own names and args types.
            send_WMS01_GetStockInformationByArticleName_V3(pSource, pArticleName);
            return recv_WMS01_GetStockInformationByArticleName_V3();
        }

        /// <summary>
        /// Send method for: WMS01_GetStockInformationByArticleName_V3
        /// </summary>
        /// <param name="pSource"></param>
        /// <param name="pArticleName"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_WMS01_GetStockInformationByArticleName_V3(string pSource, string pArticleName)
        {
            // The _V3 name is what routes this two-argument request. Sending it under the _V2 name
            // would not match that method's args.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("WMS01_GetStockInformationByArticleName_V3", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new WMS01_GetStockInformationByArticleName_V3_args();
            args.PSource = pSource;
            // Only the source and article name are written, so the args for _V3 carry no category
            // field.
            args.PArticleName = pArticleName;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes the two-field request for the _V3 stock lookup.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: WMS01_GetStockInformationByArticleName_V3
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: WMS01_GetStockInformationByArticleName_V3 result</returns>
        public TWMSStockInformationStruct_V2 recv_WMS01_GetStockInformationByArticleName_V3()
        {
            // Reads the _V3 reply header. Only its type is inspected.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The _V3 result type is distinct from the _V2 one, though both succeed with
            // TWMSStockInformationStruct_V2.
            var result = new WMS01_GetStockInformationByArticleName_V3_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Names the _V3 method so its failures are reported separately from _V2.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "WMS01_GetStockInformationByArticleName_V3 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_SendOrder_V4
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pTORDORDERStruct"></param>
        /// <returns></returns>
        public TORD_ExternalOrdersStruct_V4 ORD00_SendOrder_V4(string pRequestSource, TORD_ExternalOrdersStruct_V4 pTORDORDERStruct)
        {
            // The order struct goes out in the request and a struct of the same type comes back.
            // The returned object is the one decoded from the reply, not the argument passed in.
            send_ORD00_SendOrder_V4(pRequestSource, pTORDORDERStruct);
            return recv_ORD00_SendOrder_V4();
        }

        /// <summary>
        /// Send method for: ORD00_SendOrder_V4
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pTORDORDERStruct"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_SendOrder_V4(string pRequestSource, TORD_ExternalOrdersStruct_V4 pTORDORDERStruct)
        {
            // The header names the _V4 send-order operation.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_SendOrder_V4", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_SendOrder_V4_args();
            args.PRequestSource = pRequestSource;
            // The order struct is attached by reference and serialized by Write on the next line.
            // Changes the caller makes to it afterwards do not alter the sent request.
            args.PTORDORDERStruct = pTORDORDERStruct;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // After this flush the order has been handed to the transport. A later failure while
            // reading the reply does not undo the send.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_SendOrder_V4
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_SendOrder_V4 result</returns>
        public TORD_ExternalOrdersStruct_V4 recv_ORD00_SendOrder_V4()
        {
            // If this read throws, the order may still have been received by the server, because
            // the send already completed.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result type for _V4 decodes the returned order struct into its success slot.
            var result = new ORD00_SendOrder_V4_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                // Returns the server's version of the order, which may differ from the one sent.
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when the server answered the order with neither a struct nor the declared
            // error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_SendOrder_V4 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: ORD00_SendOrder_V5
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pTORDORDERStruct"></param>
        /// <returns></returns>
        public TORD_ExternalOrdersStruct_V4 ORD00_SendOrder_V5(string pRequestSource, TORD_ExternalOrdersStruct_V4 pTORDORDERStruct)
        {
            // Differs from ORD00_SendOrder_V4 only in the method name and in its args and result
            // types. The parameter and return types are the same.
            send_ORD00_SendOrder_V5(pRequestSource, pTORDORDERStruct);
            return recv_ORD00_SendOrder_V5();
        }

        /// <summary>
        /// Send method for: ORD00_SendOrder_V5
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pTORDORDERStruct"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_ORD00_SendOrder_V5(string pRequestSource, TORD_ExternalOrdersStruct_V4 pTORDORDERStruct)
        {
            // The _V5 name is the only thing that makes the server treat this as the V5 operation,
            // since the payload type matches V4.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("ORD00_SendOrder_V5", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new ORD00_SendOrder_V5_args();
            args.PRequestSource = pRequestSource;
            // The same TORD_ExternalOrdersStruct_V4 type is sent as in V4, assigned by reference.
            args.PTORDORDERStruct = pTORDORDERStruct;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes the V5 order request, after which the order has left the client.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: ORD00_SendOrder_V5
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: ORD00_SendOrder_V5 result</returns>
        public TORD_ExternalOrdersStruct_V4 recv_ORD00_SendOrder_V5()
        {
            // Reads the V5 reply header. A transport error here leaves the order's server-side
            // outcome unknown to the caller.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The V5 result type decodes a TORD_ExternalOrdersStruct_V4 success value.
            var result = new ORD00_SendOrder_V5_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when the V5 reply carried neither a returned order nor the declared error.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "ORD00_SendOrder_V5 failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: GetDocsByPointerAndPeriod
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pPointerTable"></param>
        /// <param name="pPointerCD"></param>
        /// <param name="pPointerId"></param>
        /// <param name="pBeginDate"></param>
        /// <param name="pEndDate"></param>
        /// <returns></returns>
        public TRELDOCARCollStruct GetDocsByPointerAndPeriod(string pRequestSource, string pPointerTable, string pPointerCD, long pPointerId, double pBeginDate, double pEndDate)
        {
            // Takes six parameters: the request source, a three-part pointer of table, code and
            // id, and a begin/end pair of doubles that is forwarded without conversion.
            send_GetDocsByPointerAndPeriod(pRequestSource, pPointerTable, pPointerCD, pPointerId, pBeginDate, pEndDate);
            return recv_GetDocsByPointerAndPeriod();
        }

        /// <summary>
        /// Send method for: GetDocsByPointerAndPeriod
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pPointerTable"></param>
        /// <param name="pPointerCD"></param>
        /// <param name="pPointerId"></param>
        /// <param name="pBeginDate"></param>
        /// <param name="pEndDate"></param>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        public void send_GetDocsByPointerAndPeriod(string pRequestSource, string pPointerTable, string pPointerCD, long pPointerId, double pBeginDate, double pEndDate)
        {
            // The header names the document query by pointer and period.
            oprot_.WriteMessageBegin(new Thrift.Protocol.TMessage("GetDocsByPointerAndPeriod", Thrift.Protocol.TMessageType.Call, seqid_));
            var args = new GetDocsByPointerAndPeriod_args();
            // All six parameters are copied onto the args struct before Write, which serializes
            // them in one message.
            args.PRequestSource = pRequestSource;
            args.PPointerTable = pPointerTable;
            args.PPointerCD = pPointerCD;
            args.PPointerId = pPointerId;
            args.PBeginDate = pBeginDate;
            // The end date is sent as given. The client does not check that it comes after
            // pBeginDate.
            args.PEndDate = pEndDate;
            args.Write(oprot_);
            oprot_.WriteMessageEnd();
            // Flushes the six-field request before waiting for the document collection.
            oprot_.Transport.Flush();
        }

        /// <summary>
        /// Receive method for: GetDocsByPointerAndPeriod
        /// </summary>
        /// <exception cref="global::Thrift.TApplicationException"></exception>
        /// <exception cref="global::Thrift.Protocol.TProtocolException"></exception>
        /// <returns>POCO: GetDocsByPointerAndPeriod result</returns>
        public TRELDOCARCollStruct recv_GetDocsByPointerAndPeriod()
        {
            // Blocks for the reply carrying the document collection.
            Thrift.Protocol.TMessage msg = iprot_.ReadMessageBegin();
            if (msg.Type == Thrift.Protocol.TMessageType.Exception)
            {
                Thrift.TApplicationException x = Thrift.TApplicationException.Read(iprot_);
                iprot_.ReadMessageEnd();
                throw x;
            }
            // The result type holds a TRELDOCARCollStruct success value and the declared error.
            var result = new GetDocsByPointerAndPeriod_result();
            result.Read(iprot_);
            iprot_.ReadMessageEnd();
            if (result.__isset.success)
            {
                // Returns the decoded collection. An empty collection counts as success, not as a
                // missing result.
                return result.Success;
            }
            if (result.__isset.error)
            {
                throw result.Error;
            }
            // Raised when neither a document collection nor the declared error came back.
            throw new Thrift.TApplicationException(Thrift.TApplicationException.ExceptionType.MissingResult, "GetDocsByPointerAndPeriod failed: unknown result");
        }

        /// <summary>
        /// Returns POCO: GetDocumentByDocGUID
        /// </summary>
        /// <param name="pRequestSource"></param>
        /// <param name="pDocGUID"></param>
        /// <returns></returns>
        public TRELDOCARStructExt GetDocumentByDocGUID(string pRequestSource, string pDocGUID)
        {
            // Writes the request and then blocks reading the reply, in the same order as every
            // other wrapper in this client. The GUID string is passed on here without any format
            // check.
            send_GetDocumentByDocGUID(pRequestSource, pDocGUID);
            return recv_GetDocumentByDocGUID();
        }
    }
}
