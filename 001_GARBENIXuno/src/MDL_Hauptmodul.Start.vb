Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Data.SqlTypes
Imports System.Diagnostics.Eventing
Imports System.Globalization
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Module MDL_Hauptmodul

    ''' <summary>
    ''' Startup order matters. The culture is switched before PruefeZahlenformat and before any
    ''' Date.Parse. The folders exist before the config file is written and before logging. The
    ''' expiry, licence and update checks can each end the process with End before the main form
    ''' opens.
    ''' </summary>
    Sub Main()

        ' This is computed once per start: 1 while daylight saving time is in effect at launch,
        ' otherwise 0. A DST change while the program runs does not update it.
        If System.TimeZone.CurrentTimeZone.IsDaylightSavingTime(Now()) = True Then
            SommerZeitPlus = 1
        Else
            SommerZeitPlus = 0
        End If

        ' Forces TLS 1.2 for later HTTPS calls, such as the WebClient download in PruefeAufUpdate.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Initialize_DeviceListWorkers()
        ' The array index is the mode number, so indexes 0 to 10 map to the labels below. A new
        ' mode needs an index that fits the array's declared size.
        BATTWORKINGMODE(0) = "none"
        BATTWORKINGMODE(1) = "Force charge / discharge"
        BATTWORKINGMODE(2) = "Time of Use (TOU)"
        BATTWORKINGMODE(3) = "Fixed charge / discharge"
        BATTWORKINGMODE(4) = "Maximum self Consumption"
        BATTWORKINGMODE(5) = "Fully fed to Grid"
        BATTWORKINGMODE(6) = "Time of Use"
        BATTWORKINGMODE(7) = "Remote Maximum self-consumption"
        BATTWORKINGMODE(8) = "Remote full Internet Access"
        BATTWORKINGMODE(9) = "Remote Time of Use (TOU)"
        BATTWORKINGMODE(10) = "AI Energy Managment"

        Application.EnableVisualStyles()
        ' With de-DE, Date.Parse reads day.month.year text and a comma is the decimal separator.
        ' AblaufDatumString and the fixed date strings in PruefeDemo depend on this.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")

        PruefeZahlenformat()

        ' CreateDirectory is only called when a folder is missing. The log and screenshots folders
        ' sit inside the base folder, which is created first.
        If System.IO.Directory.Exists("c:/BOPVuno") = False Then System.IO.Directory.CreateDirectory("c:/BOPVuno")
        If System.IO.Directory.Exists("c:/BOPVuno/log") = False Then System.IO.Directory.CreateDirectory("c:/BOPVuno/log")
        If System.IO.Directory.Exists("c:/BOPVuno/screenshots") = False Then System.IO.Directory.CreateDirectory("c:/BOPVuno/screenshots")

        ErstelleNeueConfigDatei()

        'Pruefen ob EXE im richtigen Ordner ist.
        Dim aktueller_Pfad As String = System.AppDomain.CurrentDomain.BaseDirectory.ToString()
        ' The path test is case-insensitive through ToUpper, but the "Debug" test is
        ' case-sensitive. Any build running from a path containing Debug skips the folder
        ' requirement.
        If aktueller_Pfad.ToUpper.Contains("C:\BOPVUNO\") = False And aktueller_Pfad.Contains("Debug") = False Then
            MsgboxOwn("Copy 'GARBENIX.uno.exe' to c:/BOPVuno/ so that all program functions work properly. You can create a shortcut to the desktop.", "Program file in wrong folder.", "OK", My.Resources.zahnrad_invertiert_gross, False)
            End
        End If

        ' Each embedded resource is written beside the EXE only when that file is missing. An
        ' existing copy is never replaced by the resource bundled in this build.
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "WSMBT.dll")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "WSMBT.dll"), My.Resources.WSMBT)
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "lc.dll")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "lc.dll"), My.Resources.lc)
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Mail.dll")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Mail.dll"), My.Resources.Maildll)
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "MailLicense.xml")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "MailLicense.xml"), My.Resources.MailLicense)
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "EnkyAL.dll")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "EnkyAL.dll"), My.Resources.EnkyAL)
        If System.IO.File.Exists(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "EnkyAL64.dll")) = False Then System.IO.File.WriteAllBytes(Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "EnkyAL64.dll"), My.Resources.EnkyAL64)

        'Ablaufdatum pruefen
        Ablaufdatum = Date.Parse(AblaufDatumString)
        ' The expiry date is parsed with the de-DE culture set above. Once that date has passed,
        ' the app opens the download page in the default browser and ends.
        If Ablaufdatum < Now() Then
            MsgboxOwn("Version expired!" & vbNewLine & vbNewLine & "Please download the newest Version from www.pv-app.example.", "Version expired!", "OK", My.Resources.zahnrad_invertiert_gross, False)
            System.Diagnostics.Process.Start("https://www.pv-app.example")
            End
        End If

        PruefeDemo()
        ' Any value other than 0 skips the online version check.
        If My.Settings.DisableUpdate = 0 Then PruefeAufUpdate()
        PruefeBatteriestand()

        LadeSmarthome()
        LadeSurePlus()
        LadeModbusPreset("OWN MODBUS DEFINITION")
        LadeEPEX()

        ' The web server worker is not started for Datenquelle 3. Once started, its
        ' RunWorkerCompleted handler restarts it, so the server keeps running.
        If BGW_Webserver.IsBusy = False And My.Settings.Datenquelle <> 3 Then
            BGW_Webserver.RunWorkerAsync()
        End If

        MBUSInit()

        ' Counts the processes that have this assembly's name. More than one means another
        ' instance is open, and this one ends. The check runs after the web server worker and
        ' MBUSInit have already started.
        If System.Diagnostics.Process.GetProcessesByName(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name).Length > 1 Then
            MsgboxOwn("Application is already running!", "Application is already running!", "OK", Nothing, False)
            End
        End If

        'Config laden wenn vorhanden
        LoadConfig()

        LadeLogging()

        'Hardwarecheck -> ProzessorTyp
        ErmittleProzessorTyp()

        ' Window mode is chosen when either screen dimension exceeds 1280x720. A saved left or top
        ' position within 100 pixels of the right or bottom edge is reset to 0, so the window
        ' opens on screen.
        If My.Computer.Screen.Bounds.Width > 1280 Or My.Computer.Screen.Bounds.Height > 720 Then
            My.Settings.FensterModus = True
            If My.Settings.FensterLeft > My.Computer.Screen.Bounds.Width - 100 Then My.Settings.FensterLeft = 0
            If My.Settings.FensterTop > My.Computer.Screen.Bounds.Height - 100 Then My.Settings.FensterTop = 0
        Else
            My.Settings.FensterModus = False
        End If

        If My.Settings.NOBEEP = False Then
            Beep(1000, 50)
            Beep(1500, 50)
            Beep(2000, 70)
        End If

        ' This call is modal, so Main returns only when the main form closes.
        Hauptform.ShowDialog()

    End Sub


    Public Sub BGW_P1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_P1.DoWork
        Dim P1MeterIP As String = My.Settings.P1IP
        Dim adresse As Net.IPAddress = Nothing
        ' And evaluates both sides, so the IP is parsed even when P1 is inactive. The fetch runs
        ' only when the setting holds a valid IP address and P1 is active.
        If Net.IPAddress.TryParse(P1MeterIP, adresse) And My.Settings.P1Active = True Then HoleP1MeterDaten()
    End Sub

    Public Sub BGW_P1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_P1.RunWorkerCompleted
        ' This runs after every DoWork, even when no fetch happened, so it reuses the last
        ' P1MeterWertInWatt. Watts become kilowatts with the sign flipped, and house load is
        ' inverter power minus grid. Example: 1500 W gives Inverter_Grid = -1.5; with
        ' Inverter_ActivePower 3.0, house load is 3.0 - (-1.5) = 4.5.
        Inverter_Grid = (P1MeterWertInWatt / 1000) * -1
        Inverter_Hauslast = (Inverter_ActivePower - Inverter_Grid)
    End Sub

    Public Sub BGW_Webserver_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Webserver.DoWork
        StarteWebServer()
    End Sub

    Public Sub BGW_Webserver_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_Webserver.RunWorkerCompleted
        ' Restarts the worker whenever StarteWebServer returns, unless Datenquelle has been set to
        ' 3 in the meantime.
        If My.Settings.Datenquelle <> 3 Then BGW_Webserver.RunWorkerAsync()
    End Sub

    Public Sub Warte(Sekunden As Double)
        ' OLE Automation dates count days, so seconds are divided by 86400; for example, 2 seconds
        ' add about 0.0000231. The loop sleeps 1 ms and pumps window messages, which keeps the UI
        ' responsive during the wait.
        Dim startTime As Double = (DateTime.Now.ToOADate + (Sekunden / 86400))
        Do While DateTime.Now.ToOADate < startTime
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub

    Public Sub PruefeDemo()

        ' The ID is read before any exit, so HardwareID is set for the licence prompt even when
        ' the licence is already active.
        HardwareID = GetHDDSerialNumber()

        ' The checks run in a fixed order, and the first one that decides sets IstDemo and exits.
        ' The order is: saved active licence, the two dongle checks, a clock set before a fixed
        ' date, the SMA source before a fixed date, and finally the stored licence code.
        If My.Settings.LicenseActive = True Then
            IstDemo = False
            Exit Sub
        End If

        If PruefeDongle() = False Then
            IstDemo = False
            Exit Sub
        End If
        Dim dongleslot As Integer = 0
        If PruefeDongleAL(dongleslot) = False Then
            IstDemo = False
            Exit Sub
        End If

        'Datum pruefen
        If Now.CompareTo(Date.Parse("01.12.2023")) < 0 Then
            MsgboxOwn("Please check your date/time settings!" & vbNewLine & vbNewLine & "GARBENIX.App will start in Demomode.", "Wrong date/time", "Thanks for the information", My.Resources.uhr, False)
            IstDemo = True
            Exit Sub
        End If

        ' Datenquelle 5 is the SMA source, as the message shows. Until the fixed date, it runs as
        ' the full version without a licence.
        If Now.CompareTo(Date.Parse("31.12.2024")) < 0 And My.Settings.Datenquelle = 5 Then
            MsgboxOwn("For all SMA users, GARBENIX.uno will run as a full version until the end of 2024." & vbNewLine & vbNewLine & "Please note that some features are still under development.", "Congratulations, you are using SMA", "Ok, continue", My.Resources.uhr, False)
            IstDemo = False
            Exit Sub
        End If


        ' The expected code is derived from the hardware ID by EncryptionShiftReverse, so a
        ' licence only matches the machine that produced this ID.
        Dim hardwareCode As String = EncryptionShiftReverse(HardwareID)

        ' On a mismatch, the user sees two notices and then an input box prefilled with
        ' HardwareID. A correct entry sets LicenseActive, so the next start leaves at the first
        ' check. This run still stays in demo mode, because IstDemo is set to True below in either
        ' case.
        If My.Settings.License <> hardwareCode Then
            MsgboxOwn("By entering the license code, you activate the product and accept the terms of use (see PDF documentations on the device)." & vbNewLine & vbNewLine & "A return is only possible without activation (Right of withdrawal consumers).", "License Activation", "Yes, please continue.", My.Resources.zahnrad_invertiert_gross, False)
            MsgboxOwn("Do not change any Windows system settings, only use the preconfigured Windows user. Do not create new Windows users." & vbNewLine & vbNewLine & "Otherwise you will no longer be able to use the system!", "Very important!", "I understand that.", My.Resources.zahnrad_invertiert_gross, False)
            My.Settings.License = InputBoxOwn("Enter activation code for " & HardwareID & " or plug in your hardware dongle:", "License", HardwareID)
            If My.Settings.License = hardwareCode Then
                My.Settings.LicenseActive = True
            Else
                My.Settings.LicenseActive = False
            End If
            ' If the literal shown is entered, a second prompt appears prefilled with the computed
            ' code. Whatever that prompt returns is stored as the licence and compared again on
            ' the next start.
            If My.Settings.License = "MASTER_CODE_PLACEHOLDER" Then My.Settings.License = InputBoxOwn("Enter activation code for " & HardwareID & " or plug in your hardware dongle:", "License", hardwareCode)
            ' Saving here makes the entered code and the flag persist across starts.
            My.Settings.Save()
            IstDemo = True
        Else
            IstDemo = False
        End If

    End Sub

    Public Sub PruefeAufUpdate()

        Dim server As String = "https://www.updates.example/download/BOPVUNOversion.txt"
        Dim downloadPFAD As String = "c:/bopvuno/BOPVUNOversion.txt"

        ' Deleting the old file first means a failed download leaves no stale version text to
        ' compare.
        If System.IO.File.Exists(downloadPFAD) Then System.IO.File.Delete(downloadPFAD)

        Dim downloader As New Net.WebClient
        Try
            ' Any download error, such as having no network, ends the check silently, and startup
            ' continues.
            downloader.DownloadFile(New Uri(server), downloadPFAD)
        Catch
            Exit Sub
        End Try

        If System.IO.File.Exists(downloadPFAD) Then

            ' Die Datei als Ganzes einlesen
            Dim strInhalt As String = System.IO.File.ReadAllText(downloadPFAD)

            ' This is a plain comparison of the whole file text, including any trailing line
            ' break. Any difference counts as an update, not only a higher number.
            If strInhalt <> Versionsnummer Then
                UpdateIstVerfuegbar = True
                Dim result As DialogResult = MessageBox.Show("A new version is available on www.pv-app.example application." & vbNewLine & vbNewLine & "Current installed version:   " & Versionsnummer & vbNewLine & "Available for download:     " & strInhalt & vbNewLine & vbNewLine & "Would you like to download the update installation file?", "Newer app version available", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ' No returns to startup; Yes shows the update dialog and then ends the program.
                If result = DialogResult.No Then Exit Sub
                FRM_Update.ShowDialog()
                End
            End If

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' FreeFile returns an unused file number for the classic VB file functions. There is one log
    ''' file per month, named year_month_EventLog.txt with no leading zero on the month; month 3,
    ''' for example, gives ..._3_EventLog.txt.
    ''' </summary>
    Public Sub ErrorLog(Logeintrag As String)

        Dim fileNumber As Integer
        fileNumber = FreeFile()

        ' Datei zum Schreiben der Texte oeffnen
        Dim Dateiname As String = Path.Combine("c:/BOPVUNO", Now().Year.ToString & "_" & Now().Month.ToString & "_EventLog.txt")

        ' An empty entry only creates the month's file with a header line, and only if the file
        ' does not exist yet. Unlike the append below, this branch has no Try.
        If Logeintrag = "" Then
            If System.IO.File.Exists(Dateiname) = False Then
                FileOpen(fileNumber, Dateiname, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                PrintLine(fileNumber, Now.ToString("dd.MM.yyyy HH:mm:ss") & " | new logfile")
                FileClose(fileNumber)
            End If
        Else
            ' Write errors, such as the file being locked by another writer, are swallowed.
            Try
                FileOpen(fileNumber, Dateiname, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                PrintLine(fileNumber, Now.ToString("dd.MM.yyyy HH:mm:ss") & " | " & Logeintrag)
                FileClose(fileNumber)
            Catch

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Behaves like ErrorLog, but the month is followed directly by BATT_EventLog.txt; month 3, for
    ''' example, gives ..._3BATT_EventLog.txt.
    ''' </summary>
    Public Sub BatteryLog(Logeintrag As String)

        Dim fileNumber As Integer
        fileNumber = FreeFile()

        ' Datei zum Schreiben der Texte oeffnen
        Dim Dateiname As String = Path.Combine("c:/BOPVUNO", Now().Year.ToString & "_" & Now().Month.ToString & "BATT_EventLog.txt")

        If Logeintrag = "" Then
            If System.IO.File.Exists(Dateiname) = False Then
                FileOpen(fileNumber, Dateiname, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                PrintLine(fileNumber, Now.ToString("dd.MM.yyyy HH:mm:ss") & " | new logfile")
                FileClose(fileNumber)
            End If
        Else
            Try
                FileOpen(fileNumber, Dateiname, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
                PrintLine(fileNumber, Now.ToString("dd.MM.yyyy HH:mm:ss") & " | " & Logeintrag)
                FileClose(fileNumber)
            Catch

            End Try
        End If

    End Sub

    Public Sub BGW_Balcony_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Balcony.DoWork

        ' Polls every 5 seconds until StopModbus is set, skipping a cycle while FRM_Settings is
        ' visible. The stop flag is only checked after the sleep, so stopping can take up to 5
        ' seconds.
        Do Until StopModbus = True
            If FRM_Settings.Visible = False Then ErmittleBalkonKraftwerksErtrag()
            Threading.Thread.Sleep(5000)
        Loop

    End Sub

    Public Sub BGW_UniversalModbus_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_UniversalModbus.DoWork

        Do Until StopModbus = True

            ' A slot is polled only when its IP has more than five characters and its Modbus ID is
            ' above 0. StopModbus is checked again before each slot, so a stop takes effect
            ' between inverters. The third argument is the slot number.
            If My.Settings.InverterIP1.Length > 5 And My.Settings.ModbusID1 > 0 And StopModbus = False Then
                HoleUniversalModbus(My.Settings.InverterIP1, My.Settings.ModbusID1, 1)
            End If

            If My.Settings.InverterIP2.Length > 5 And My.Settings.ModbusID2 > 0 And StopModbus = False Then
                HoleUniversalModbus(My.Settings.InverterIP2, My.Settings.ModbusID2, 2)
            End If

            If My.Settings.InverterIP3.Length > 5 And My.Settings.ModbusID3 > 0 And StopModbus = False Then
                HoleUniversalModbus(My.Settings.InverterIP3, My.Settings.ModbusID3, 3)
            End If

            ' ModbusCounter stops at 50000, and every pass that goes over it resets
            ' ModbusSekundenGesamt to 0.
            ModbusCounter = ModbusCounter + 1
            If ModbusCounter > 50000 Then
                ModbusCounter = 50000
                ModbusSekundenGesamt = 0
            End If
            Threading.Thread.Sleep(5000)

        Loop

    End Sub

    Public Sub BGW_UniversalModbus_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_UniversalModbus.RunWorkerCompleted
    End Sub


    Public Sub BGW_SMAMulticast_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_SMAMulticast.DoWork

        ' Only Datenquelle 5 listens for the SMA multicast; for any other source the worker ends
        ' at once.
        If My.Settings.Datenquelle <> 5 Then Exit Sub

        'https://stackoverflow.com/questions/14982185/vb-udp-listener/14990454#14990454

        Dim udClient As New System.Net.Sockets.UdpClient With {
            .ExclusiveAddressUse = False
}
        ' ReuseAddress, together with ExclusiveAddressUse set to False, lets other programs bind
        ' UDP port 9522 at the same time.
        udClient.Client.SetSocketOption(System.Net.Sockets.SocketOptionLevel.Socket,
            System.Net.Sockets.SocketOptionName.ReuseAddress, True)

        Dim listenEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse("0.0.0.0"),
            9522)
        udClient.Client.Bind(listenEndPoint)
        ' The meter sends to its multicast group. A host without a multicast route cannot join it,
        ' but still gets datagrams sent to it directly.
        Try
            udClient.JoinMulticastGroup(System.Net.IPAddress.Parse("239.12.255.254"))
        Catch ex As System.Net.Sockets.SocketException
        End Try
        ' The timeout lets a silent meter count as an attempt, so the loop also sees StopModbus.
        udClient.Client.ReceiveTimeout = 5000

        ' Five elements are allocated, but only the first four are filled and read by
        ' BitConverter.ToInt32.
        Dim WertByte(4) As Byte
        ' These are declared outside the receive loop, so the last decoded values carry over from
        ' one packet to the next.
        Dim WertZahl As Double
        Dim WertZahl2 As Double

        ' Every receive attempt counts, whether it returned data or timed out. The worker
        ' therefore ends after three attempts, or earlier on StopModbus; with a silent meter that
        ' takes about 15 seconds.
        SMA_MultiCast_Counter = 0
        Do Until StopModbus = True Or SMA_MultiCast_Counter >= 3

            ' The array is reset on each pass, so a timeout leaves it empty and the size check
            ' below skips it.
            Dim Array() As Byte = {}
            Try
                Array = udClient.Receive(Nothing)
            Catch ex As System.Net.Sockets.SocketException
            End Try

            ' Only datagrams of at least 600 bytes are parsed.
            If Array.Count > 599 Then

                SMA_MultiCast_AbrufAktiv = True

                ' The upper bound Count - 8 keeps i + 6 inside the array for the last possible
                ' match.
                For i = 0 To Array.Count - 8

                    ' The bytes 1, 4, 0 mark the first value. The next four bytes are big-endian,
                    ' so they are copied in reverse for BitConverter on a little-endian machine.
                    ' Example: 00 00 30 39 gives 12345, and dividing by 10 gives 1234.5. Results
                    ' above 150000 become 0.
                    If Array(i) = 1 And Array(i + 1) = 4 And Array(i + 2) = 0 Then
                        WertByte(0) = Array(i + 6)
                        WertByte(1) = Array(i + 5)
                        WertByte(2) = Array(i + 4)
                        WertByte(3) = Array(i + 3)
                        WertZahl = BitConverter.ToInt32(WertByte, 0)
                        If IstNaN(WertZahl) = True Then WertZahl = 0 Else WertZahl = WertZahl / 10
                        If WertZahl > 150000 Then WertZahl = 0
                    End If
                    ' The marker 2, 4, 0 is decoded the same way, into WertZahl2.
                    If Array(i) = 2 And Array(i + 1) = 4 And Array(i + 2) = 0 Then
                        WertByte(0) = Array(i + 6)
                        WertByte(1) = Array(i + 5)
                        WertByte(2) = Array(i + 4)
                        WertByte(3) = Array(i + 3)
                        WertZahl2 = BitConverter.ToInt32(WertByte, 0)
                        If IstNaN(WertZahl2) = True Then WertZahl2 = 0 Else WertZahl2 = WertZahl2 / 10
                        If WertZahl2 > 150000 Then WertZahl2 = 0
                    End If

                    ' A positive second value gives a positive grid value divided by 1000.
                    ' Otherwise a positive first value gives a negative one, and anything else
                    ' gives 0. For example, WertZahl 1234.5 with WertZahl2 0 gives -1.2345. This
                    ' assignment and KombiniereSMAModusAbfragen run at every scanned position, not
                    ' only after a match.
                    If WertZahl2 > 0 Then Inverter1_Grid = WertZahl2 / 1000 Else If WertZahl > 0 Then Inverter1_Grid = (WertZahl / 1000) * -1 Else Inverter1_Grid = 0
                    Inverter_Grid = Inverter1_Grid
                    KombiniereSMAModusAbfragen()

                Next

            End If

            SMA_MultiCast_Counter += 1

        Loop

        udClient.Close()
        udClient.Dispose()

    End Sub

    Public Sub BGW_SMAMulticast_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_SMAMulticast.RunWorkerCompleted
    End Sub

    Public Sub BGW_SMAModbus_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_SMAModbus.DoWork

        Do Until StopModbus = True

            ' A slot is polled when its IP is not empty and its ID is above 0. The counter rises
            ' once per polled inverter, so three active slots add 3 per 5-second cycle.
            If My.Settings.InverterIP1 <> "" And My.Settings.ModbusID1 > 0 Then
                HoleSMAModbusDaten(My.Settings.InverterIP1, My.Settings.ModbusID1, 1)
                ModbusCounter = ModbusCounter + 1
                If ModbusCounter > 50000 Then
                    ModbusCounter = 50000
                    ModbusSekundenGesamt = 0
                End If
            End If

            If My.Settings.InverterIP2 <> "" And My.Settings.ModbusID2 > 0 Then
                HoleSMAModbusDaten(My.Settings.InverterIP2, My.Settings.ModbusID2, 2)
                ModbusCounter = ModbusCounter + 1
                If ModbusCounter > 50000 Then
                    ModbusCounter = 50000
                    ModbusSekundenGesamt = 0
                End If
            End If

            If My.Settings.InverterIP3 <> "" And My.Settings.ModbusID3 > 0 Then
                HoleSMAModbusDaten(My.Settings.InverterIP3, My.Settings.ModbusID3, 3)
                ModbusCounter = ModbusCounter + 1
                If ModbusCounter > 50000 Then
                    ModbusCounter = 50000
                    ModbusSekundenGesamt = 0
                End If
            End If

            Threading.Thread.Sleep(5000)

        Loop
    End Sub

    Public Sub BGW_SMAModbus_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_SMAModbus.RunWorkerCompleted

    End Sub

    Public Sub BGW_HuaweiModbus_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_HuaweiModbus.DoWork
        Do Until StopModbus = True

            ' Polls once every 5 seconds. The counter rises by one per pass and is capped at
            ' 50000, as in the other workers.
            HoleHuaweiModbusDaten()
            ModbusCounter = ModbusCounter + 1
            If ModbusCounter > 50000 Then
                ModbusCounter = 50000
                ModbusSekundenGesamt = 0
            End If
            Threading.Thread.Sleep(5000)
        Loop
    End Sub


    Public Sub BGW_HuaweiModbus_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_HuaweiModbus.RunWorkerCompleted

    End Sub


    ''' <summary>
    ''' Hardware ID of this machine: the serial number of the first disk (WMI); where WMI has no
    ''' answer, the machine id of the system.
    ''' </summary>
    Public Function GetHDDSerialNumber() As String
        ' Returns the first non-blank disk serial from the WMI query. Any WMI error is ignored,
        ' and the fallbacks below apply.
        Try
            For Each Platte As Management.ManagementObject In New Management.ManagementObjectSearcher("SELECT SerialNumber FROM Win32_PhysicalMedia").Get()
                If Platte("SerialNumber") IsNot Nothing AndAlso Platte("SerialNumber").ToString.Trim <> "" Then Return Platte("SerialNumber").ToString.Trim
            Next
        Catch
        End Try
        ' The fallbacks run in order: the first 16 characters of /etc/machine-id in upper case,
        ' otherwise the machine name in upper case. The licence code is derived from this value,
        ' so a change of source changes the expected code.
        If File.Exists("/etc/machine-id") Then Return File.ReadAllText("/etc/machine-id").Trim.Substring(0, 16).ToUpper
        Return Environment.MachineName.ToUpper
    End Function

    ''' <summary>
    ''' The licence code of a hardware ID.
    ''' </summary>
    Public Function EncryptionShiftReverse(Eingabe As String) As String
        Dim Ergebnis As String = ""
        ' The input is reversed and upper-cased. Digits then move 7 places and letters 11 places,
        ' both wrapping around, and other characters pass through unchanged. Example: "a1" becomes
        ' "1A"; '1' becomes (1 + 7) mod 10 = 8 and 'A' becomes (0 + 11) mod 26 = 11, which is 'L',
        ' giving "8L".
        For Each Zeichen As Char In StrReverse(Eingabe).ToUpper
            If Zeichen >= "0"c And Zeichen <= "9"c Then
                Ergebnis &= ChrW(48 + (AscW(Zeichen) - 48 + 7) Mod 10)
            ElseIf Zeichen >= "A"c And Zeichen <= "Z"c Then
                Ergebnis &= ChrW(65 + (AscW(Zeichen) - 65 + 11) Mod 26)
            Else
                Ergebnis &= Zeichen
            End If
        Next
        Return Ergebnis
    End Function

End Module
