// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
namespace Thrift.Protocol
{
  /// <summary>Type codes as they stand on the wire.</summary>
  public enum TType : byte
  {
    Stop = 0,
    Bool = 2,
    Double = 4,
    I16 = 6,
    I32 = 8,
    I64 = 10,
    String = 11,
    Struct = 12,
    List = 15
  }

  public enum TMessageType
  {
    Call = 1,
    Reply = 2,
    Exception = 3
  }
}
