Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml.Linq
Imports NorriNix.TYPES
Imports Thrift.Protocol
Imports Thrift.Transport
Imports Xunit

''' <summary>
''' TRF03_PriceComputerWrap.PriceListsSLA against servers on 127.0.0.1: a price-list endpoint, and the
''' back-end stand-in as download server serving its release folder.
''' </summary>
Public Class PriceListsSLATests

    ''' <summary>
    ''' Serves pBody at pPath (other paths: 404) on a free port of 127.0.0.1; returns the listener and
    ''' sets pPort.
    ''' </summary>
    Private Shared Function ServeOne(pPath As String, pBody As Byte(), ByRef pPort As Integer) As HttpListener
        ' FreePort picks the port for this listener. The prefix ends in a slash, as HttpListener
        ' requires.
        pPort = BackEnd.BackEndServer.FreePort()
        Dim lHttpListener As New HttpListener()
        lHttpListener.Prefixes.Add($"http://127.0.0.1:{pPort}/")
        lHttpListener.Start()
        ' Requests are served one at a time on a background thread, so it cannot keep the test
        ' process alive.
        Dim lServer As New Thread(Sub()
                                      Try
                                          While lHttpListener.IsListening
                                              ' GetContext blocks until a request arrives. Once
                                              ' the listener is closed it throws, and the empty
                                              ' Catch lets the thread end.
                                              Dim lContext As HttpListenerContext = lHttpListener.GetContext()
                                              ' Only the exact path gets the body. Any other, such
                                              ' as another brand's price list, gets 404.
                                              If lContext.Request.Url.AbsolutePath = pPath Then
                                                  lContext.Response.OutputStream.Write(pBody, 0, pBody.Length)
                                              Else
                                                  lContext.Response.StatusCode = 404
                                              End If
                                              ' Closing the response sends it, including the
                                              ' status code when no body was written.
                                              lContext.Response.Close()
                                          End While
                                      Catch ex As Exception
                                      End Try
                                  End Sub) With {.IsBackground = True}
        lServer.Start()
        Return lHttpListener
    End Function

    Private Shared Function ToBytes(pTBase As TBase) As Byte()
        Dim lMemoryStream As New MemoryStream()
        ' Writes the struct with Thrift's binary protocol into the memory stream, giving the bytes
        ' the endpoint returns as its body. The transport has no input stream because only writing
        ' is needed.
        pTBase.Write(New TBinaryProtocol(New TStreamTransport(Nothing, lMemoryStream)))
        Return lMemoryStream.ToArray()
    End Function

    ''' <summary>
    ''' The download server names the release folder of the customer; its version file offers 9.1,
    ''' above the running 9.0.
    ''' </summary>
    <Fact>
    Public Sub CheckForNewVersionReadsTheReleaseFolderTheServerNames()
        Dim lData As XElement = XElement.Parse("<BackEnd><Company Id=""1001"" RELUid=""REL-1"" Name=""Garage"" /><Release Version=""9.1.0.0"" File=""setup.exe"" /></BackEnd>")
        Dim lBackEndServer As New BackEnd.BackEndServer(BackEnd.BackEndServer.FreePort(), lData)
        lBackEndServer.Start()
        Try
            Dim lMinimumAllowed As Version = Nothing
            Dim lDownloadFolder As String = Nothing
            Dim lNewVersionAvailable As Boolean

            Dim lResult As Int16 = New TRF03_PriceComputerWrap.PriceListsSLA(lBackEndServer.Uri.ToString()).CheckForNewVersion("REL-1", New Version(9, 0, 0, 0), lMinimumAllowed, lDownloadFolder, lNewVersionAvailable)

            Assert.Equal(0S, lResult)
            Assert.True(lNewVersionAvailable)
            Assert.Equal(New Version(9, 1, 0, 0), lMinimumAllowed)
            ' The folder is the server's base URI, then downloads, then the company Id found by
            ' the relation UID.
            Assert.Equal($"{lBackEndServer.Uri}downloads/1001/", lDownloadFolder)
        Finally
            ' Dispose runs in Finally, so the server is disposed even when an assertion fails.
            lBackEndServer.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A brand with a price list is added with its version and password; a brand the endpoint has
    ''' none for (404) is left out.
    ''' </summary>
    <Fact>
    Public Sub GetLatestPricelistVersionAddsTheBrandsTheEndpointHas()
        Dim lPort As Integer
        ' The served struct carries version 12 and password secret for brand AB, with a return
        ' code of 0 in its return struct.
        Dim lTINVPriceListStruct As New TINVPriceListStruct_V2(New DateTime(2024, 5, 1).ToOADate(), New TGLBReturnStruct With {.ReturnCode = 0}, New TFileCopyStruct()) With {.FlxBrand = "AB", .FlxVersion = "12", .FlxPassword = "secret"}
        ' Only brand AB's path is served, so the request for CD gets 404.
        Dim lHttpListener As HttpListener = ServeOne("/prices/pricelists/AB", ToBytes(lTINVPriceListStruct), lPort)
        Try
            Dim lTINVPricelistEndpoint As New TINVPricelistEndpointType With {.flxEndpoint = $"http://127.0.0.1:{lPort}/prices", .flxBrandCollObs = New ObservableCollection(Of String) From {"AB", "CD"}}
            Dim lTINVPricelistCollObs As New TINVPricelistCollObsType()

            Dim lResult As Int16 = New TRF03_PriceComputerWrap.PriceListsSLA().GetLatestPricelistVersion_V1(lTINVPricelistEndpoint, "REL-1", lTINVPricelistCollObs)

            Assert.Equal(0S, lResult)
            ' The 404 for CD still leaves the result at 0 and adds no entry, so only AB is in the
            ' collection.
            Assert.Single(lTINVPricelistCollObs)
            Assert.Equal("12", lTINVPricelistCollObs(0).flxVersion)
            ' The struct's FlxPassword arrives as the entry's flxPassWord.
            Assert.Equal("secret", lTINVPricelistCollObs(0).flxPassWord)
        Finally
            lHttpListener.Close()
        End Try
    End Sub

End Class
