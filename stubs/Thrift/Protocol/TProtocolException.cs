// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
namespace Thrift.Protocol
{
  public class TProtocolException : TException
  {
    public const int UNKNOWN = 0;
    public const int INVALID_DATA = 1;
    public const int NEGATIVE_SIZE = 2;
    public const int BAD_VERSION = 4;
    public const int DEPTH_LIMIT = 6;

    protected int type_;

    public TProtocolException(int type) : this(type, "Protocol error " + type) { }

    public TProtocolException(int type, string message) : base(message)
    {
      type_ = type;
    }
  }
}
