// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using Thrift.Protocol;

namespace Thrift
{
  /// <summary>Reads one call from iprot and writes its reply to oprot.</summary>
  public interface TProcessor
  {
    bool Process(TProtocol iprot, TProtocol oprot);
  }
}
