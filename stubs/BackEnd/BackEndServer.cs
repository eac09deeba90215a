// Stand-in for the back-end server that BTRF03ServiceSL.Client talks to (the maker's server is not in
// the project): an HTTP listener on 127.0.0.1 that hands each posted request body to
// BTRF03ServiceSL.Processor over the Thrift binary protocol and writes the reply back as
// application/x-thrift, and answers a GET with the file at that address (BackEndFiles.cs); and an
// FTP server (FubarDev.FtpServer) on a free port of 127.0.0.1 that takes the order images.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Xml.Linq;
using FubarDev.FtpServer;
using FubarDev.FtpServer.AccountManagement.Anonymous;
using FubarDev.FtpServer.FileSystem.DotNet;
using Microsoft.Extensions.DependencyInjection;
using Thrift.Protocol;
using Thrift.Transport;

namespace BackEnd
{
  /// <summary>
  /// Serves BTRF03ServiceSL calls posted to http://127.0.0.1:port/ and the files below it, one at a
  /// time, through a Processor over a BackEndHandler; order images go by FTP into OrderImagesFolder.
  /// </summary>
  public sealed class BackEndServer : IDisposable
  {
    private readonly HttpListener listener = new HttpListener();
    private readonly BackEndHandler handler;
    private readonly BTRF03ServiceSL.Processor processor;
    private readonly int port, ftpPort = FreePort();
    private ServiceProvider ftp;
    private Thread thread;

    /// <summary>The stand-in on port with the data; its FTP server takes a free port.</summary>
    public BackEndServer(int port, XElement data)
    {
      this.port = port;
      OrderImagesFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BackEnd-" + port + "-orderimages")).FullName;
      handler = new BackEndHandler(data, Uri, FtpUri, OrderImagesFolder);
      processor = new BTRF03ServiceSL.Processor(handler);
      listener.Prefixes.Add(Uri.ToString());
    }

    public Uri Uri
    {
      get { return new Uri("http://127.0.0.1:" + port + "/"); }
    }

    public Uri FtpUri
    {
      get { return new Uri("ftp://127.0.0.1:" + ftpPort + "/"); }
    }

    /// <summary>The folder the FTP server keeps the uploaded order images in, one folder per company id.</summary>
    public string OrderImagesFolder { get; }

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
      BackEndServer server = new BackEndServer(FreePort(), BackEndHandler.LoadData(dataPath));
      server.Start();
      return server;
    }

    public void Start()
    {
      var services = new ServiceCollection();
      services.Configure<DotNetFileSystemOptions>(o => o.RootPath = OrderImagesFolder);
      services.Configure<FtpServerOptions>(o => { o.ServerAddress = "127.0.0.1"; o.Port = ftpPort; });
      // FtpWebRequest logs in as anonymous with a password that is no e-mail address.
      services.AddSingleton<IAnonymousPasswordValidator, NoValidation>();
      services.AddFtpServer(b => b.UseDotNetFileSystem().EnableAnonymousAuthentication());
      ftp = services.BuildServiceProvider();
      ftp.GetRequiredService<IFtpServerHost>().StartAsync(CancellationToken.None).Wait();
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
        if (context.Request.HttpMethod != "POST")
        {
          byte[] file = handler.FileAt(context.Request.Url.AbsolutePath, context.Request.QueryString["RELUid"]);
          if (file == null)
            response.StatusCode = 404;
          else
            response.OutputStream.Write(file, 0, file.Length);
          return;
        }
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
      if (ftp != null)
      {
        ftp.GetRequiredService<IFtpServerHost>().StopAsync(CancellationToken.None).Wait();
        ftp.Dispose();
      }
    }

    /// <summary>BackEnd.exe [port [data file]]: serves until the process is ended.</summary>
    public static void Main(string[] args)
    {
      int port = args.Length > 0 ? int.Parse(args[0]) : 9090;
      string dataPath = args.Length > 1 ? args[1] : null;
      BackEndServer server = new BackEndServer(port, BackEndHandler.LoadData(dataPath));
      server.Start();
      Console.WriteLine("BackEnd stand-in serving BTRF03ServiceSL and its files at " + server.Uri + ", order images by FTP at " + server.FtpUri
        + " into " + server.OrderImagesFolder + " (Ctrl+C ends it)");
      Thread.Sleep(Timeout.Infinite);
    }
  }
}
