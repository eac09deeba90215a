Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports NorriNix.TYPES
Imports Thrift.Protocol
Imports Thrift.Transport
Imports Xunit

''' <summary>
''' TRF03_PriceComputerWrap.PriceListsSLA.GetLatestPricelistVersion_V1 against a price-list endpoint
''' on 127.0.0.1: a brand with a price list is added with its version and password, a brand the
''' endpoint has none for (404) is left out.
''' </summary>
Public Class PriceListsSLATests

    <Fact>
    Public Sub GetLatestPricelistVersionAddsTheBrandsTheEndpointHas()
        Dim lTcpListener As New TcpListener(IPAddress.Loopback, 0)
        lTcpListener.Start()
        Dim lPort As Integer = CType(lTcpListener.LocalEndpoint, IPEndPoint).Port
        lTcpListener.Stop()

        Dim lTINVPriceListStruct As New TINVPriceListStruct_V2(New DateTime(2024, 5, 1).ToOADate(), New TGLBReturnStruct With {.ReturnCode = 0}, New TFileCopyStruct()) With {.FlxBrand = "AB", .FlxVersion = "12", .FlxPassword = "secret"}
        Dim lMemoryStream As New MemoryStream()
        lTINVPriceListStruct.Write(New TBinaryProtocol(New TStreamTransport(Nothing, lMemoryStream)))
        Dim lDescriptor As Byte() = lMemoryStream.ToArray()

        Dim lHttpListener As New HttpListener()
        lHttpListener.Prefixes.Add($"http://127.0.0.1:{lPort}/")
        lHttpListener.Start()
        Dim lServer As New Thread(Sub()
                                      Try
                                          While lHttpListener.IsListening
                                              Dim lContext As HttpListenerContext = lHttpListener.GetContext()
                                              If lContext.Request.Url.AbsolutePath = "/prices/pricelists/AB" AndAlso lContext.Request.QueryString("RELUid") = "REL-1" Then
                                                  lContext.Response.OutputStream.Write(lDescriptor, 0, lDescriptor.Length)
                                              Else
                                                  lContext.Response.StatusCode = 404
                                              End If
                                              lContext.Response.Close()
                                          End While
                                      Catch ex As Exception
                                      End Try
                                  End Sub) With {.IsBackground = True}
        lServer.Start()

        Try
            Dim lTINVPricelistEndpoint As New TINVPricelistEndpointType With {.flxEndpoint = $"http://127.0.0.1:{lPort}/prices", .flxBrandCollObs = New ObservableCollection(Of String) From {"AB", "CD"}}
            Dim lTINVPricelistCollObs As New TINVPricelistCollObsType()

            Dim lResult As Int16 = New TRF03_PriceComputerWrap.PriceListsSLA().GetLatestPricelistVersion_V1(lTINVPricelistEndpoint, "REL-1", lTINVPricelistCollObs)

            Assert.Equal(0S, lResult)
            Assert.Single(lTINVPricelistCollObs)
            Assert.Equal("AB", lTINVPricelistCollObs(0).flxBrand)
            Assert.Equal("12", lTINVPricelistCollObs(0).flxVersion)
            Assert.Equal("secret", lTINVPricelistCollObs(0).flxPassWord)
        Finally
            lHttpListener.Close()
        End Try
    End Sub

End Class
