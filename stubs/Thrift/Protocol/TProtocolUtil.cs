// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
namespace Thrift.Protocol
{
  public static class TProtocolUtil
  {
    /// <summary>Reads and drops one value of the given type, nested values included.</summary>
    public static void Skip(TProtocol prot, TType type)
    {
      prot.IncrementRecursionDepth();
      try
      {
        switch (type)
        {
          case TType.Bool: prot.ReadBool(); break;
          case TType.I16: prot.ReadI16(); break;
          case TType.I32: prot.ReadI32(); break;
          case TType.I64: prot.ReadI64(); break;
          case TType.Double: prot.ReadDouble(); break;
          case TType.String: prot.ReadBinary(); break;
          case TType.Struct:
            prot.ReadStructBegin();
            while (true)
            {
              TField field = prot.ReadFieldBegin();
              if (field.Type == TType.Stop)
                break;
              Skip(prot, field.Type);
              prot.ReadFieldEnd();
            }
            prot.ReadStructEnd();
            break;
          case TType.List:
            TList list = prot.ReadListBegin();
            for (int i = 0; i < list.Count; i++)
              Skip(prot, list.ElementType);
            prot.ReadListEnd();
            break;
          default:
            throw new TProtocolException(TProtocolException.INVALID_DATA, "Cannot skip type " + type);
        }
      }
      finally
      {
        prot.DecrementRecursionDepth();
      }
    }
  }
}
