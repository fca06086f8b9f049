' Base of the plain HTTP stand-ins (not real services): an HttpListener on loopback prefixes that
' hands each request to Handle; an exception in Handle becomes a 500 with its message as the body.
Imports System.IO
Imports System.Net
Imports System.Text

Public MustInherit Class HttpStandIn
    Private ReadOnly mListener As New HttpListener

    Protected MustOverride Sub Handle(ByVal pCtx As HttpListenerContext)

    Public Sub Start(ByVal ParamArray pPrefixes() As String)
        For Each p As String In pPrefixes
            mListener.Prefixes.Add(p)
        Next
        mListener.Start()
        mListener.BeginGetContext(AddressOf OnContext, Nothing)
    End Sub

    Public Sub [Stop]()
        mListener.Close()
    End Sub

    Private Sub OnContext(ByVal pAr As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = mListener.EndGetContext(pAr)
        Catch ex As Exception
            Return ' listener closed
        End Try
        mListener.BeginGetContext(AddressOf OnContext, Nothing)
        Try
            Handle(ctx)
        Catch ex As Exception
            Reply(ctx, 500, "text/plain", ex.Message)
        End Try
    End Sub

    Protected Shared Function ReadBody(ByVal pCtx As HttpListenerContext) As String
        Using r As New StreamReader(pCtx.Request.InputStream, Encoding.UTF8)
            Return r.ReadToEnd()
        End Using
    End Function

    Protected Shared Sub Reply(ByVal pCtx As HttpListenerContext, ByVal pStatus As Integer, ByVal pContentType As String, ByVal pBody As String)
        Dim data As Byte() = New UTF8Encoding(False).GetBytes(If(pBody, ""))
        pCtx.Response.StatusCode = pStatus
        If data.Length > 0 Then pCtx.Response.ContentType = pContentType & "; charset=utf-8"
        pCtx.Response.ContentLength64 = data.Length
        pCtx.Response.OutputStream.Write(data, 0, data.Length)
        pCtx.Response.Close()
    End Sub
End Class
