Imports System.Net
Imports System.Threading
Imports Xunit

''' <summary>
''' LyBAS01W.WebServer, as PBLMainExt starts it for the Informex callback: a request for the
''' return address gets the responder's text and DataReady follows the answer; another path gets a
''' 404 and raises nothing.
''' </summary>
Public Class WebServerTests

    <Fact>
    Public Sub AnswersTheReturnAddressOnceAndOtherPathsWith404()
        Dim lPort As Integer = BackEnd.BackEndServer.FreePort()

        Dim lDataReadyCount As Integer = 0
        Dim lDataReady As New ManualResetEventSlim(False)
        Dim lWebServer As New LyBAS01W.WebServer(Function(pRequest As HttpListenerRequest) "answer to " & pRequest.Url.PathAndQuery, $"http://127.0.0.1:{lPort}/")
        AddHandler lWebServer.DataReady, Sub()
                                             Interlocked.Increment(lDataReadyCount)
                                             lDataReady.Set()
                                         End Sub
        lWebServer.Run()

        Dim lText As String
        Dim lException As WebException
        Using lWebClient As New WebClient()
            lException = Assert.Throws(Of WebException)(Sub() lWebClient.DownloadString($"http://127.0.0.1:{lPort}/favicon.ico"))
            lText = lWebClient.DownloadString($"http://127.0.0.1:{lPort}/?done=1")
        End Using

        Assert.Equal(HttpStatusCode.NotFound, DirectCast(lException.Response, HttpWebResponse).StatusCode)
        Assert.Equal("answer to /?done=1", lText)
        Assert.True(lDataReady.Wait(5000))
        Thread.Sleep(200)
        Assert.Equal(1, lDataReadyCount)
    End Sub

End Class
