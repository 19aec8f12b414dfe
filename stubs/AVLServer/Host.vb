' STAND-IN host of the ELVONIA AVL web service: serves AVLWebService.asmx of this folder
' through ASP.NET on http://127.0.0.1:8089/ (or the prefix given as its argument), with an
' HttpListener in place of a web server.
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Public Class Host
    Inherits MarshalByRefObject

    Public Shared Sub Main(ByVal Args As String())
        Dim Root As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ".."))
        Dim AppHost As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", Root), Host)
        AppHost.Listen(If(Args.Length > 0, Args(0), "http://127.0.0.1:8089/"))
    End Sub

    ''' <summary>
    ''' Runs in the web application's domain, where the request contexts have to stay.
    ''' </summary>
    Public Sub Listen(ByVal Prefix As String)
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Console.WriteLine("AVL web service stand-in listening on " & Prefix)
        Do
            ' Requests are handled one at a time on this thread, so a slow request holds up the
            ' next one. The loop has no exit.
            HttpRuntime.ProcessRequest(New ListenerWorkerRequest(Listener.GetContext()))
        Loop
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

End Class

''' <summary>
''' Hands one HttpListener request to ASP.NET and its answer back.
''' </summary>
Friend Class ListenerWorkerRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly m_Context As HttpListenerContext

    Public Sub New(ByVal Context As HttpListenerContext)
        MyBase.New(Context.Request.Url.AbsolutePath.TrimStart("/"c), Context.Request.Url.Query.TrimStart("?"c), Nothing)
        m_Context = Context
    End Sub

    Public Overrides Function GetHttpVerbName() As String
        Return m_Context.Request.HttpMethod
    End Function

    Public Overrides Function GetLocalPort() As Integer
        Return m_Context.Request.LocalEndPoint.Port
    End Function

    Public Overrides Function GetServerName() As String
        Return m_Context.Request.Url.Host
    End Function

    Public Overrides Function GetRemoteAddress() As String
        Return m_Context.Request.RemoteEndPoint.Address.ToString()
    End Function

    Public Overrides Function GetKnownRequestHeader(ByVal Index As Integer) As String
        Return m_Context.Request.Headers(GetKnownRequestHeaderName(Index))
    End Function

    Public Overrides Function GetUnknownRequestHeaders() As String()()
        Dim Headers As New List(Of String())
        For Each Name As String In m_Context.Request.Headers.AllKeys
            If GetKnownRequestHeaderIndex(Name) < 0 Then
                Headers.Add(New String() {Name, m_Context.Request.Headers(Name)})
            End If
        Next
        Return Headers.ToArray()
    End Function

    Public Overrides Function ReadEntityBody(ByVal Buffer As Byte(), ByVal Size As Integer) As Integer
        Return m_Context.Request.InputStream.Read(Buffer, 0, Size)
    End Function

    Public Overrides Sub SendStatus(ByVal StatusCode As Integer, ByVal StatusDescription As String)
        m_Context.Response.StatusCode = StatusCode
        m_Context.Response.StatusDescription = StatusDescription
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal Index As Integer, ByVal Value As String)
        Select Case Index
            ' Transfer-Encoding, Connection and Keep-Alive sent by ASP.NET are dropped and left to
            ' HttpListener. Length and type are set through the response's own properties rather
            ' than AddHeader.
            Case HeaderTransferEncoding, HeaderConnection, HeaderKeepAlive
            Case HeaderContentLength
                m_Context.Response.ContentLength64 = Long.Parse(Value)
            Case HeaderContentType
                m_Context.Response.ContentType = Value
            Case Else
                m_Context.Response.AddHeader(GetKnownResponseHeaderName(Index), Value)
        End Select
    End Sub

    Public Overrides Sub SendUnknownResponseHeader(ByVal Name As String, ByVal Value As String)
        m_Context.Response.AddHeader(Name, Value)
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal Data As Byte(), ByVal Length As Integer)
        m_Context.Response.OutputStream.Write(Data, 0, Length)
    End Sub

    Public Overrides Sub FlushResponse(ByVal FinalFlush As Boolean)
        m_Context.Response.OutputStream.Flush()
    End Sub

    Public Overrides Sub EndOfRequest()
        m_Context.Response.Close()
    End Sub

End Class
