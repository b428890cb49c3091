Imports System.Net

''' <summary>
''' A small HTTP server on 127.0.0.1 for tests: answers each path (with query) from Antworten, or
''' 404, and keeps every request line it received in Anfragen.
''' </summary>
Public Class LoopbackHttp
    Implements IDisposable

    Public ReadOnly Antworten As New Dictionary(Of String, String)
    Public ReadOnly Anfragen As New List(Of String)
    Public ReadOnly Port As Integer
    Private ReadOnly Server As New HttpListener

    Public Sub New()
        Dim frei As New Sockets.TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        Port = CType(frei.LocalEndpoint, IPEndPoint).Port
        frei.Stop()
        Server.Prefixes.Add("http://127.0.0.1:" & Port & "/")
        Server.Start()
        Server.BeginGetContext(AddressOf Beantworte, Nothing)
    End Sub

    ''' <summary>Address as the program takes it: 127.0.0.1:port.</summary>
    Public ReadOnly Property Adresse As String
        Get
            Return "127.0.0.1:" & Port
        End Get
    End Property

    Private Sub Beantworte(ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = Server.EndGetContext(ar)
            Server.BeginGetContext(AddressOf Beantworte, Nothing)
        Catch
            Exit Sub
        End Try
        Dim pfad = ctx.Request.Url.PathAndQuery
        SyncLock Anfragen
            Anfragen.Add(pfad)
        End SyncLock
        Dim body As String = Nothing
        If Not Antworten.TryGetValue(pfad, body) Then ctx.Response.StatusCode = 404 : body = ""
        Dim daten = Text.Encoding.UTF8.GetBytes(body)
        ctx.Response.OutputStream.Write(daten, 0, daten.Length)
        ctx.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Close()
    End Sub
End Class
