Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' What the tests of both programs share: raising protected control events, waiting on the message
''' loop, free loopback ports and the device stand-in.
''' </summary>
Public Module Testhilfen
    Public ReadOnly RepoRoot As String = FindeRepo()

    Private Function FindeRepo() As String
        Dim d = Path.GetDirectoryName(GetType(Testhilfen).Assembly.Location)
        Do Until File.Exists(Path.Combine(d, "stubs", "cdrive.sh"))
            d = Path.GetDirectoryName(d)
        Loop
        Return d
    End Function

    ''' <summary>Raises an event through the control's or timer's own protected On... method, as a click or choice would.</summary>
    Public Sub Ausloesen(ziel As Object, methode As String, Optional e As EventArgs = Nothing)
        ziel.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ziel, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Pumps the message loop until the condition holds, at most 10 s.</summary>
    Public Sub WarteBis(bedingung As Func(Of Boolean))
        Dim ende = Now.AddSeconds(10)
        Do Until bedingung() OrElse Now > ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(bedingung())
    End Sub

    ''' <summary>A loopback port where nothing listens.</summary>
    Public Function FreierPort() As Integer
        Dim frei As New TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        FreierPort = CType(frei.LocalEndpoint, IPEndPoint).Port
        frei.Stop()
    End Function
End Module

''' <summary>
''' The device stand-in (stubs/devicesim) on free loopback ports, answering from the given values;
''' Log is what it received.
''' </summary>
Public Class Geraet
    Implements IDisposable

    Public ReadOnly ModbusPort As Integer = FreierPort(), HttpPort As Integer = FreierPort()
    Private ReadOnly Werte As String = Path.GetTempFileName(), Logdatei As String = Path.GetTempFileName()
    Private ReadOnly Prozess As Process

    Public Sub New(inhalt As String)
        File.WriteAllText(Werte, inhalt)
        Dim exe = Path.Combine(RepoRoot, "stubs", "devicesim", "bin", "Debug", "net48", "DeviceSim.exe")
        Prozess = Process.Start(New ProcessStartInfo("mono", String.Join(" ", """" & exe & """", Werte, Logdatei, ModbusPort, HttpPort)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Prozess.BeginOutputReadLine()
        Dim bis = Now.AddSeconds(20)
        Do Until Log.Contains("ready") Or Now > bis
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Public ReadOnly Property Adresse As String
        Get
            Return "127.0.0.1:" & HttpPort
        End Get
    End Property

    Public Function Log() As String
        Return File.ReadAllText(Logdatei)
    End Function

    ''' <summary>The HTTP paths it was asked for, in order.</summary>
    Public Function Anfragen() As String()
        Return Log.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(z) z.Contains(" http GET ")).Select(Function(z) z.Substring(z.IndexOf(" http GET ") + 10)).ToArray
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Prozess.Kill()
        Prozess.WaitForExit()
        File.Delete(Werte)
        File.Delete(Logdatei)
    End Sub
End Class
