// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using System;
using Thrift.Transport;

namespace Thrift.Protocol
{
  /// <summary>Reads and writes Thrift values on a transport.</summary>
  public abstract class TProtocol : IDisposable
  {
    private const int RecursionLimit = 64;

    protected TTransport trans;
    private int recursionDepth;
    private bool disposed;

    protected TProtocol(TTransport trans)
    {
      this.trans = trans;
    }

    public TTransport Transport
    {
      get { return trans; }
    }

    /// <summary>Called on entering each nested struct; stops runaway nesting in bad input.</summary>
    public void IncrementRecursionDepth()
    {
      if (recursionDepth >= RecursionLimit)
        throw new TProtocolException(TProtocolException.DEPTH_LIMIT, "Depth limit exceeded");
      ++recursionDepth;
    }

    public void DecrementRecursionDepth()
    {
      --recursionDepth;
    }

    /// <summary>Disposes the transport; a second call does nothing.</summary>
    public void Dispose()
    {
      if (disposed)
        return;
      disposed = true;
      if (trans != null)
        trans.Dispose();
    }

    /// <summary>
    /// No map, set or i8 members exist here, so structs with such fields cannot be written or read,
    /// unlike with Apache Thrift's TProtocol.
    /// </summary>
    public abstract void WriteMessageBegin(TMessage message);
    public abstract void WriteMessageEnd();
    public abstract void WriteStructBegin(TStruct struc);
    public abstract void WriteStructEnd();
    public abstract void WriteFieldBegin(TField field);
    public abstract void WriteFieldEnd();
    public abstract void WriteFieldStop();
    public abstract void WriteListBegin(TList list);
    public abstract void WriteListEnd();
    public abstract void WriteBool(bool b);
    public abstract void WriteI16(short i16);
    public abstract void WriteI32(int i32);
    public abstract void WriteI64(long i64);
    public abstract void WriteDouble(double d);
    public abstract void WriteString(string s);
    public abstract void WriteBinary(byte[] b);

    public abstract TMessage ReadMessageBegin();
    public abstract void ReadMessageEnd();
    public abstract TStruct ReadStructBegin();
    public abstract void ReadStructEnd();
    public abstract TField ReadFieldBegin();
    public abstract void ReadFieldEnd();
    public abstract TList ReadListBegin();
    public abstract void ReadListEnd();
    public abstract bool ReadBool();
    public abstract short ReadI16();
    public abstract int ReadI32();
    public abstract long ReadI64();
    public abstract double ReadDouble();
    public abstract string ReadString();
    public abstract byte[] ReadBinary();
  }
}
