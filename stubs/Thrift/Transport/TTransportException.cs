// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
namespace Thrift.Transport
{
  public class TTransportException : TException
  {
    public enum ExceptionType
    {
      Unknown,
      NotOpen,
      EndOfFile
    }

    protected ExceptionType type;

    public TTransportException(ExceptionType type, string message) : base(message)
    {
      this.type = type;
    }

    public ExceptionType Type
    {
      get { return type; }
    }
  }
}
