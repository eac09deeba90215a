/*
 * Exercises the generated Processor and Client without a network. An in-memory transport passes
 * each flushed call straight into Processor.Process and serves the reply back to the client. A
 * RealProxy stands in for the service interface, so only the one operation under test needs a
 * body. One test writes a call by hand under an unknown method name and decodes the processor's
 * error reply. The other sends a reservation through the full client–processor loop.
 */
using System;
using System.IO;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using Thrift;
using Thrift.Protocol;
using Thrift.Transport;
using Xunit;

public class ProcessorTests
{
  /// <summary>
  /// Client side of an in-memory connection: Flush hands the written call to the Processor and
  /// makes its reply the bytes the client reads next.
  /// </summary>
  private sealed class LoopbackTransport : TTransport
  {
    private readonly BTRF03ServiceSL.Processor processor;
    /// <summary>
    /// Holds the bytes the client has written since the last Flush.
    /// </summary>
    private MemoryStream request = new MemoryStream();
    /// <summary>
    /// Holds the last reply. Before the first Flush it is empty, so Read returns 0 and
    /// TTransport.ReadAll throws EndOfFile.
    /// </summary>
    private MemoryStream reply = new MemoryStream();

    public LoopbackTransport(BTRF03ServiceSL.Processor processor)
    {
      this.processor = processor;
    }

    public override bool IsOpen { get { return true; } }
    public override void Open() { }
    public override void Close() { }
    public override int Read(byte[] buf, int off, int len) { return reply.Read(buf, off, len); }
    public override void Write(byte[] buf, int off, int len) { request.Write(buf, off, len); }

    public override void Flush()
    {
      // The processor reads a copy of the request, so resetting request afterwards cannot disturb
      // it.
      var input = new TBinaryProtocol(new TStreamTransport(new MemoryStream(request.ToArray()), null));
      reply = new MemoryStream();
      // The output transport has no input stream. The bool that Process returns is ignored here.
      processor.Process(input, new TBinaryProtocol(new TStreamTransport(null, reply)));
      // Rewinds the reply so the client reads it from its first byte.
      reply.Position = 0;
      // Starts the next call with an empty buffer, so calls never run together.
      request = new MemoryStream();
    }

    protected override void Dispose(bool disposing) { }
  }

  /// <summary>
  /// The service handler of the tests: reserves what it is asked for. Any other operation is not
  /// expected here.
  /// </summary>
  private sealed class Handler : RealProxy
  {
    /// <summary>
    /// GetTransparentProxy then gives an object that can be cast to Iface, and every interface call
    /// on it lands in Invoke.
    /// </summary>
    public Handler() : base(typeof(BTRF03ServiceSL.Iface)) { }

    public override IMessage Invoke(IMessage msg)
    {
      var call = (IMethodCallMessage)msg;
      try
      {
        switch (call.MethodName)
        {
          case "WIU00_PPSetReservedArticle_V0":
            var reserved = new TWMSPPReservedStruct();
            reserved.TGLBReturn = new TGLBReturnStruct { ReturnCode = 0 };
            // Args follow the operation's parameter order. In the reservation test, Args[1] is
            // "{promo-1}", Args[2] is "ART-42" and Args[3] is 3, which must already be a short for
            // the cast.
            reserved.UID = (string)call.Args[1];
            reserved.ArticleName = (string)call.Args[2];
            reserved.ReservedQuantity = (short)call.Args[3];
            // The result goes back with no out arguments (null, count 0).
            return new ReturnMessage(reserved, null, 0, call.LogicalCallContext, call);
          default:
            throw new NotSupportedException(call.MethodName);
        }
      }
      catch (Exception e)
      {
        // Wrapping the exception in a ReturnMessage makes the proxy throw it to the caller, which
        // here is the Processor.
        return new ReturnMessage(e, call);
      }
    }
  }

  private static BTRF03ServiceSL.Client NewClient()
  {
    var processor = new BTRF03ServiceSL.Processor((BTRF03ServiceSL.Iface)new Handler().GetTransparentProxy());
    return new BTRF03ServiceSL.Client(new TBinaryProtocol(new LoopbackTransport(processor)));
  }

  [Fact]
  public void UnknownMethodIsAnsweredWithUnknownMethodException()
  {
    var call = new MemoryStream();
    var oprot = new TBinaryProtocol(new TStreamTransport(null, call));
    // Sequence id 7 under a name the processor does not know.
    oprot.WriteMessageBegin(new TMessage("NoSuchOperation", TMessageType.Call, 7));
    // The body is a well-formed argument struct of an existing operation, so only the method name
    // is wrong.
    var args = new BTRF03ServiceSL.GetWMSRETRSCollOfLanguageCd_args();
    args.PLanguageCd = "NL";
    args.Write(oprot);
    oprot.WriteMessageEnd();
    var reply = new MemoryStream();
    var processor = new BTRF03ServiceSL.Processor((BTRF03ServiceSL.Iface)new Handler().GetTransparentProxy());

    bool keepOpen = processor.Process(new TBinaryProtocol(new TStreamTransport(new MemoryStream(call.ToArray()), null)),
                                      new TBinaryProtocol(new TStreamTransport(null, reply)));

    // The processor still reports true after answering the unknown name.
    Assert.True(keepOpen);
    reply.Position = 0;
    var client = new BTRF03ServiceSL.Client(new TBinaryProtocol(new TStreamTransport(reply, null)));
    // recv_ only reads. Because the reply carries an exception message, it throws
    // TApplicationException instead of returning a result.
    var x = Assert.Throws<TApplicationException>(() => client.recv_GetWMSRETRSCollOfLanguageCd());
    Assert.Equal(TApplicationException.ExceptionType.UnknownMethod, x.Type);
    Assert.Contains("NoSuchOperation", x.Message);
  }

  [Fact]
  public void ReservationRoundTripsThroughClientAndProcessor()
  {
    var client = NewClient();

    // The third and fourth arguments come back unchanged in the reply, which shows the processor
    // passed them through in order.
    TWMSPPReservedStruct reserved = client.WIU00_PPSetReservedArticle_V0("unit-1", "{promo-1}", "ART-42", 3);

    Assert.Equal(0, reserved.TGLBReturn.ReturnCode);
    Assert.Equal("{promo-1}", reserved.UID);
    Assert.Equal("ART-42", reserved.ArticleName);
    Assert.Equal((short)3, reserved.ReservedQuantity);
  }
}
