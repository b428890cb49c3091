' Shows a status page with localized captions, the license state and version, processor and
' hardware IDs, Modbus averages and counts, battery and smart meter availability, error counters,
' and which background workers are running. Load first calls SetSprache, which fills the
' VarActive/VarInactive words. It then places the form over Hauptform, rounds the buttons and
' calls the timer handler once, so values appear at once; after that the timer refreshes them.
' Buttons lead to settings, log, device explorer, standby or exit. Mouse handlers on the license
' labels can enter or remove the license code, or wipe settings and data folders.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.IO
Imports System.Web.Script.Serialization
Imports System.Management
Public Class FRM_Status
    'generelle Designvariablen: 
    Dim VarInactive As String = "inactive"
    Dim VarActive As String = "active"


    ''' <summary>
    ''' Sets every static caption from My.Settings.Language: 0 selects English and any other value
    ''' selects German. It also rewrites VarActive and VarInactive, which the tick handler later
    ''' writes into the webserver and service labels.
    ''' </summary>
    Private Sub SetSprache()

        If My.Settings.Language = 0 Then

            'ENGLISCH==============================================================================

            ButtonSettings.Text = "Settings"
            LabelModbusStatistik.Text = "Modbus Statistics"
            LabelActiveBackgroundServices.Text = "Active Background Services"
            LabelConnectedPeripherals.Text = "Connected Peripherals"
            LabelCommErrors.Text = "Communication Errors"
            LabelLicenseStatus.Text = "License Status"


            LabelBATT.Text = "Battery"
            LabelEverage.Text = "Everage Modbus sync Time"
            LabelCalls.Text = "Modbus Calls since Start"

            'Webserver Status Felder:
            VarInactive = "inactive"
            VarActive = "active"

            Label_LizenzcodeKlickbar.Text = "License"
            ButtonDeviceExplorer.Text = "Device Explorer"
        Else

            'DEUTSCH================================================================================

            ButtonSettings.Text = "Einstell-ungen"
            LabelModbusStatistik.Text = "Modbus Statistik"
            LabelActiveBackgroundServices.Text = "Active Hintergrunddienste"
            LabelConnectedPeripherals.Text = "Verbundene Geräte"
            LabelCommErrors.Text = "Kommunikationsfehler"
            LabelLicenseStatus.Text = "Lizenzstatus"

            LabelBATT.Text = "Batterie"
            LabelEverage.Text = "Durchschnittliche Zugriffszeit"
            LabelCalls.Text = "Modbus Aufrufe seit Start"


            'Webserver Status Felder:
            VarInactive = "inaktiv"
            VarActive = "aktiv"

            Label_LizenzcodeKlickbar.Text = "Lizenz"
            ButtonDeviceExplorer.Text = "Geräte Explorer"
        End If

    End Sub

    Private Sub FRM_Status_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetSprache()

        ' Aligns this form's top-left corner with Hauptform, so the page opens over the main
        ' window.
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        Hauptform.RoundButton(Button_Fernwartung, " ", " ")
        Hauptform.RoundButton(ButtonSTANDBY, " ", " ")
        Hauptform.RoundButton(ButtonSettings, " ", " ")
        Hauptform.RoundButton(ButtonAPPEXIT, " ", " ")
        Hauptform.RoundButton(ButtonLOGFILE, " ", " ")
        Hauptform.RoundButton(ButtonDeviceExplorer, " ", " ")

        ' The license caption combines the demo state with the version number. Demo mode also
        ' shows the factory reset label. The license mouse handler repeats the same logic after
        ' the code changes.
        If My.Settings.Language = 0 Then
            If MDL_Hauptmodul.IstDemo Then
                Label_License.Text = "TRIAL / " & MDL_Hauptmodul.Versionsnummer
                LabelFactoryReset.Visible = True
            Else
                Label_License.Text = "LICENSED / " & MDL_Hauptmodul.Versionsnummer
            End If
        Else
            If MDL_Hauptmodul.IstDemo Then
                Label_License.Text = "DEMO / " & MDL_Hauptmodul.Versionsnummer
                LabelFactoryReset.Visible = True
            Else
                Label_License.Text = "LIZENSIERT / " & MDL_Hauptmodul.Versionsnummer
            End If
        End If

        LabelProcessor.Text = MDL_Hauptmodul.InstallierterProzessor
        Label_Hardware.Text = MDL_Hauptmodul.HardwareID

        ' Calls the tick handler directly so the labels are filled without waiting for the first
        ' timer interval.
        Timer_StatusSeite_Tick(sender, e)

        ' An empty address disables the screenshot menu item and changes its text to point at
        ' config_uno.txt.
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.Settings.ScreenShotEmail
        End If

        ' Data sources 4 and 5 adjust the designer text of the services label by plain string
        ' replacement. If a searched substring is absent, Replace leaves the text unchanged.
        ' Source 5 swaps both vendor entries for the multicast meter wording.
        If My.Settings.Datenquelle = 4 Then
            LabelActiveServices.Text = LabelActiveServices.Text.Replace("Huawei ", "")
        End If

        If My.Settings.Datenquelle = 5 Then
            LabelActiveServices.Text = LabelActiveServices.Text.Replace("Huawei ", "SMA ")
            LabelActiveServices.Text = LabelActiveServices.Text.Replace("Fronius V1 API", "SMA SmartMeter Multicast")
        End If

        ' ToUpper makes the URL check case-insensitive, so any casing of the app domain triggers
        ' the caption change.
        If APP_URL.ToUpper.Contains("GARBENIX.APP") Then
            LabelActiveServices.Text = LabelActiveServices.Text.Replace("GARBENIX.app", "GARBENIX.App (new URL)")
        End If
    End Sub


    ''' <summary>
    ''' Shared gradient painter for five buttons. ButtonDeviceExplorer is rounded on load but is not
    ''' in this list, so it keeps the default painting.
    ''' </summary>
    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonSettings.Paint, ButtonAPPEXIT.Paint, ButtonSTANDBY.Paint, Button_Fernwartung.Paint, ButtonLOGFILE.Paint
        Dim btn As Button = CType(sender, Button)
        Hauptform.FarbVerlauf(btn, e)
    End Sub

    Private Sub ButtonSettings_Click(sender As Object, e As EventArgs) Handles ButtonSettings.Click
        MDL_Hauptmodul.TouchBeep()
        FRM_Settings.Show()
        Me.Close()
    End Sub


    ''' <summary>
    ''' MouseDown darkens only the pressed button. MouseUp restores all five buttons to fixed
    ''' colors, whichever one was pressed, so the colors in ButtonLoslassen are the buttons' resting
    ''' colors.
    ''' </summary>
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonSTANDBY.MouseDown, ButtonSettings.MouseDown, ButtonAPPEXIT.MouseDown, Button_Fernwartung.MouseDown, ButtonLOGFILE.MouseDown
        Dim btn As Button = CType(sender, Button)
        btn.BackColor = Color.DarkSlateGray
    End Sub
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonSTANDBY.MouseUp, ButtonSettings.MouseUp, ButtonAPPEXIT.MouseUp, Button_Fernwartung.MouseUp, ButtonLOGFILE.MouseUp
        ButtonSTANDBY.BackColor = Color.MediumSeaGreen
        ButtonSettings.BackColor = Color.DodgerBlue
        ButtonAPPEXIT.BackColor = Color.Orange
        Button_Fernwartung.BackColor = Color.OrangeRed
        ButtonLOGFILE.BackColor = Color.DodgerBlue
    End Sub


    ''' <summary>
    ''' Raises the shared StopModbus flag and saves settings first. It then counts the caption down
    ''' over two one-second Warte calls. Application.Exit is followed by End, which ends the process
    ''' at once.
    ''' </summary>
    Private Sub ButtonAPPEXIT_Click(sender As Object, e As EventArgs) Handles ButtonAPPEXIT.Click
        MDL_Hauptmodul.TouchBeep()
        ButtonAPPEXIT.Text = "exit .. 3"
        Me.Cursor = Cursors.WaitCursor
        MDL_Hauptmodul.StopModbus = True
        My.Settings.Save()
        ButtonAPPEXIT.Text = "exit .. 2"
        Warte(1)
        ButtonAPPEXIT.Text = "exit .. 1"
        Warte(1)
        Application.Exit()
        End
    End Sub

    ''' <summary>
    ''' Turns the monitor off through CLS_Monitor and then closes this page.
    ''' </summary>
    Private Sub ButtonSTANDBY_Click(sender As Object, e As EventArgs) Handles ButtonSTANDBY.Click
        CLS_Monitor.MonitorAusschalten()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing while the form is hidden. The Modbus figures update only after some sync time
    ''' has been recorded. The average is total seconds divided by the call count, with one decimal:
    ''' 45 seconds over 30 calls gives "1.5 seconds". FormatNumber follows the current culture, so
    ''' the separator may be a comma.
    ''' </summary>
    Private Sub Timer_StatusSeite_Tick(sender As Object, e As EventArgs) Handles Timer_StatusSeite.Tick
        If Not Me.Visible Then Exit Sub
        'Modbus Statistics 
        If MDL_Hauptmodul.ModbusSekundenGesamt > 0 Then
            If My.Settings.Language = 0 Then
                Label_ModbusSynctime.Text = FormatNumber(MDL_Hauptmodul.ModbusSekundenGesamt / MDL_Hauptmodul.ModbusCounter, 1) & " seconds"    ' Variable mit Durchschnitt der Zugriffszeit Modbus Kommunikation,also suchen von durchschnittl. Dauer eines solchen Timer-Durchlaufs
            Else
                Label_ModbusSynctime.Text = FormatNumber(MDL_Hauptmodul.ModbusSekundenGesamt / MDL_Hauptmodul.ModbusCounter, 1) & " Sekunden"
            End If
            Label_Modbusdurchgaenge.Text = MDL_Hauptmodul.ModbusCounter.ToString    ' Variable mit der Anzahl an Modbus Abfrage-Durchgängen seit Start
        End If

        ' A value of 255 means no battery reading. The label and picture are then hidden, and they
        ' stay hidden because nothing here sets Visible back to True.
        If Not MDL_Hauptmodul.GlobalBatStand = 255 Then
            Label_Batteriestand.Text = MDL_Hauptmodul.GlobalBatStand.ToString & "%"
        Else
            Label_Batteriestand.Visible = False
            PictureBox_Batteriestand.Visible = False
        End If

        Label_MBCOMM_Errors.Text = MDL_Hauptmodul.ModbusCommErrors.ToString   'Fehler Zähler lokaler Modbus TCP Fehler Huawei Inverter
        Label_FroniusErrors.Text = MDL_Hauptmodul.FroniusCommErrors.ToString   'Fehler Zähler Webverbindung Fronius Inverter
        Label_BalconyErrors.Text = MDL_Hauptmodul.BalconyCommErrors.ToString   'Fehler Zähler Webverbindung Balkonkraftwerk
        Label_GoeErrors.Text = MDL_Hauptmodul.GOECommErrors.ToString                    'Fehler Zähler Webverbindung go-e Wallbox

        ' While the webserver worker runs, the label shows the request count and, on a second
        ' line, the local address with the /all path.
        If MDL_Hauptmodul.BGW_Webserver.IsBusy Then
            If My.Settings.Language = 0 Then
                Label_Webserver.Text = "active (" & MDL_Hauptmodul.Pullcounter.ToString & " requests)"
            Else
                Label_Webserver.Text = "active (" & MDL_Hauptmodul.Pullcounter.ToString & " Aufrufe)"
            End If
            Label_Webserver.Text &= vbNewLine & "http://" & LokaleWebServeradresse & "/all"   'Adresse des Webservers, welche im Browser eingegeben werden kann.
        Else
            If My.Settings.Language = 0 Then
                Label_Webserver.Text = VarInactive
            Else
                Label_Webserver.Text = VarInactive
            End If
            Label_Webserver.Text = VarInactive
            Label_Webserver.Text &= vbNewLine & "-"
        End If
        ' Label_BGW is rebuilt line by line in a fixed order: Modbus workers (busy if any of the
        ' three runs), then the multicast listener or the pull worker depending on the data
        ' source, the balcony worker, the app connection, and data logging. Each branch appends
        ' exactly one line, so every service keeps the same line position.
        Label_BGW.Text = ""
        If MDL_Hauptmodul.BGW_HuaweiModbus.IsBusy Or MDL_Hauptmodul.BGW_UniversalModbus.IsBusy Or MDL_Hauptmodul.BGW_SMAModbus.IsBusy Then
            Label_BGW.Text = VarActive & vbNewLine  'Huawei modbus is active
        Else
            Label_BGW.Text = "-" & vbNewLine
        End If

        If My.Settings.Datenquelle = 5 Then   'SMA SmartMeter Multicast...IP Multicast Listener
            If MDL_Hauptmodul.SMA_MultiCast_AbrufAktiv Then
                Label_BGW.Text &= VarActive & vbNewLine
            Else
                Label_BGW.Text &= "-" & vbNewLine
            End If
        Else   'Fronius Pull Modus
            If MDL_Hauptmodul.BGW_Fronius.IsBusy Then
                Label_BGW.Text &= VarActive & vbNewLine 'Fronius Web Communication
            Else
                Label_BGW.Text &= "-" & vbNewLine
            End If
        End If

        ' The balcony line shows active only when its worker is busy and at least one of the two
        ' device settings is not NotInUse. And evaluates both sides, not short-circuiting.
        If MDL_Hauptmodul.BGW_Balcony.IsBusy And (My.Settings.BalconyDevice1 <> JsonDevices.NotInUse Or My.Settings.BalconyDevice2 <> JsonDevices.NotInUse) Then
            Label_BGW.Text &= VarActive & vbNewLine  'Balkonkraftwerk Webkommunikation
        Else
            Label_BGW.Text &= "-" & vbNewLine
        End If

        ' A positive app error count is appended in parentheses, for example "active (ERR: 3)",
        ' before the line break.
        If My.Settings.APPActive Then
            Label_BGW.Text &= VarActive
            If BOPVAPPERRORS > 0 Then Label_BGW.Text &= " (ERR: " & BOPVAPPERRORS.ToString & ")"
            Label_BGW.Text &= vbNewLine
        Else
            Label_BGW.Text &= "-" & vbNewLine
        End If
        ' The logging line has no condition and always shows the active word.
        Label_BGW.Text &= VarActive      'Datenlogging

        ' The capacity text starts with a line break so it appears beneath the availability text,
        ' for example a 10 setting gives "Capacity 10 kWh".
        If My.Settings.BatteryAvailable Then
            If My.Settings.Language = 0 Then
                LabelBattAvailable.Text = "available"
                LabelBATTCAP.Text = vbNewLine & "Capacity " & My.Settings.AkkuGroesseInKWH.ToString & " kWh"
            Else
                LabelBattAvailable.Text = "verfügbar"
                LabelBATTCAP.Text = vbNewLine & "Kapazität " & My.Settings.AkkuGroesseInKWH.ToString & " kWh"
            End If
        Else
            LabelBattAvailable.Text = "-"
            LabelBATTCAP.Text = ""
        End If

        ' This block must stay after the battery block. When there is no smart meter it overwrites
        ' the battery labels set just above.
        If My.Settings.SmartmeterAvailable Then

            If My.Settings.Language = 0 Then
                LabelSMAvailable.Text = "available"
            Else
                LabelSMAvailable.Text = "verfügbar"
            End If

        Else   'Wenn kein Smartmeter dann gibt es auch keine Batterie (muss dann angenommen werden)
            LabelSMAvailable.Text = "-"
            LabelBattAvailable.Text = "-"
            LabelBATTCAP.Text = ""
        End If
    End Sub


    Private Sub Button_Fernwartung_Click(sender As Object, e As EventArgs) Handles Button_Fernwartung.Click
        MDL_Hauptmodul.TouchBeep()
        ' Opens the project web page in the default browser through the shell.
        System.Diagnostics.Process.Start("https://www.pv-status.example") 'Link zur Webseite im Standardbrowser aufrufen
    End Sub

    ''' <summary>
    ''' Replaces the hardware ID shown on load with a freshly queried GetHDDSerialNumber value.
    ''' </summary>
    Private Sub Label_Hardware_Click(sender As Object, e As EventArgs) Handles Label_Hardware.Click
        Label_Hardware.Text = MDL_Hauptmodul.GetHDDSerialNumber()


    End Sub

    Private Sub Panel_Backhelper_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Backhelper.Paint
    End Sub
    ''' <summary>
    ''' The back arrow, the helper panel and the title label all close the page with a beep.
    ''' </summary>
    Private Sub Panel_Backhelper_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Panel_Backhelper.Click, Label_Titel.Click
        MDL_Hauptmodul.TouchBeep()
        Me.Close()
    End Sub

    Private Sub ButtonLOGFILE_Click(sender As Object, e As EventArgs) Handles ButtonLOGFILE.Click
        MDL_Hauptmodul.TouchBeep()
        FRM_Logfile.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the stored app login and password in a message box, but only while the app connection
    ''' is enabled.
    ''' </summary>
    Private Sub LabelActiveServices_Click(sender As Object, e As EventArgs) Handles LabelActiveServices.Click
        If My.Settings.APPActive Then
            MsgboxOwn("Login: " & My.Settings.APPUsername & vbNewLine &
                      "Password: " & My.Settings.APPPassword, "GARBENIX.app credentials", "OK", Nothing, False)
        End If
    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        Screenshot(Me)
    End Sub

    Private Sub Label_LizenzcodeKlickbar_Click(sender As Object, e As EventArgs) Handles Label_LizenzcodeKlickbar.Click

    End Sub

    ''' <summary>
    ''' With a stored code, only a right-click acts: it clears the code, saves settings and switches
    ''' to demo mode. Without a stored code, any button opens the prompt. In both cases the caption
    ''' block at the end refreshes the license label.
    ''' </summary>
    Private Sub Label_LizenzcodeKlickbar_MouseDown(sender As Object, e As MouseEventArgs) Handles Label_LizenzcodeKlickbar.MouseDown

        Dim Soll As String
        Dim Ist As String

        If Not My.Settings.License = "" Then
            If e.Button = MouseButtons.Right Then
                'Lizenzcode entfernen, die hardwaregebundene Lizenz bleibt aber trotzdem noch bestehen!
                Dim EntfernterCode As String = My.Settings.License
                My.Settings.License = ""
                My.Settings.Save()
                MsgboxOwn("The license code '" & EntfernterCode & "' has been removed.", "License Code", "OK", My.Resources.Resources.zahnrad_invertiert_gross, True)
                LabelFactoryReset.Visible = True
                IstDemo = True
            End If
        Else

            'Lizenzcode erfragen!
            HardwareID = GetHDDSerialNumber()
            ' The expected code is derived from the hardware ID and later compared with the entry
            ' by exact string equality.
            Soll = EncryptionShiftReverse(HardwareID)

            ' The prompt is prefilled with the hardware ID. Cancel returns an empty string, which
            ' is stored and compared like any other input.
            My.Settings.License = InputBox("Enter activation code for " & HardwareID & " or plug in your hardware dongle:", "License", HardwareID)
            ' One specific entered value reopens the prompt, prefilled with the expected code
            ' Soll.
            If My.Settings.License = "213819737111" Then    'Testcode!
                My.Settings.License = InputBox("Enter activation code for " & HardwareID & " or plug in your hardware dongle:", "License", Soll)
            End If

            Ist = My.Settings.License

            If Not Soll = Ist Then
                IstDemo = True
                LabelFactoryReset.Visible = True
                MsgboxOwn("The license code is wrong.", "License Code", "OK", My.Resources.Resources.zahnrad_invertiert_gross, True)
            Else
                IstDemo = False
                MsgboxOwn("The license code is ok. Full version is activated.", "License Code", "OK", My.Resources.Resources.zahnrad_invertiert_gross, True)
            End If
        End If

        ' The same caption logic as in Load. Exit Sub in the demo branches keeps the licensed
        ' caption from overwriting the demo one.
        If My.Settings.Language = 0 Then
            If MDL_Hauptmodul.IstDemo Then
                Label_License.Text = "TRIAL / " & MDL_Hauptmodul.Versionsnummer
                LabelFactoryReset.Visible = True
                Exit Sub
            End If
            Label_License.Text = "LICENSED / " & MDL_Hauptmodul.Versionsnummer
        Else
            If MDL_Hauptmodul.IstDemo Then
                Label_License.Text = "DEMO / " & MDL_Hauptmodul.Versionsnummer
                LabelFactoryReset.Visible = True
                Exit Sub
            End If
            Label_License.Text = "LIZENSIERT / " & MDL_Hauptmodul.Versionsnummer
        End If
    End Sub

    ''' <summary>
    ''' Acts on right-click only. It resets and saves settings, deletes two data files, and removes
    ''' the log and screenshot folders with everything in them, then End terminates the app.
    ''' Path.Combine with one argument returns it unchanged. Windows paths ignore case, so
    ''' c:/bopvuno and c:/BOPVuno are the same folder.
    ''' </summary>
    Private Sub LabelFactoryReset_MouseUp(sender As Object, e As MouseEventArgs) Handles LabelFactoryReset.MouseUp
        If e.Button = MouseButtons.Right Then
            My.Settings.Reset()         'Hier klappt das. Brauchte nur einen Neustart nach diesem Befehl. Aber zuerst den ganzen Müll löschen
            My.Settings.Save()

            Dim Filename_Sh As String = Path.Combine("c:/bopvuno/smarthome.dat")
            If File.Exists(Filename_Sh) Then File.Delete(Filename_Sh)
            Filename_Sh = Path.Combine("c:/bopvuno/uno_config.txt")
            If File.Exists(Filename_Sh) Then File.Delete(Filename_Sh)

            'Gesamten Ordner C:\BOPVuno\log   inkl. allen Unterordnern löschen 
            If Directory.Exists("c:/BOPVuno/log") Then Directory.Delete("c:/BOPVuno/log", True)
            'alle Screenshots löschen...
            If Directory.Exists("c:/BOPVuno/screenshots") Then Directory.Delete("c:/BOPVuno/screenshots", True)

            MsgboxOwn("Factory reset performed!.", "Factory reset", "OK", My.Resources.Resources.zahnrad_invertiert_gross, False)
            End
        End If
    End Sub

    Private Sub Label_License_Click(sender As Object, e As EventArgs) Handles Label_License.Click

    End Sub

    Private Sub LabelFactoryReset_Click(sender As Object, e As EventArgs) Handles LabelFactoryReset.Click
    End Sub

    ''' <summary>
    ''' Opens the device explorer without closing this page, unlike the settings and log buttons.
    ''' </summary>
    Private Sub ButtonDeviceExplorer_Click(sender As Object, e As EventArgs) Handles ButtonDeviceExplorer.Click
        MDL_Hauptmodul.TouchBeep()
        FRM_DeviceExplorer.Show()
    End Sub

    Private Sub ContextMenuStrip_Screenshots_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip_Screenshots.Opening

    End Sub
End Class
