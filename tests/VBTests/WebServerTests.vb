Imports System.Net
Imports System.Threading
Imports Xunit

''' <summary>
''' LyBAS01W.WebServer, as PBLMainExt.15 starts it for the Informex callback: a request on the
''' local prefix gets the responder's text, and DataReady follows the answer.
''' </summary>
Public Class WebServerTests

    <Fact>
    Public Sub AnswersWithResponderTextAndRaisesDataReady()
        Dim lPort As Integer = BackEnd.BackEndServer.FreePort()

        Dim lDataReady As New ManualResetEventSlim(False)
        Dim lWebServer As New LyBAS01W.WebServer(Function(pRequest As HttpListenerRequest) "answer to " & pRequest.Url.AbsolutePath, $"http://127.0.0.1:{lPort}/")
        AddHandler lWebServer.DataReady, Sub() lDataReady.Set()
        lWebServer.Run()

        Dim lText As String
        Using lWebClient As New WebClient()
            lText = lWebClient.DownloadString($"http://127.0.0.1:{lPort}/done")
        End Using

        Assert.Equal("answer to /done", lText)
        Assert.True(lDataReady.Wait(5000))
    End Sub

End Class
