// Stand-in for the Apache Thrift C# runtime (synchronous API), written for this project from its callers.
using System;
using System.IO;
using System.Net;

namespace Thrift.Transport
{
  /// <summary>
  /// Client transport over HTTP: what is written is buffered; Flush posts it as one
  /// application/x-thrift request and keeps the reply body for the reads that follow.
  /// </summary>
  public class THttpClient : TTransport
  {
    private readonly Uri uri;
    private MemoryStream outputStream = new MemoryStream();
    private Stream inputStream;

    public THttpClient(Uri u)
    {
      uri = u;
    }

    public override bool IsOpen
    {
      get { return true; }
    }

    public override void Open()
    {
    }

    public override void Close()
    {
      if (inputStream != null)
      {
        inputStream.Close();
        inputStream = null;
      }
      if (outputStream != null)
      {
        outputStream.Close();
        outputStream = null;
      }
    }

    public override int Read(byte[] buf, int off, int len)
    {
      if (inputStream == null)
        throw new TTransportException(TTransportException.ExceptionType.NotOpen, "No request has been sent");
      return inputStream.Read(buf, off, len);
    }

    public override void Write(byte[] buf, int off, int len)
    {
      if (outputStream == null)
        throw new TTransportException(TTransportException.ExceptionType.NotOpen, "Transport is closed");
      outputStream.Write(buf, off, len);
    }

    public override void Flush()
    {
      if (outputStream == null)
        throw new TTransportException(TTransportException.ExceptionType.NotOpen, "Transport is closed");
      byte[] data = outputStream.ToArray();
      outputStream = new MemoryStream();
      try
      {
        // In this stub each request goes out with the platform's default timeouts and no extra
        // headers. The Thrift THttpClient instead applies its configurable connect and read
        // timeouts and its custom headers.
        HttpWebRequest request = (HttpWebRequest)WebRequest.Create(uri);
        request.Method = "POST";
        request.ContentType = "application/x-thrift";
        request.Accept = "application/x-thrift";
        request.ContentLength = data.Length;
        using (Stream body = request.GetRequestStream())
          body.Write(data, 0, data.Length);
        MemoryStream reply = new MemoryStream();
        using (HttpWebResponse response = (HttpWebResponse)request.GetResponse())
        using (Stream responseStream = response.GetResponseStream())
          responseStream.CopyTo(reply);
        reply.Position = 0;
        inputStream = reply;
      }
      catch (IOException iox)
      {
        throw new TTransportException(TTransportException.ExceptionType.Unknown, iox.ToString());
      }
      catch (WebException wx)
      {
        throw new TTransportException(TTransportException.ExceptionType.Unknown, "Couldn't connect to server: " + wx);
      }
    }

    protected override void Dispose(bool disposing)
    {
      if (disposing)
        Close();
    }
  }
}
