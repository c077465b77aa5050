Imports System.Net

''' <summary>
''' Passes the program's calls on to the stand-in service, and answers with an error those that
''' Refuse picks (by the SOAP action and the count of such calls so far), as a failing network or
''' service would.
''' </summary>
Public Class Relay
    Implements IDisposable

    Public Const Url As String = "http://localhost:8097/ChubCay.asmx"
    Public Refuse As Func(Of String, Integer, Boolean) = Function(action, count) False
    Private ReadOnly listener As New HttpListener
    Private ReadOnly counts As New Dictionary(Of String, Integer)

    Public Sub New()
        listener.Prefixes.Add("http://localhost:8097/")
        listener.Start()
        listener.BeginGetContext(AddressOf relayCall, Nothing)
    End Sub

    Private Sub relayCall(ByVal result As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = listener.EndGetContext(result)
        Catch ex As ObjectDisposedException
            Return
        End Try
        listener.BeginGetContext(AddressOf relayCall, Nothing)
        Dim action As String = ctx.Request.Headers("SOAPAction")
        counts(action) = If(counts.ContainsKey(action), counts(action), 0) + 1
        If Refuse(action, counts(action)) Then
            ctx.Response.StatusCode = 503
            ctx.Response.Close()
            Return
        End If
        Dim forward As HttpWebRequest = CType(WebRequest.Create("http://localhost:8087/ChubCay.asmx"), HttpWebRequest)
        forward.Method = "POST"
        forward.ContentType = ctx.Request.ContentType
        forward.Headers("SOAPAction") = action
        Using body As Stream = forward.GetRequestStream()
            ctx.Request.InputStream.CopyTo(body)
        End Using
        Using answer As WebResponse = forward.GetResponse()
            ctx.Response.ContentType = answer.ContentType
            answer.GetResponseStream().CopyTo(ctx.Response.OutputStream)
        End Using
        ctx.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
