' Stands in for the devices GARBENIX.uno reaches on the network (inverters, meters, switches,
' wallbox, air conditioner, camera): Modbus TCP holding registers and HTTP GET paths, answered
' from a values file (see werte.txt) and every request and write logged.
' Start: mono DeviceSim.exe VALUES LOG MODBUSPORT HTTPPORT [ADDRESS]   (port 0: not served)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

Module DeviceSim
    Private Wertedatei, Logdatei As String
    Private Geladen As Date
    Private ReadOnly Register As New Dictionary(Of Integer, UShort)
    Private ReadOnly Variablen As New Dictionary(Of String, String)
    Private ReadOnly Antworten As New Dictionary(Of String, String)
    Private ReadOnly Setzen As New Dictionary(Of String, String())
    Private ReadOnly Sperre As New Object

    Sub Main(args As String())
        Wertedatei = Path.GetFullPath(args(0))
        Logdatei = Path.GetFullPath(args(1))
        Dim adresse As String = If(args.Length > 4, args(4), "127.0.0.1")
        Aktualisiere()
        If CInt(args(2)) > 0 Then
            Dim tcp As New TcpListener(IPAddress.Parse(adresse), CInt(args(2)))
            tcp.Start()
            Starte(Sub()
                       Do
                           Dim client = tcp.AcceptTcpClient()
                           Starte(Sub() Modbus(client))
                       Loop
                   End Sub)
        End If
        If CInt(args(3)) > 0 Then
            Dim web As New HttpListener
            web.Prefixes.Add("http://" & If(adresse = "0.0.0.0", "*", adresse) & ":" & args(3) & "/")
            web.Start()
            Starte(Sub()
                       Do
                           Dim anfrage = web.GetContext()
                           Starte(Sub() Http(anfrage))
                       Loop
                   End Sub)
        End If
        Log("ready on " & adresse & ", modbus port " & args(2) & ", http port " & args(3))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Starte(arbeit As Action)
        Dim t As New Thread(Sub()
                                Try
                                    arbeit()
                                Catch ex As Exception
                                    Log("error " & ex.Message)
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Log(text As String)
        SyncLock Sperre
            File.AppendAllText(Logdatei, Now.ToString("HH:mm:ss.fff ") & text & Environment.NewLine)
            Console.WriteLine(text)
        End SyncLock
    End Sub

    ' Reads the values file again whenever it changed; that drops earlier writes and set requests.
    Private Sub Aktualisiere()
        SyncLock Sperre
            If File.GetLastWriteTimeUtc(Wertedatei) = Geladen Then Return
            Geladen = File.GetLastWriteTimeUtc(Wertedatei)
            Register.Clear() : Variablen.Clear() : Antworten.Clear() : Setzen.Clear()
            For Each zeile In File.ReadAllLines(Wertedatei)
                Dim t = zeile.Trim.Split(New Char() {" "c}, 3, StringSplitOptions.RemoveEmptyEntries)
                If t.Length < 2 OrElse t(0).StartsWith("#") Then Continue For
                Dim rest As String = If(t.Length > 2, t(2), "")
                Select Case t(0)
                    Case "reg"
                        Dim r = rest.Split(" "c)
                        Dim adr = CInt(t(1)) * 65536 + CInt(r(0)), wert = CLng(r(2))
                        If r(1).EndsWith("32") Then
                            Register(adr) = CUShort((wert >> 16) And &HFFFF)
                            Register(adr + 1) = CUShort(wert And &HFFFF)
                        Else
                            Register(adr) = CUShort(wert And &HFFFF)
                        End If
                    Case "var" : Variablen(t(1)) = rest
                    Case "get" : Antworten(t(1)) = rest
                    Case "set" : Setzen(t(1)) = rest.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                End Select
            Next
        End SyncLock
    End Sub

    Private Sub Modbus(client As TcpClient)
        Using client
            Dim s = client.GetStream()
            Do
                Dim kopf = Lies(s, 7)
                If kopf Is Nothing Then Exit Do
                Dim pdu = Lies(s, kopf(4) * 256 + kopf(5) - 1)
                If pdu Is Nothing Then Exit Do
                Aktualisiere()
                Dim einheit As Integer = kopf(6), reg As Integer = pdu(1) * 256 + pdu(2), n As Integer = pdu(3) * 256 + pdu(4)
                Dim antwort As New List(Of Byte)
                SyncLock Sperre
                    Select Case pdu(0)
                        Case 3
                            Log("modbus unit " & einheit & " read " & reg & " count " & n)
                            ' The Modbus standard has a server refuse a read count outside 1 to
                            ' 125 with exception code 3; this stub checks no count and sends
                            ' exception code 2 only when a register in the range is missing.
                            antwort.AddRange({3, CByte(2 * n)})
                            For a = reg To reg + n - 1
                                Dim w As UShort
                                If Not Register.TryGetValue(einheit * 65536 + a, w) Then antwort = New List(Of Byte) From {&H83, 2} : Exit For
                                antwort.AddRange({CByte(w >> 8), CByte(w And &HFF)})
                            Next
                        Case 6
                            Log("modbus unit " & einheit & " write " & reg & " = " & n)
                            Register(einheit * 65536 + reg) = CUShort(n)
                            antwort.AddRange(pdu.Take(5))
                        Case Else
                            Log("modbus unit " & einheit & " function " & pdu(0))
                            antwort.AddRange({CByte(pdu(0) Or &H80), 1})
                    End Select
                End SyncLock
                Dim rahmen As New List(Of Byte) From {kopf(0), kopf(1), 0, 0, CByte((antwort.Count + 1) >> 8), CByte((antwort.Count + 1) And &HFF), kopf(6)}
                rahmen.AddRange(antwort)
                s.Write(rahmen.ToArray, 0, rahmen.Count)
            Loop
        End Using
    End Sub

    Private Function Lies(s As NetworkStream, n As Integer) As Byte()
        Dim b(n - 1) As Byte, da = 0
        While da < n
            Dim k = s.Read(b, da, n - da)
            If k = 0 Then Return Nothing
            da += k
        End While
        Return b
    End Function

    ' A get answers the body of the path with its query, else of the path alone; $NAME stands for a
    ' variable, @FILE for a file beside the values file. A set stores NAME=VALUE, where $PARAM
    ' takes the request's query parameter.
    Private Sub Http(k As HttpListenerContext)
        Aktualisiere()
        Dim pfad = k.Request.Url.PathAndQuery, nurPfad = k.Request.Url.AbsolutePath
        Dim daten As Byte() = Nothing, bekannt = False
        SyncLock Sperre
            Log("http " & k.Request.HttpMethod & " " & pfad & If(k.Request.HasEntityBody, " " & New StreamReader(k.Request.InputStream).ReadToEnd(), ""))
            Dim zuweisungen As String() = Nothing, body As String = Nothing
            If Setzen.TryGetValue(pfad, zuweisungen) OrElse Setzen.TryGetValue(nurPfad, zuweisungen) Then
                bekannt = True
                For Each z In zuweisungen
                    Dim name = z.Split("="c)(0), wert = z.Substring(name.Length + 1)
                    If wert.StartsWith("$") Then wert = k.Request.QueryString(wert.Substring(1))
                    If wert IsNot Nothing Then Variablen(name) = wert : Log("set " & name & " = " & wert)
                Next
            End If
            If Antworten.TryGetValue(pfad, body) OrElse Antworten.TryGetValue(nurPfad, body) Then
                bekannt = True
                If body.StartsWith("@") Then
                    daten = File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(Wertedatei), body.Substring(1)))
                Else
                    daten = Text.Encoding.UTF8.GetBytes(Regex.Replace(body, "\$(\w+)", Function(m) If(Variablen.ContainsKey(m.Groups(1).Value), Variablen(m.Groups(1).Value), m.Value)))
                End If
            End If
        End SyncLock
        If Not bekannt Then k.Response.StatusCode = 404
        If daten IsNot Nothing Then k.Response.OutputStream.Write(daten, 0, daten.Length)
        k.Response.Close()
    End Sub
End Module
