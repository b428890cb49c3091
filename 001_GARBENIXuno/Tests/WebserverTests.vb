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
        ' The server counts as up once /CMD answers "-". A refused connection while it starts
        ' counts as not ready.
        WarteBis(Function()
                     Try
                         Return Hole("/CMD") = "-"
                     Catch
                         Return False
                     End Try
                 End Function)
        ' These values must appear in the /all JSON and on the pages read next.
        Inverter_DCPower = 4.25 : Battery_SOC = 55 : Inverter_Grid = -1.5 : Inverter_Hauslast = 2.5
        Dim json = Hole("/all")
        Assert.Contains("""BatterySOC"":55", Hole("/settings"))
        Dim seite = Hole("/")
        Assert.Contains("From Grid", seite)
        ' No #NAME# placeholder may be left unreplaced in the start page.
        Assert.DoesNotMatch("#[A-Z]+#", seite)
        ' An instance with Datenquelle 3 reads /all like this.
        Inverter_DCPower = 0 : Battery_SOC = 0 : Inverter_Grid = 0 : Inverter_Hauslast = 0
        GARBENIXMiniDatenAuswerten(json)
        Assert.Equal({4.25, 55, -1.5, 2.5}, {Inverter_DCPower, Battery_SOC, Inverter_Grid, Inverter_Hauslast})
    End Sub

    <Fact>
    Public Sub AppLinkPostsLiveValuesAndStopsWallboxOnGOEOFF()
        ' The wallbox answers /api/set, and the app page answers GOEOFF.
        Using g As New Geraet("get /api/set {}
get /app.php GOEOFF")
            UnoMy.Settings.GOE_IP = g.Adresse
            UnoMy.Settings.APPPassword = "geheim12345"
            APP_URL = "http://" & g.Adresse & "/app.php"
            Inverter_DCPower = 3.75
            BGW_BOPVAPP.RunWorkerAsync()
            WarteBis(Function() Not BGW_BOPVAPP.IsBusy)
            ' The posted data is URL-encoded: %22 is a quote and %3A is a colon, so it carries
            ' "Inverter_InputPower":3.75.
            Assert.Contains("password=geheim12345", g.Log)
            Assert.Contains("Inverter_InputPower%22%3A3.75", g.Log)
            Assert.True(UnoMy.Settings.APPActive)
            ' GOEOFF sets the manual override to 1 and sends frc=1 to the wallbox.
            Assert.Equal(1, UnoMy.Settings.GOE_MANUAL_SWITCH_OVERRIDE)
            Assert.Contains("/api/set?frc=1", g.Anfragen)
        End Using
    End Sub

    <Fact>
    Public Sub UnreachableAppServerIsCounted()
        UnoMy.Settings.APPPassword = "geheim12345"
        ' Nothing listens on loopback port 9, so the post fails, the error count rises by exactly
        ' one and the warning text is set.
        APP_URL = "http://127.0.0.1:9/app.php"
        Dim fehler = BOPVAPPERRORS
        BGW_BOPVAPP.RunWorkerAsync()
        WarteBis(Function() Not BGW_BOPVAPP.IsBusy)
        Assert.Equal(fehler + 1, BOPVAPPERRORS)
        Assert.Equal("GARBENIX.app - Something is maybe wrong.", WebserverMessage)
    End Sub
End Class
