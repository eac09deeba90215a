// Stand-in for the back-end server that BTRF03ServiceSL.Client talks to (the maker's server is not in
// the project): an HTTP listener on 127.0.0.1 that hands each request body to BTRF03ServiceSL.Processor
// over the Thrift binary protocol and writes the reply back as application/x-thrift.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Thrift.Protocol;
using Thrift.Transport;

namespace BackEnd
{
  /// <summary>
  /// Serves BTRF03ServiceSL calls posted to http://127.0.0.1:port/, one at a time, through a
  /// Processor over a BackEndHandler.
  /// </summary>
  public sealed class BackEndServer : IDisposable
  {
    private readonly HttpListener listener = new HttpListener();
    private readonly BTRF03ServiceSL.Processor processor;
    private readonly int port;
    private Thread thread;

    public BackEndServer(int port, BackEndHandler handler)
    {
      this.port = port;
      processor = new BTRF03ServiceSL.Processor(handler);
      listener.Prefixes.Add(Uri.ToString());
    }

    public Uri Uri
    {
      get { return new Uri("http://127.0.0.1:" + port + "/"); }
    }

    /// <summary>A port on 127.0.0.1 that no one listens on at the moment of asking.</summary>
    public static int FreePort()
    {
      TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
      probe.Start();
      int port = ((IPEndPoint)probe.LocalEndpoint).Port;
      probe.Stop();
      return port;
    }

    /// <summary>Starts the stand-in with the data file at dataPath (null: the built-in one) on a free port.</summary>
    public static BackEndServer StartOnFreePort(string dataPath = null)
    {
      BackEndServer server = new BackEndServer(FreePort(), new BackEndHandler(BackEndHandler.LoadData(dataPath)));
      server.Start();
      return server;
    }

    public void Start()
    {
      listener.Start();
      thread = new Thread(Serve) { IsBackground = true, Name = "BackEnd " + port };
      thread.Start();
    }

    private void Serve()
    {
      while (listener.IsListening)
      {
        HttpListenerContext context;
        try
        {
          context = listener.GetContext();
        }
        catch (Exception)
        {
          return;
        }
        Answer(context);
      }
    }

    private void Answer(HttpListenerContext context)
    {
      HttpListenerResponse response = context.Response;
      try
      {
        MemoryStream input = new MemoryStream();
        context.Request.InputStream.CopyTo(input);
        input.Position = 0;
        MemoryStream output = new MemoryStream();
        TBinaryProtocol protocol = new TBinaryProtocol(new TStreamTransport(input, output));
        processor.Process(protocol, protocol);
        response.ContentType = "application/x-thrift";
        response.ContentLength64 = output.Length;
        output.WriteTo(response.OutputStream);
      }
      catch (Exception ex)
      {
        // A call the Processor could not answer (a fault other than EvoException): no Thrift reply.
        Console.Error.WriteLine("BackEnd: " + ex.Message);
        response.StatusCode = 500;
      }
      finally
      {
        response.Close();
      }
    }

    public void Dispose()
    {
      if (listener.IsListening)
        listener.Stop();
      listener.Close();
      if (thread != null)
        thread.Join(2000);
    }

    /// <summary>BackEnd.exe [port [data file]]: serves until the process is ended.</summary>
    public static void Main(string[] args)
    {
      int port = args.Length > 0 ? int.Parse(args[0]) : 9090;
      string dataPath = args.Length > 1 ? args[1] : null;
      BackEndServer server = new BackEndServer(port, new BackEndHandler(BackEndHandler.LoadData(dataPath)));
      server.Start();
      Console.WriteLine("BackEnd stand-in serving BTRF03ServiceSL at " + server.Uri + " (Ctrl+C ends it)");
      Thread.Sleep(Timeout.Infinite);
    }
  }
}
