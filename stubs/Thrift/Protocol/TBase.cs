// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
namespace Thrift.Protocol
{
  /// <summary>Anything that writes itself as a Thrift struct.</summary>
  public interface TAbstractBase
  {
    void Write(TProtocol oprot);
  }

  /// <summary>A Thrift struct that also reads itself.</summary>
  public interface TBase : TAbstractBase
  {
    void Read(TProtocol iprot);
  }
}
