// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
// The generated files import Thrift.Collections but use nothing from it; C# only needs the
// namespace to exist.
namespace Thrift.Collections
{
  internal static class NamespaceMarker
  {
  }
}
