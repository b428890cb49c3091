' Main dashboard form: at load it applies the language, window position, data-source logo and a
' tile layout chosen from the battery, smart-meter and P1 settings, then rounds the buttons and
' fills the tiles once. After that, Timer_Werte drives the form. Each tick it starts the
' background workers for the configured inverter source, P1, GOE, balcony and EPEX data, then
' redraws the tiles and whichever flow, power-bar or surplus panel is visible. Shared values such
' as Inverter_DCPower, Battery_SOC and Zehnertimer are written by the workers and read by the
' drawing routines. Zehnertimer spreads slower jobs over a cycle of ticks.
Imports System.Drawing.Drawing2D
Partial Public Class Hauptform
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SetSprache()
        'SetSprache wird aktuell nur beim Programmstart gesetzt sobald das Setting geändert wurde
        If My.Settings.Language = 0 Then
            Label_EFPB_DC.Text = "DC Power:"
            Label_EFPB_Houseload.Text = "Houseload:"
            LabelSPLabel1.Text = "Surplus Logic"
            LabelSPLabel2.Text = "Surplus Mode"
            LabelSPLabel3.Text = "Switch State"
            ButtonSettings.Text = "Settings"
            ButtonREPORTS.Text = "Reports"
            ButtonSMARTHOME.Text = "Smart Home"
            Label_Main.Text = "Main"
            Label_Current.Text = "Current"
            Label_Phases.Text = "Phases"
            Button_Goe_off.Text = "always off"
            Button_Goe_on.Text = "always on"
            ToolStripMenuItem_Hourly.Text = "Show hourly prices"
        Else
            Label_EFPB_DC.Text = "DC Energie:"
            Label_EFPB_Houseload.Text = "Hauslast:"
            LabelSPLabel1.Text = "Überschusslogik"
            LabelSPLabel2.Text = "Überschussmodus"
            LabelSPLabel3.Text = "Schaltzustand"
            ButtonSettings.Text = "Einstellungen"
            ButtonREPORTS.Text = "Berichte"
            ButtonSMARTHOME.Text = "Smarthome"
            Label_Main.Text = "Hauptansicht"
            Label_Current.Text = "Stromstärke"
            Label_Phases.Text = "Phasen"
            Button_Goe_off.Text = "immer aus"
            Button_Goe_on.Text = "immer an"
            ToolStripMenuItem_Hourly.Text = "Zeige stündliche Preise"
        End If
    End Sub
    Private Sub Hauptform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetSprache()
        ' With FensterModus on, the saved screen coordinates are restored; otherwise the form is
        ' pinned to the top-left corner of the screen.
        If My.Settings.FensterModus = True Then
            Me.Left = My.Settings.FensterLeft
            Me.Top = My.Settings.FensterTop
        Else
            Me.Left = 0
            Me.Top = 0
        End If

        'Bei Kommunikation über LAN muss ein Neustart durchgeführt werden, wenn die IP-Adresse des Invertermoduls geändert wurde.
        Select Case My.Settings.Datenquelle
            ' Demo mode seeds fixed sample values into the shared globals. Timer_Werte later
            ' changes them on every tick, so the tiles animate without any device attached.
            Case 0 'Demodaten
                Inverter_DCPower = 0.123
                Inverter1_DCPower = 0.123
                Inverter2_DCPower = 0.123
                Balcony1_DCPower = 0.056
                Balcony2_DCPower = 0.347
                Balcony_DCPower = 0.403
                ButtonDC.Text = Inverter_DCPower.ToString
                Battery_SOC = 78
                Inverter_Hauslast = 1.689
                Inverter_Grid = -3.699
                Yield_Today = 164.25
                Yield_Total = 46000.69
                GOE_DATAFROMGOE_CHARGINGPOWER = 11.004
                Batterieladeleistung = 3.968
                PictureBox_Modbus.Image = My.Resources.zahnrad_invertiert
                Label_MBUSPercent.Text = "DEMO"
                Panel_MBProgress.Visible = False
            ' Every case sets the logo of the data source; the progress panel is shown only for
            ' sources 1, 4 and 5.
            Case 1 'Huawei Modbus
                PictureBox_Modbus.Image = My.Resources.modbus
                Panel_MBProgress.Visible = True
            Case 2 'Fronius
                PictureBox_Modbus.Image = My.Resources.Fronius_Logo
                Label_MBUSPercent.Text = "↔"
                Panel_MBProgress.Visible = False
            Case 3 'Mini
                PictureBox_Modbus.Image = My.Resources.logo
                Panel_MBProgress.Visible = False
            Case 4 'Universal Modbus
                PictureBox_Modbus.Image = My.Resources.modbus
                Panel_MBProgress.Visible = True
            Case 5 'SMA
                PictureBox_Modbus.Image = My.Resources.sma
                Panel_MBProgress.Visible = True
        End Select

        'Einstellungen von My.Settings auf Form aktualisieren:
        Label_Titel.Text = My.Settings.GARBENIXTitle
        ' The DC tile width depends on which other tiles are shown, and later checks override
        ' earlier ones. With a battery but no smart meter and no P1, width goes 600, then 1210,
        ' then 905, and the battery tile moves to 948. With no battery and no meter, width goes
        ' 905, then 1210.
        If My.Settings.BatteryAvailable = True Then
            ButtonBatt.Visible = True
            ButtonDC.Width = 600
        Else
            ButtonBatt.Visible = False
            ButtonDC.Width = 905
        End If
        If My.Settings.SmartmeterAvailable = True Or My.Settings.P1Active = True Then
            ButtonHauslast.Visible = True
            ButtonGrid.Visible = True
        Else
            ButtonHauslast.Visible = False
            ButtonGrid.Visible = False
            ButtonDC.Width = 1210

        End If
        If My.Settings.SmartmeterAvailable = False And My.Settings.BatteryAvailable = True And My.Settings.P1Active = False Then
            ButtonDC.Width = 905
            ButtonBatt.Left = 948
        End If

        ShowButton_DCPower()
        ShowButton_BATT()
        ShowButton_Hauslast()
        ShowButton_Grid()
        ShowButton_Today()
        ShowButton_Today2()

        ' RoundButton clips each button to a region built from its current size, so it needs the
        ' final dimensions. The blank strings become the buttons' Tag and Name.
        RoundButton(ButtonStatus, " ", " ")
        RoundButton(ButtonGOE, " ", " ")
        RoundButton(ButtonREPORTS, " ", " ")
        RoundButton(ButtonSMARTHOME, " ", " ")
        RoundButton(Button_Goe_Auto, " ", " ")
        RoundButton(Button_Goe_off, " ", " ")
        RoundButton(Button_Goe_on, " ", " ")

        ' A GOE data source turns the lower tile into a taller GOE button that replaces Settings.
        ' Without one, Settings is moved into that spot and rounded after the move; only its
        ' position changes, not its size.
        If My.Settings.GOE_DATASOURCE > 0 Then
            ButtonGOE.Top = 393
            ButtonGOE.Height = 263
            ButtonSettings.Visible = False
            ButtonGOE.Visible = True
            ShowButton_GOE()
        Else
            ButtonSettings.Left = 339
            ButtonSettings.Top = 546
            ButtonSettings.Visible = True
            ButtonGOE.Visible = False
            RoundButton(ButtonSettings, " ", " ")
        End If

        'Standard Mittlere Rechte Anzeige:
        ZeigeMitteRechts()

        ' Calling the refresh timer's handler directly runs its work once during load instead of
        ' waiting for its first tick.
        Timer_Aktualisierung_Tick(sender, e)

        ShowWifiEmpfang()
        'Kiosk Starten
        StarteKiosk()

        If My.Settings.APPActive = True Then
            Label_APP.Visible = True
        End If

        ' RunWorkerAsync throws if the worker is still running, so each start in this form is
        ' guarded by IsBusy.
        If FRM_Smarthome.BGW_Smarthome.IsBusy = False Then FRM_Smarthome.BGW_Smarthome.RunWorkerAsync()
        'Screenshot Email
        If My.Settings.ScreenShotEmail = "" Then
            ' Without a configured address the screenshot menu entry is disabled, and its text
            ' points to the config file.
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.Settings.ScreenShotEmail
        End If
    End Sub
    ''' <summary>
    ''' The check for a visible settings form comes before the timer is disabled, so the timer keeps
    ''' firing and simply skips work while settings are open.
    ''' </summary>
    Private Sub Timer_Werte_Tick(sender As Object, e As EventArgs) Handles Timer_Werte.Tick
        If FRM_Settings.Visible = True Then Exit Sub
        ' The timer stays off for the whole body because the message boxes, DoEvents and Warte
        ' below can pump messages. Without this, a new tick could re-enter the handler.
        Timer_Werte.Enabled = False
        ' Zehnertimer counts 1 to 10 and then wraps to 0, which makes 11 ticks per cycle. Jobs
        ' keyed to 1, 4 or 5 run once per cycle, and Wi-Fi reception (0 and 5) runs twice.
        Zehnertimer = Zehnertimer + 1
        If Zehnertimer > 10 Then Zehnertimer = 0
        'Smarthome:
        If FRM_Smarthome.BGW_Smarthome.IsBusy = False Then FRM_Smarthome.BGW_Smarthome.RunWorkerAsync()
        'Überschussladung
        If Zehnertimer = 4 Then If BGW_Sureplus.IsBusy = False Then BGW_Sureplus.RunWorkerAsync()
        'Smarthome im Kiosk zeigen
        If Zehnertimer = 5 Then If FRM_Smarthome.BGW_Smarthome.IsBusy = False Then FRM_Smarthome.BGW_Smarthome.RunWorkerAsync()
        ' Kiosk tracking compares the kiosk window with the number of attached screens. With one
        ' screen left, an open kiosk is shrunk and closed. With more than one screen and the main
        ' form visible, a hidden kiosk is started. Each change shows a message, beeps and waits
        ' before closing the message.
        If UseKiosk = 1 Then
            If FRM_Kiosk.Visible = True And Screen.AllScreens.Count = 1 Then
                FRM_Kiosk.Width = 0
                FRM_Kiosk.Height = 0
                FRM_Kiosk.Close()
                If My.Settings.Language = 0 Then
                    MsgboxOwn("HDMI cable has been removed." & vbCrLf & "Closing KIOSK ...", "", "OK", My.Resources.GARBENIX_IMAGE_HDMI, True)
                Else
                    MsgboxOwn("HDMI Kabel wurde entfernt." & vbCrLf & "Schließe KIOSK ...", "", "OK", My.Resources.GARBENIX_IMAGE_HDMI, True)
                End If

                ' DoEvents lets the message form paint before the beep and the wait.
                Application.DoEvents()
                Beep(800, 250)
                Warte(5)
                If FRM_Message.Visible = True Then FRM_Message.Close()
            End If
            If FRM_Kiosk.Visible = False And Screen.AllScreens.Count > 1 And Me.Visible = True Then
                If My.Settings.Language = 0 Then
                    MsgboxOwn("HDMI cable was plugged in." & vbCrLf & "Starting KIOSK ...", "", "OK", My.Resources.GARBENIX_IMAGE_HDMI, True)
                Else
                    MsgboxOwn("HDMI Kabel wurde angesteckt." & vbCrLf & "Starte KIOSK ...", "", "OK", My.Resources.GARBENIX_IMAGE_HDMI, True)
                End If
                Application.DoEvents()
                Beep(1000, 250)
                StarteKiosk()
                Warte(7)
                If FRM_Message.Visible = True Then FRM_Message.Close()
            End If
            If FRM_Kiosk.Visible = True Then Label_KIOSK.Visible = True Else Label_KIOSK.Visible = False
        End If
        '10 Sekundentakt
        If Zehnertimer = 1 And FRM_Kiosk.Visible = True Then FRM_Kiosk.AktualisiereKiosk()
        If Zehnertimer = 1 Then PruefeBatteriestand()
        'Anwenderdaten an GARBENIX-APP übertragen:
        If AppUploadtimer = 1 Then '5 Minuten (300 sec) bei GOE, sonst 30 Minuten
            ' The upload interval is set only after an upload has started, so a changed GOE_IP
            ' takes effect from the next cycle. With interval 4, the counter passes 1,2,3,4,0,
            ' which starts one upload every 5 ticks.
            If BGW_BOPVAPP.IsBusy = False Then
                BGW_BOPVAPP.RunWorkerAsync()
            End If
            If My.Settings.GOE_IP <> "" Then AppUploadTimerIntervall = 4 Else AppUploadTimerIntervall = 24
        End If
        AppUploadtimer = AppUploadtimer + 1
        ' Cycles 0 to the upload interval, so the upload at value 1 starts once per cycle.
        If AppUploadtimer > AppUploadTimerIntervall Then AppUploadtimer = 0 '60 sec

        If Zehnertimer = 0 Or Zehnertimer = 5 Then ShowWifiEmpfang()

        'Simulierte Werte:
        If My.Settings.Datenquelle = 0 Then
            ' Demo values wrap so they keep moving. DC power rises by 1.1 and drops by 26 past 26
            ' (25.423 becomes 26.523, then 0.523). SOC goes 78, 88, 98, then 108 resets to 0.
            ' House load and grid climb until they pass 4.5, then restart at 1.34 and -3.698.
            Inverter_DCPower = Inverter_DCPower + 1.1
            If Inverter_DCPower > 26 Then Inverter_DCPower = Inverter_DCPower - 26
            Battery_SOC = Battery_SOC + 10
            If Battery_SOC > 100 Then Battery_SOC = 0
            Inverter_Hauslast = Inverter_Hauslast + 0.23
            If Inverter_Hauslast > 4.5 Then Inverter_Hauslast = 1.34
            Inverter_Grid = Inverter_Grid + 0.11
            If Inverter_Grid > 4.5 Then Inverter_Grid = -3.698
        End If

        ' Device polling pauses while the settings or update forms are open. Exactly one inverter
        ' worker matches each Datenquelle value 1 to 5; demo mode 0 starts none.
        If FRM_Settings.Visible = False And FRM_Update.Visible = False Then
            If My.Settings.Datenquelle = 1 And BGW_HuaweiModbus.IsBusy = False Then BGW_HuaweiModbus.RunWorkerAsync() 'Huawei Modbus
            If My.Settings.Datenquelle = 2 And BGW_Fronius.IsBusy = False Then BGW_Fronius.RunWorkerAsync() 'Fronius
            If My.Settings.Datenquelle = 3 And BGW_Mini.IsBusy = False Then BGW_Mini.RunWorkerAsync() 'GARBENIX MINI
            If My.Settings.Datenquelle = 4 And BGW_UniversalModbus.IsBusy = False Then BGW_UniversalModbus.RunWorkerAsync() 'Universal Modbus Device
            If My.Settings.Datenquelle = 5 And BGW_SMAModbus.IsBusy = False Then BGW_SMAModbus.RunWorkerAsync() 'SMA Modbus
            'Parallel dazu Werte von P1-Adapter abfragen:
            If My.Settings.P1Active = True And BGW_P1.IsBusy = False Then BGW_P1.RunWorkerAsync() 'P1 Adapter

            If My.Settings.GOE_DATASOURCE > 0 And BGW_GOE.IsBusy = False Then BGW_GOE.RunWorkerAsync()
            If BGW_Balcony.IsBusy = False Then BGW_Balcony.RunWorkerAsync()
            'Wetterdaten und EPEX Werte abfragen:
            If BGW_EPEX.IsBusy = False Then BGW_EPEX.RunWorkerAsync()

            ' RunWorkerAsync returns at once, so these tiles show whatever the shared values hold
            ' at this moment, which is usually data from earlier worker runs.
            ShowButton_DCPower()
            ShowButton_BATT()
            ShowButton_Hauslast()
            ShowButton_Grid()
            If My.Settings.GOE_DATASOURCE > 0 Then ShowButton_GOE()

            ShowButton_Today()
            ShowButton_Today2()

            ' Only a visible panel is redrawn, so hidden views cost nothing per tick.
            If Panel_Grafik.Visible = True Then
                ZeigeFlussGrafik()
            End If
            If Panel_Leistungsbalken.Visible = True Then
                ZeigeLeistungsbalken()
            End If
            If Panel_Sureplus.Visible = True Then
                ZeigeSurePlusPanel()
            End If
        End If
        Timer_Werte.Enabled = True
    End Sub
    ''' <summary>
    ''' Scales horizontal power bars to one common maximum of 440 pixels. The maximum is the largest
    ''' of DC power, balcony power, house load plus balcony, and the absolute grid and battery
    ''' flows, because the balcony bar is drawn right after the house-load bar.
    ''' </summary>
    Sub ZeigeLeistungsbalken()
        'Max:
        Dim MAXWIDTH As Integer = 440
        Dim MaxDCEnergy As Double = 0
        ' With ShowRealHouseLoad on, balcony production counts toward the DC bar and its maximum.
        If My.Settings.ShowRealHouseLoad Then MaxDCEnergy = Inverter_DCPower + Balcony_DCPower Else MaxDCEnergy = Inverter_DCPower
        Dim BalconyLeistung As Double = Balcony_DCPower
        If BalconyLeistung < 0 Then BalconyLeistung = 0
        If BalconyLeistung > MaxDCEnergy Then MaxDCEnergy = BalconyLeistung
        If Inverter_Hauslast + BalconyLeistung > MaxDCEnergy Then MaxDCEnergy = Inverter_Hauslast + BalconyLeistung
        Dim HauslastLeistung As Double = Inverter_Hauslast
        If HauslastLeistung < 0 Then HauslastLeistung = 0
        Dim GridLeistung As Double = Inverter_Grid
        ' Grid and battery flows are signed; the bars use their magnitude, and the sign only picks
        ' the colour and label below.
        If GridLeistung < 0 Then GridLeistung = GridLeistung * -1
        If GridLeistung > MaxDCEnergy Then MaxDCEnergy = GridLeistung
        Dim BatteryLeistung As Double = Batterieladeleistung
        If BatteryLeistung < 0 Then BatteryLeistung = BatteryLeistung * -1
        If BatteryLeistung > MaxDCEnergy Then MaxDCEnergy = BatteryLeistung
        ' This floor keeps the divisions below from dividing by zero when every flow is zero; all
        ' bars then get width 0.
        If MaxDCEnergy < 0.0000001 Then MaxDCEnergy = 0.0000001
        Label_MAX.Text = FormatNumber(MaxDCEnergy, 3)
        Label_Mid.Text = FormatNumber(MaxDCEnergy / 2, 3)
        ' A negative grid value is drawn in red as a draw from the grid, and zero or above in
        ' green as a feed into it. The battery uses the same sign rule.
        If Inverter_Grid < 0 Then
            Panel_EFPB_Grid.BackColor = Color.OrangeRed
            If My.Settings.Language = 0 Then Label_EFPB_Grid.Text = "From Grid:" Else Label_EFPB_Grid.Text = "Vom Netz:"
        Else
            Panel_EFPB_Grid.BackColor = Color.MediumSeaGreen
            If My.Settings.Language = 0 Then Label_EFPB_Grid.Text = "To Grid:" Else Label_EFPB_Grid.Text = "Ins Netz:"
        End If
        If Batterieladeleistung < 0 Then
            Panel_EFPB_Battery.BackColor = Color.OrangeRed
            If My.Settings.Language = 0 Then Label_EFPB_Battery.Text = "From Battery:" Else Label_EFPB_Battery.Text = "Von Batterie:"
        Else
            Panel_EFPB_Battery.BackColor = Color.MediumSeaGreen
            If My.Settings.Language = 0 Then Label_EFPB_Battery.Text = "To Battery:" Else Label_EFPB_Battery.Text = "In Batterie:"
        End If
        ' Without a battery, the battery label is cleared and the scale labels and panel are
        ' moved. These positions are reset on every call, so repeating them has no further effect.
        If My.Settings.BatteryAvailable = False Then
            Label_EFPB_Battery.Text = ""
            Label_Min.Top = 105
            Label_Mid.Top = 105
            Label_MAX.Top = 105
            Panel_Leistungsbalken.Top = 410
        End If
        If My.Settings.ShowRealHouseLoad = True Then
            ' Example with ShowRealHouseLoad off: DC 5, house load 1.7, balcony 0.4, grid -3.7 and
            ' battery 3.968 give a maximum of 5. The widths are then 440 for DC, CInt(149.6)=150
            ' for house load and CInt(325.6)=326 for grid.
            Panel_EFPB_DC.Width = CInt(MAXWIDTH / MaxDCEnergy * (Inverter_DCPower + Balcony_DCPower))
        Else
            Panel_EFPB_DC.Width = CInt(MAXWIDTH / MaxDCEnergy * Inverter_DCPower)
        End If

        Panel_EFPB_Houseload.Width = CInt(MAXWIDTH / MaxDCEnergy * HauslastLeistung)
        Panel_EFPB_Grid.Width = CInt(MAXWIDTH / MaxDCEnergy * GridLeistung)
        Panel_EFPB_Battery.Width = CInt(MAXWIDTH / MaxDCEnergy * BatteryLeistung)

        Panel_EFPB_Balcony.Width = CInt(MAXWIDTH / MaxDCEnergy * BalconyLeistung)
        ' Placing the balcony bar at the right end of the house-load bar stacks the two into one
        ' combined bar.
        Panel_EFPB_Balcony.Left = Panel_EFPB_Houseload.Left + Panel_EFPB_Houseload.Width
    End Sub
    ''' <summary>
    ''' Builds three text columns for the surplus devices: names, switch conditions and states. Each
    ''' listed device adds one line to the name and state columns and, for modes 1 to 5, one to the
    ''' conditions, so the lines pair up across the labels.
    ''' </summary>
    Sub ZeigeSurePlusPanel()
        Dim ZähleLinien As Integer = 0
        Dim Zeile0 As String = "" 'Alle Geräte Liste
        Dim Zeile1 As String = "" 'Konditon Beschreibung Ein/Aus Plus MinRuntime
        Dim Zeile2 As String = "" 'Gerätezustand
        Dim Timeplus As String = ""
        For i As Integer = 1 To 5
            ' Only slots 1 to 5 are read, and a slot is listed only if its mode and device type
            ' are above zero and it has a name.
            If Sureplus(i).SurePlusMode > 0 And Sureplus(i).DeviceType > 0 And Sureplus(i).Name <> "" Then
                ZähleLinien = ZähleLinien + 1
                Zeile0 = Zeile0 & Sureplus(i).Name & vbCrLf
                Timeplus = "" 'Minlaufzeit
                ' A minimum runtime is appended as "+N". For example, mode 2 with 1.5 kW and
                ' runtime 10 gives "DC-Power (1.50kW)+10". FormatNumber takes its decimal
                ' separator from the system's regional settings.
                If Sureplus(i).MinimumRuntime > 0 Then Timeplus = "+" & Sureplus(i).MinimumRuntime.ToString
                If My.Settings.Language = 0 Then
                    'Kondition Ein/Aus anzeigen
                    Select Case Sureplus(i).SurePlusMode
                        Case 1 'Batterie SOC
                            Zeile1 = Zeile1 & "Battery SOC (ON" & Sureplus(i).BattConditionOn.ToString & "% OFF" & Sureplus(i).BattConditionOff.ToString & "%)" & Timeplus & vbCrLf
                        Case 2 'DC-Überschuss
                            Zeile1 = Zeile1 & "DC-Power (" & FormatNumber(Sureplus(i).EnergyRequiredDC, 2) & "kW)" & Timeplus & vbCrLf
                        Case 3 'Smartmeter Überschuss
                            Zeile1 = Zeile1 & "Smartmeter (" & FormatNumber(Sureplus(i).EnergyRequiredGrid, 2) & "kW)" & Timeplus & vbCrLf
                        Case 4 'Zeitspanne
                            Zeile1 = Zeile1 & "Timespan (" & Sureplus(i).AllowedFrom & "-" & Sureplus(i).AllowedTo & ")" & Timeplus & vbCrLf
                        Case 5
                            Zeile1 = Zeile1 & "Price (<" & Sureplus(i).PriceRanking.ToString & ")" & Timeplus & vbCrLf
                    End Select
                    'Gerätezustand
                    If Sureplus(i).ConnectionErrors > 3 Then
                        Zeile2 = Zeile2 & "ERR" & vbCrLf
                    Else
                        If Sureplus(i).IstEingeschaltet = True Then
                            Zeile2 = Zeile2 & "ON" & vbCrLf
                        Else
                            Zeile2 = Zeile2 & "OFF" & vbCrLf
                        End If
                    End If
                Else
                    'Kondition Ein/Aus anzeigen
                    Select Case Sureplus(i).SurePlusMode
                        Case 1 'Batterie SOC
                            Zeile1 = Zeile1 & "Batterie SOC (AN" & Sureplus(i).BattConditionOn.ToString & "% AUS" & Sureplus(i).BattConditionOff.ToString & "%)" & Timeplus & vbCrLf
                        Case 2 'DC-Überschuss
                            Zeile1 = Zeile1 & "DC Energie (" & FormatNumber(Sureplus(i).EnergyRequiredDC, 2) & "kW)" & Timeplus & vbCrLf
                        Case 3 'Smartmeter Überschuss
                            Zeile1 = Zeile1 & "Smartmeter (" & FormatNumber(Sureplus(i).EnergyRequiredGrid, 2) & "kW)" & Timeplus & vbCrLf
                        Case 4 'Zeitspanne
                            Zeile1 = Zeile1 & "Zeit (" & Sureplus(i).AllowedFrom & "-" & Sureplus(i).AllowedTo & ")" & Timeplus & vbCrLf
                        Case 5
                            Zeile1 = Zeile1 & "Preis (<" & Sureplus(i).PriceRanking.ToString & ")" & Timeplus & vbCrLf
                    End Select
                    'Gerätezustand
                    If Sureplus(i).ConnectionErrors > 3 Then
                        Zeile2 = Zeile2 & "ERR" & vbCrLf
                    Else
                        If Sureplus(i).IstEingeschaltet = True Then
                            Zeile2 = Zeile2 & "AN" & vbCrLf
                        Else
                            Zeile2 = Zeile2 & "AUS" & vbCrLf
                        End If
                    End If
                End If
            End If
        Next

        ' With four or five lines the headings and columns move up so the text fits the panel;
        ' with fewer they keep more top margin.
        If ZähleLinien < 4 Then
            LabelSPLabel1.Top = 11
            LabelSPLabel2.Top = 11
            LabelSPLabel3.Top = 11
            Label_SP.Top = 50
            Label_SP1.Top = 50
            Label_SP2.Top = 50
        Else
            LabelSPLabel1.Top = 0
            LabelSPLabel2.Top = 0
            LabelSPLabel3.Top = 0
            Label_SP.Top = 35
            Label_SP1.Top = 35
            Label_SP2.Top = 35
        End If
        Label_SP.Text = Zeile0
        Label_SP1.Text = Zeile1
        Label_SP2.Text = Zeile2
    End Sub
    ''' <summary>
    ''' Makes a button flat and borderless. Hover keeps the normal colour, and pressing lightens
    ''' each channel by 20, capped at 255, so (240,100,50) becomes (255,120,70).
    ''' </summary>
    Public Sub RoundButton(ByVal btn As Button, Optional ByVal LeftCornerText As String = "", Optional ByVal RightCornerText As String = "")
        btn.FlatStyle = FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.FlatAppearance.MouseOverBackColor = btn.BackColor

        ' Tag and Name hold the corner texts. This replaces the control's designer Name with the
        ' passed text.
        btn.Tag = LeftCornerText
        btn.Name = RightCornerText

        Dim R As Integer = btn.BackColor.R + 20
        Dim G As Integer = btn.BackColor.G + 20
        Dim B As Integer = btn.BackColor.B + 20
        If R > 255 Then R = 255
        If G > 255 Then G = 255
        If B > 255 Then B = 255
        btn.FlatAppearance.MouseDownBackColor = Color.FromArgb(255, R, G, B)

        ' Builds an outline with 10-pixel corner arcs at top left, top right and bottom left, and
        ' a 12.5-pixel arc at bottom right. Setting it as the Region clips drawing and mouse hits
        ' to that shape. The region uses the size at call time and does not follow later resizes.
        Dim btnPath As GraphicsPath = New GraphicsPath()
        btnPath.StartFigure()
        btnPath.AddArc(New Rectangle(0, 0, 20, 20), 180, 90) 'Links oben
        btnPath.AddLine(10, 0, btn.Width - 20, 0) 'Gerade nach rechts oben
        btnPath.AddArc(New Rectangle(btn.Width - 20, 0, 20, 20), -90, 90) 'Rechts oben
        btnPath.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        btnPath.AddArc(New Rectangle(btn.Width - 25, btn.Height - 25, 25, 25), 0, 90)
        btnPath.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        btnPath.AddArc(New Rectangle(0, btn.Height - 20, 20, 20), 90, 90)
        btnPath.CloseFigure()
        btn.Region = New Region(btnPath)
    End Sub
    ''' <summary>
    ''' Applies the same corner outline as RoundButton to a panel, without changing its flat style
    ''' or colours.
    ''' </summary>
    Public Sub RoundPanel(ByVal btn As Panel)
        Dim btnPath As GraphicsPath = New GraphicsPath()
        btnPath.StartFigure()
        btnPath.AddArc(New Rectangle(0, 0, 20, 20), 180, 90) 'Links oben
        btnPath.AddLine(10, 0, btn.Width - 20, 0) 'Gerade nach rechts oben
        btnPath.AddArc(New Rectangle(btn.Width - 20, 0, 20, 20), -90, 90) 'Rechts oben
        btnPath.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        btnPath.AddArc(New Rectangle(btn.Width - 25, btn.Height - 25, 25, 25), 0, 90)
        btnPath.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        btnPath.AddArc(New Rectangle(0, btn.Height - 20, 20, 20), 90, 90)
        btnPath.CloseFigure()
        btn.Region = New Region(btnPath)
    End Sub
End Class
