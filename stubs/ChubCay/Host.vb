' Stand-in for the ChubCay web service: this small host serves ChubCay.asmx on localhost through
' ASP.NET's own runtime, with an HttpListener in place of a web server.
' Usage: mono bin/ChubCayHost.exe [port]   (8087 by default)
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Module Program
    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8087")
        Dim site As String = Path.GetDirectoryName(Path.GetDirectoryName(GetType(Host).Assembly.Location))
        Dim h As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", site), Host)
        h.Serve("http://localhost:" & port & "/")
    End Sub
End Module

''' <summary>
''' Lives in the site's application domain and hands each request to ASP.NET.
''' </summary>
Public Class Host
    Inherits MarshalByRefObject

    Public Sub Serve(ByVal prefix As String)
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("ChubCay stand-in listening on " & prefix)
        Do
            HttpRuntime.ProcessRequest(New ListenerWorkerRequest(listener.GetContext()))
        Loop
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function
End Class

''' <summary>
''' One HTTP request, read from and answered through the HttpListener's context.
''' </summary>
Public Class ListenerWorkerRequest
    Inherits SimpleWorkerRequest

    Private ctx As HttpListenerContext
    Private body As New MemoryStream

    Public Sub New(ByVal ctx As HttpListenerContext)
        MyBase.New(ctx.Request.Url.AbsolutePath.TrimStart("/"c), ctx.Request.Url.Query.TrimStart("?"c), TextWriter.Null)
        Me.ctx = ctx
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return ctx.Request.HttpMethod
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
        Return ctx.Request.Headers(GetKnownRequestHeaderName(index))
    End Function

    Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
        Return ctx.Request.Headers(name)
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Return ctx.Request.Headers.AllKeys.Where(Function(k) GetKnownRequestHeaderIndex(k) < 0).Select(Function(k) New String() {k, ctx.Request.Headers(k)}).ToArray()
    End Function

    Public Overrides Function ReadEntityBody(ByVal buffer As Byte(), ByVal size As Integer) As Integer
        Return ctx.Request.InputStream.Read(buffer, 0, size)
    End Function

    Public Overrides Function ReadEntityBody(ByVal buffer As Byte(), ByVal offset As Integer, ByVal size As Integer) As Integer
        Return ctx.Request.InputStream.Read(buffer, offset, size)
    End Function

    ''' <summary>
    ''' statusDescription is dropped and only the code reaches HttpListener, which then sends its
    ''' own default reason phrase for that code instead of the description ASP.NET passes.
    ''' </summary>
    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        ctx.Response.StatusCode = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
        If name = "Content-Type" Then
            ctx.Response.ContentType = value
        ElseIf name <> "Content-Length" AndAlso name <> "Transfer-Encoding" Then
            ctx.Response.Headers(name) = value
        End If
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As Byte(), ByVal length As Integer)
        body.Write(data, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        ctx.Response.ContentLength64 = body.Length
        body.WriteTo(ctx.Response.OutputStream)
        ctx.Response.Close()
    End Sub
End Class
