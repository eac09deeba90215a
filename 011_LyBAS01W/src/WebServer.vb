Imports System.Net
Imports System.Text
Imports System.Threading

''' <summary>
''' A small HTTP server on one prefix (for example "http://localhost:50123/"), the return address
''' given to a web page. A request for that address is answered with the text the responder returns
''' for it, as UTF-8, and DataReady is raised after the answer has been sent; any other path (such
''' as the browser's /favicon.ico) gets a 404.
''' </summary>
Public Class WebServer

    Private ReadOnly pvHttpListener As New HttpListener()
    Private ReadOnly pvResponder As Func(Of HttpListenerRequest, String)
    Private ReadOnly pvPath As String

    ''' <summary>
    ''' Raised on a pool thread once a request has been answered.
    ''' </summary>
    Public Event DataReady()

    Public Sub New(pResponder As Func(Of HttpListenerRequest, String), pPrefix As String)
        pvResponder = pResponder
        pvHttpListener.Prefixes.Add(pPrefix)
        pvPath = New Uri(pPrefix).AbsolutePath
    End Sub

    ''' <summary>
    ''' Starts listening and returns at once; requests are served on pool threads.
    ''' </summary>
    Public Sub Run()
        pvHttpListener.Start()
        ThreadPool.QueueUserWorkItem(AddressOf Listen)
    End Sub

    Private Sub Listen(pState As Object)
        Dim lHttpListenerContext As HttpListenerContext
        Try
            While pvHttpListener.IsListening
                lHttpListenerContext = pvHttpListener.GetContext()
                ThreadPool.QueueUserWorkItem(AddressOf Answer, lHttpListenerContext)
            End While
        Catch ex As HttpListenerException
            ' The listener was stopped.
        Catch ex As ObjectDisposedException
            ' The listener was closed.
        End Try
    End Sub

    ''' <summary>
    ''' Answers one request with the responder's text. A responder that throws gives a 500, and a
    ''' request for another path or that could not be answered raises no DataReady.
    ''' </summary>
    Private Sub Answer(pState As Object)
        Dim lHttpListenerContext As HttpListenerContext = DirectCast(pState, HttpListenerContext)
        Dim lBuffer As Byte() = Nothing
        Dim lStatusCode As Integer = 500
        Try
            If lHttpListenerContext.Request.Url.AbsolutePath = pvPath Then
                lBuffer = Encoding.UTF8.GetBytes(If(pvResponder(lHttpListenerContext.Request), String.Empty))
            Else
                lStatusCode = 404
            End If
        Catch ex As Exception
            lBuffer = Nothing
        End Try
        Try
            If lBuffer Is Nothing Then
                lHttpListenerContext.Response.StatusCode = lStatusCode
            Else
                lHttpListenerContext.Response.ContentType = "text/html; charset=utf-8"
                lHttpListenerContext.Response.ContentLength64 = lBuffer.Length
                lHttpListenerContext.Response.OutputStream.Write(lBuffer, 0, lBuffer.Length)
            End If
            lHttpListenerContext.Response.Close()
        Catch ex As Exception
            ' The client went away before the answer was sent.
            lBuffer = Nothing
        End Try
        If lBuffer IsNot Nothing Then
            RaiseEvent DataReady()
        End If
    End Sub

End Class
