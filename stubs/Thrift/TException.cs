// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using System;

namespace Thrift
{
  public class TException : Exception
  {
    public TException() { }
    public TException(string message) : base(message) { }
    public TException(string message, Exception inner) : base(message, inner) { }
  }
}
