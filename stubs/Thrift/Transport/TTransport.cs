// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using System;

namespace Thrift.Transport
{
  /// <summary>A byte channel the protocols read from and write to.</summary>
  public abstract class TTransport : IDisposable
  {
    public abstract bool IsOpen { get; }
    public abstract void Open();
    public abstract void Close();
    public abstract int Read(byte[] buf, int off, int len);
    public abstract void Write(byte[] buf, int off, int len);

    public virtual void Flush()
    {
    }

    /// <summary>Reads exactly len bytes, or throws when the input ends first.</summary>
    public int ReadAll(byte[] buf, int off, int len)
    {
      int got = 0;
      while (got < len)
      {
        int ret = Read(buf, off + got, len - got);
        if (ret <= 0)
          throw new TTransportException(TTransportException.ExceptionType.EndOfFile,
            "Cannot read, remote side has closed");
        got += ret;
      }
      return got;
    }

    public void Dispose()
    {
      Dispose(true);
    }

    protected abstract void Dispose(bool disposing);
  }
}
