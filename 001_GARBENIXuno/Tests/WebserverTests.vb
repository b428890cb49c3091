Imports System.Net
Imports System.Threading
Imports UnoMy = GARBENIX.uno.My

Public Class WebserverTests

    Public Sub New()
        CDrive.Neu()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        HardwareID = GetHDDSerialNumber()
    End Sub

    ''' <summary>Off the test thread: the download would wait for that thread's message loop.</summary>
    Private Shared Function Hole(pfad As String) As String
        Return Task.Run(Function() New WebClient().DownloadString("http://127.0.0.1" & pfad)).Result
    End Function

    <Fact>
    Public Sub WebServerGivesLiveValuesThatAnotherInstanceReads()
        ' Started off the test thread: xunit would wait for the endless worker at the end of the test.
        If Not BGW_Webserver.IsBusy Then Task.Run(Sub() BGW_Webserver.RunWorkerAsync()).Wait()
        StatusTests.WarteBis(Function()
                                 Try
                                     Return Hole("/CMD") = "-"
                                 Catch
                                     Return False
                                 End Try
                             End Function)
        Inverter_DCPower = 4.25 : Battery_SOC = 55 : Inverter_Grid = -1.5 : Inverter_Hauslast = 2.5
        Dim json = Hole("/all")
        Assert.Contains("""BatterySOC"":55", Hole("/settings"))
        Dim seite = Hole("/")
        Assert.Contains("From Grid", seite)
        Assert.DoesNotMatch("#[A-Z]+#", seite)
        ' An instance with Datenquelle 3 reads /all like this.
        Inverter_DCPower = 0 : Battery_SOC = 0 : Inverter_Grid = 0 : Inverter_Hauslast = 0
        GARBENIXMiniDatenAuswerten(json)
        Assert.Equal({4.25, 55, -1.5, 2.5}, {Inverter_DCPower, Battery_SOC, Inverter_Grid, Inverter_Hauslast})
    End Sub

    <Fact>
    Public Sub AppLinkPostsLiveValuesAndStopsWallboxOnGOEOFF()
        Dim frei As New Sockets.TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        Dim adresse = "http://127.0.0.1:" & CType(frei.LocalEndpoint, IPEndPoint).Port & "/"
        frei.Stop()
        Using goe As New LoopbackHttp, app As New HttpListener
            goe.Antworten("/api/set?frc=1") = "{}"
            UnoMy.Settings.GOE_IP = goe.Adresse
            UnoMy.Settings.APPPassword = "geheim12345"
            app.Prefixes.Add(adresse)
            APP_URL = adresse & "app.php"
            app.Start()
            Inverter_DCPower = 3.75
            BGW_BOPVAPP.RunWorkerAsync()
            Dim warten = app.BeginGetContext(Nothing, Nothing)
            Assert.True(warten.AsyncWaitHandle.WaitOne(10000))
            Dim anfrage = app.EndGetContext(warten)
            Dim inhalt = New IO.StreamReader(anfrage.Request.InputStream).ReadToEnd()
            Dim antwort = Text.Encoding.UTF8.GetBytes("GOEOFF" & vbCrLf)
            anfrage.Response.OutputStream.Write(antwort, 0, antwort.Length)
            anfrage.Response.Close()
            StatusTests.WarteBis(Function() Not BGW_BOPVAPP.IsBusy)
            Assert.Contains("password=geheim12345", inhalt)
            Assert.Contains("Inverter_InputPower%22%3A3.75", inhalt)
            Assert.True(UnoMy.Settings.APPActive)
            Assert.Equal(1, UnoMy.Settings.GOE_MANUAL_SWITCH_OVERRIDE)
            Assert.Contains("/api/set?frc=1", goe.Anfragen)
        End Using
    End Sub

    <Fact>
    Public Sub UnreachableAppServerIsCounted()
        UnoMy.Settings.APPPassword = "geheim12345"
        APP_URL = "http://127.0.0.1:9/app.php"
        Dim fehler = BOPVAPPERRORS
        BGW_BOPVAPP.RunWorkerAsync()
        StatusTests.WarteBis(Function() Not BGW_BOPVAPP.IsBusy)
        Assert.Equal(fehler + 1, BOPVAPPERRORS)
        Assert.Equal("GARBENIX.app - Something is maybe wrong.", WebserverMessage)
    End Sub
End Class
