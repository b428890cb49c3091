' Polls up to three SMA inverters over Modbus TCP, one inverter slot per call, and turns raw
' register values into kW, kWh, percent, volt and degree figures held in shared module fields.
' After each block of reads, KombiniereSMAModusAbfragen re-sums the three per-inverter fields into
' plant totals, so the totals always mix fresh values for the current slot with the last values
' read for the other slots. The same module reads a P1 meter's JSON API, acts on the command
' returned by the app server to switch the wallbox, and writes a monthly log file. It also runs a
' subnet ping sweep with a pool of BackgroundWorkers; Initialize_DeviceListWorkers must run before
' StarteIPSuche, or the sweep starts no workers.
Imports System.Threading
Partial Module MDL_Hauptmodul

    ' Daten aus BOPVAPP

    'P1 Meter

    'SMA

    'Qualitätsdaten Inverter

    'Aktuelle powerdaten Inverter

    'Energieproduktion Inverter

    'Smartmeter

    'Batterie

    'WALLBOX
    '0=Wallbox darf nicht geschaltet werden 1=Wallbox ein 2=Wallbox aus

    'WebServer Message

    'Modbus Steuerung

    'in Schleife

#Region "SERVICEROUTINEN"

    ''' <summary>
    ''' Acts on the reply stored in BOPVAPPDATA once the app worker finishes. "OK" does nothing. The
    ''' three GOE commands store a manual override state in the settings and update the wallbox
    ''' button.
    ''' </summary>
    Public Sub BGW_BOPVAPP_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_BOPVAPP.RunWorkerCompleted
        If Not BOPVAPPDATA = "OK" Then
            Select Case BOPVAPPDATA
                ' Override 0 hands control back to the automatic logic. WallboxSchaltCounter is
                ' set to 2 before the button is redrawn.
                Case "GOEAUTO"
                    My.Settings.GOE_MANUAL_SWITCH_OVERRIDE = 0
                    WallboxSchaltCounter = 2
                    Hauptform.ShowButton_GOE()
                Case "GOEOFF"
                    ' Override 1 is the forced-off state: the wallbox is stopped and the button
                    ' turns gray.
                    My.Settings.GOE_MANUAL_SWITCH_OVERRIDE = 1
                    WallboxStop()
                    Hauptform.ButtonGOE.BackColor = Color.Gray
                    Hauptform.ShowButton_GOE()
                Case "GOEON"
                    ' Override 2 is the forced-on state: charging starts at the configured maximum
                    ' current.
                    My.Settings.GOE_MANUAL_SWITCH_OVERRIDE = 2

                    My.Settings.GOE_Ampere = My.Settings.GOE_MAXAMPERE
                    ' The phase setting becomes 1 when the one-phase limit is set and 2 otherwise,
                    ' and WallboxStart receives the same values that are saved.
                    If My.Settings.GOE_LIMITTO1Phase Then
                        My.Settings.GOE_Phases = 1
                    Else
                        My.Settings.GOE_Phases = 2
                    End If
                    WallboxStart(My.Settings.GOE_Ampere, My.Settings.GOE_Phases)
                    Hauptform.ButtonGOE.BackColor = Color.MediumSeaGreen
                    Hauptform.ShowButton_GOE()
                ' Any reply that is neither OK nor one of the three commands only sets the web
                ' server message, and the wallbox state stays as it was.
                Case Else
                    WebserverMessage = "GARBENIX.app - Something is maybe wrong."
            End Select
        End If
    End Sub

#End Region

#Region "Ausgelagerte Routinen"

#Region "SMA"

    ''' <summary>
    ''' Reads one inverter, selected by WR1BIS3 (1 to 3), at IPaddr with unit ModBusID. Grid power,
    ''' operating status, battery data and inverter temperature are read only for slot 1.
    ''' IstInModbusSchleife stays True for the whole read and is reset on every exit path. After the
    ''' connect step, an exit caused by a closed connection also increments ModbusCommErrors, while
    ''' a StopModbus exit does not.
    ''' </summary>
    Public Sub HoleSMAModbusDaten(IPaddr As String, ModBusID As Integer, WR1BIS3 As Integer)

        'REGISTER SIEHE:
        'https://files.sma.de/downloads/Sunny_Island-Modbus-TI-de-13.pdf?v=1695234090

        '### INIT STUFF ###
        IstInModbusSchleife = True
        ' The start time is used at the end to add this run's duration to ModbusSekundenGesamt;
        ' early exits add nothing.
        Dim ModbusStartTime As Date = Date.Now
        ModbusProgressInProzent = 1

        'SMA wofür auch immer stürzt manchmal ab. Keine Ahnung wieso
        'Grösster Ereignisschluckspecht in der Vergangenheit
        'So langsam wie möglich lesen und möglichst wenig Register abfragen
        'Delay zwischen den Abfragen

        '### INIT THREAD DELAY
        Dim MainThreadDelay As Integer = 50

        '### MODBUS CONNECT TO X MODEL ###

        MBUSConnect(IPaddr)
        ModbusProgressInProzent = 20
        ' Only the exact text "connected" counts as success. Any other text closes the client and
        ' counts one communication error.
        If Global_MBUS_Errors <> "connected" Then
            ErrorLog("ModbusTCP " & IPaddr & " no response")
            ModbusCommErrors += 1
            MBUSClose()
            IstInModbusSchleife = False
            Exit Sub
        End If

        ModbusProgressInProzent = 22

        'InitStringArrayForThisSMA Device
        ReDim SMA_String(4, 4) 'Maximal 4 Strings mit 3x Qualitätsdaten

        '### E-Check
        SMA_String(WR1BIS3, 1) = MBUS_HoleUI32(ModBusID, 30773, True)
        SMA_String(WR1BIS3, 2) = MBUS_HoleUI32(ModBusID, 30961, True)
        SMA_String(WR1BIS3, 3) = MBUS_HoleUI32(ModBusID, 30967, True)
        SMA_String(WR1BIS3, 4) = MBUS_HoleUI32(ModBusID, 30973, True)

        ' The four registers are summed into the DC input power for this slot. A value of 32767 or
        ' a value that IstNaN rejects adds zero. The ReDim above clears the rows of other slots,
        ' so only this slot's row holds data afterwards.
        Global_TempInputPower(WR1BIS3) = 0
        For i As Integer = 1 To 4
            If SMA_String(WR1BIS3, i) = 32767 Then SMA_String(WR1BIS3, i) = 0
            If IstNaN(SMA_String(WR1BIS3, i)) Then SMA_String(WR1BIS3, i) = 0
            Global_TempInputPower(WR1BIS3) += SMA_String(WR1BIS3, i)
        Next

        ' A sum above 150000 W is treated as a bad reading and discarded completely, not clamped.
        If Global_TempInputPower(WR1BIS3) > 150000 Then Global_TempInputPower(WR1BIS3) = 0

        Select Case WR1BIS3
            Case 1
                ' Converts watts to kW; for example, a sum of 4350 W becomes 4.35.
                Inverter1_DCPower = Global_TempInputPower(WR1BIS3) / 1000
            Case 2
                Inverter2_DCPower = Global_TempInputPower(WR1BIS3) / 1000
            Case 3
                Inverter3_DCPower = Global_TempInputPower(WR1BIS3) / 1000
        End Select

        ' Called after each stage so the plant totals include whatever this slot has delivered so
        ' far.
        KombiniereSMAModusAbfragen()

        Thread.Sleep(MainThreadDelay)
        '### E-Check Ende

        ModbusProgressInProzent = 25

        'Verbindung prüfen
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            ' Every connection check tests for the substring "Connection is closed" in
            ' Global_MBUS_Errors. Other error texts do not stop the run.
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        ModbusProgressInProzent = 30

        '=== Total of current power of all compatible devices [W]
        TempActivePower(WR1BIS3) = MBUS_HoleUI32(ModBusID, 30775, False)

        ' The same three filters apply as for DC power: 32767, an out-of-range value and anything
        ' above 150000 W all become 0.
        If TempActivePower(WR1BIS3) = 32767 Then TempActivePower(WR1BIS3) = 0
        If IstNaN(TempActivePower(WR1BIS3)) Then TempActivePower(WR1BIS3) = 0
        If TempActivePower(WR1BIS3) > 150000 Then TempActivePower(WR1BIS3) = 0
        Select Case WR1BIS3
            Case 1
                Inverter1_ActivePower = TempActivePower(WR1BIS3) / 1000
            Case 2
                Inverter2_ActivePower = TempActivePower(WR1BIS3) / 1000
            Case 3
                Inverter3_ActivePower = TempActivePower(WR1BIS3) / 1000
        End Select

        'Verbindung prüfen

        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        ' A requested stop closes the connection and leaves without logging or counting an error.
        If StopModbus Then
            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        KombiniereSMAModusAbfragen()

        Thread.Sleep(MainThreadDelay)

        ModbusProgressInProzent = 40

        ' GridConnection - NUR ERSTES WR1BIS3
        If WR1BIS3 = 1 Then
            ' Grid power is read only once per cycle, through slot 1, and only when a smart meter
            ' is configured.
            If My.Settings.SmartmeterAvailable Then
                'Versuche Abfrage über Multicast
                '=== GridPower Grid current power [W] (Negativ = Einspeisung / Positiv = Bezug)
                Dim NEBezugInWatt As Double = MBUS_HoleI32(ModBusID, 30865, True) 'Negative Values are not Interpreted 
                If IstNaN(NEBezugInWatt) Then NEBezugInWatt = 0
                Thread.Sleep(MainThreadDelay)
                Dim BezugInWatt As Double = MBUS_HoleI32(ModBusID, 30867, True)

                ' When the register value is out of range, the multicast worker is started as a
                ' second source, unless it is already running.
                If IstNaN(BezugInWatt) Then
                    BezugInWatt = 0
                    If BGW_SMAMulticast.IsBusy = False Then BGW_SMAMulticast.RunWorkerAsync()
                End If

                If BezugInWatt > 150000 Then BezugInWatt = 0

                ' When no positive value was read, Inverter_Grid is reset only if the multicast
                ' worker is idle, so a running worker's value is not overwritten.
                If BezugInWatt > 0 Then Inverter_Grid = BezugInWatt / 1000 Else If Not BGW_SMAMulticast.IsBusy Then Inverter_Grid = 0
                ' Feed-in is assigned last, so it wins when both registers are positive. For
                ' example, 1500 W feed-in gives -1.5 kW. If both are 0, Inverter_Grid becomes 0,
                ' unless the multicast fallback is running, which then supplies the value.
                If NEBezugInWatt > 0 Then Inverter_Grid = (NEBezugInWatt * -1) / 1000

            End If
        End If

        KombiniereSMAModusAbfragen()

        ModbusProgressInProzent = 45

        'Verbindung prüfen
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        If StopModbus Then
            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        '=== Daily yield [Wh]
        TempDailyEnergyYield(WR1BIS3) = MBUS_HoleUI32(ModBusID, 30535, True)

        ' The daily yield is read as unsigned and filtered for 32767. The total yield below is
        ' read as signed and is filtered only by IstNaN.
        If TempDailyEnergyYield(WR1BIS3) = 32767 Then TempDailyEnergyYield(WR1BIS3) = 0
        If IstNaN(TempDailyEnergyYield(WR1BIS3)) Then TempDailyEnergyYield(WR1BIS3) = 0

        Thread.Sleep(MainThreadDelay)

        '=== Total yield [Wh]
        TempAccumulatedEnergyYield(WR1BIS3) = MBUS_HoleI32(ModBusID, 30529, True)

        If IstNaN(TempAccumulatedEnergyYield(WR1BIS3)) Then TempAccumulatedEnergyYield(WR1BIS3) = 0

        Select Case WR1BIS3
            Case 1
                ' Both yields are stored in kWh; for example, 12345 Wh becomes 12.345.
                Yield1_Today = TempDailyEnergyYield(WR1BIS3) / 1000
                Yield1_Total = TempAccumulatedEnergyYield(WR1BIS3) / 1000
            Case 2
                Yield2_Today = TempDailyEnergyYield(WR1BIS3) / 1000
                Yield2_Total = TempAccumulatedEnergyYield(WR1BIS3) / 1000
            Case 3
                Yield3_Today = TempDailyEnergyYield(WR1BIS3) / 1000
                Yield3_Total = TempAccumulatedEnergyYield(WR1BIS3) / 1000
        End Select

        'Verbindung prüfen

        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        If StopModbus Then
            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        KombiniereSMAModusAbfragen()

        ModbusProgressInProzent = 50

        If WR1BIS3 = 1 Then
            ' Only slot 1's operating status is kept; the raw 32767 becomes 0, and an out-of-range
            ' value also becomes 0.
            Dim TempStatusInverter As Double = MBUS_HoleUI32(ModBusID, 30201, True) 'Operating status
            If TempStatusInverter = 32767 Then TempStatusInverter = 0
            If IstNaN(TempStatusInverter) Then SMA_Status_Inverter = 0 Else SMA_Status_Inverter = TempStatusInverter
        End If

        'Verbindung prüfen
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        'Strings
        Dim Strings As Integer = 1
        ' The string count comes from the settings of the matching inverter. It stays 1 when
        ' WR1BIS3 is outside 1 to 3.
        Select Case WR1BIS3
            Case 1
                Strings = My.Settings.Strings1
            Case 2
                Strings = My.Settings.Strings2
            Case 3
                Strings = My.Settings.Strings3
        End Select

        ' Capped at 4 because the temporary arrays below only have indices 1 to 4.
        If Strings > 4 Then Strings = 4

        'Stringdaten abfragen
        If My.Settings.RecordStringData Then
            ' Index 0 of each array is never filled; indices 1 to 4 follow the string order.
            Dim TempBatteryVoltageV_1(4) As Double '! Nach Register geordnet (0=nicht verwendet)
            Dim TempBatteryCurrentA_1(4) As Double

            ' String 1 is always read, but when Strings is 0 the loop below copies nothing.
            TempBatteryCurrentA_1(1) = MBUS_HoleUI32(ModBusID, 30769, True)
            If Strings > 1 Then TempBatteryCurrentA_1(2) = MBUS_HoleUI32(ModBusID, 30957, True)
            If Strings > 2 Then TempBatteryCurrentA_1(3) = MBUS_HoleUI32(ModBusID, 30963, True)
            If Strings > 3 Then TempBatteryCurrentA_1(4) = MBUS_HoleUI32(ModBusID, 30969, True)

            TempBatteryVoltageV_1(1) = MBUS_HoleUI32(ModBusID, 30771, True)
            If Strings > 1 Then TempBatteryVoltageV_1(2) = MBUS_HoleUI32(ModBusID, 30959, True)
            If Strings > 2 Then TempBatteryVoltageV_1(3) = MBUS_HoleUI32(ModBusID, 30965, True)
            If Strings > 3 Then TempBatteryVoltageV_1(4) = MBUS_HoleUI32(ModBusID, 30971, True)

            ' Each inverter owns a block of 100 slots in the real-time arrays; for example, string
            ' 2 of inverter 3 goes to index 202.
            Dim Startindex As Integer = (WR1BIS3 - 1) * 100
            For i As Integer = 1 To Strings
                If TempBatteryCurrentA_1(i) = 32767 Then TempBatteryCurrentA_1(i) = 0
                If TempBatteryVoltageV_1(i) = 32767 Then TempBatteryVoltageV_1(i) = 0
                If IstNaN(TempBatteryCurrentA_1(i)) Then TempBatteryCurrentA_1(i) = 0
                If IstNaN(TempBatteryVoltageV_1(i)) Then TempBatteryVoltageV_1(i) = 0
                ' Voltage is divided by 100 and current by 1000; for example, raw 45210 gives
                ' 452.1 V and raw 8500 gives 8.5 A.
                RealTime_PV_u(i + Startindex) = (TempBatteryVoltageV_1(i) / 100)
                RealTime_PV_i(i + Startindex) = (TempBatteryCurrentA_1(i) / 1000)
            Next
            Thread.Sleep(MainThreadDelay)
        End If

        ModbusProgressInProzent = 80

        'Verbindung prüfen
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        If StopModbus Then
            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        'BatteryData nur einmal auslesen

        If WR1BIS3 = 1 Then

            ' Battery values are shared by the plant, so they are read through slot 1 only and
            ' only when a battery is configured.
            If My.Settings.BatteryAvailable Then
                '=== Battery state of charge [%]
                Dim SOC As Double = MBUS_HoleUI32(ModBusID, 30845, False)

                ' A state of charge above 100 or out of range is logged and shown as 0 rather than
                ' kept at the previous value.
                If IstNaN(SOC) Or SOC > 100 Then
                    ErrorLog("ModbusTCP Error reading SMA Battery" & ModBusID.ToString & " - " & Global_MBUS_Errors)
                    Battery_SOC = 0
                Else
                    Battery_SOC = SOC
                End If

                Thread.Sleep(MainThreadDelay)

                ' The charge and discharge registers are read separately and then combined into
                ' one signed value in kW.
                Dim BatterieladeleistungW As Double = MBUS_HoleUI32(ModBusID, 31393, True)
                Dim BatterieEntladeleistungW As Double = MBUS_HoleUI32(ModBusID, 31395, True)

                If IstNaN(BatterieladeleistungW) Then BatterieladeleistungW = 0
                If IstNaN(BatterieEntladeleistungW) Then BatterieEntladeleistungW = 0

                If BatterieladeleistungW = 32767 Then BatterieladeleistungW = 0
                If BatterieEntladeleistungW = 32767 Then BatterieEntladeleistungW = 0

                ' Each value is converted to kW, and any result above 30 kW is discarded; for
                ' example, 2500 W becomes 2.5, while 45000 W becomes 0.
                If BatterieladeleistungW > 0 Then BatterieladeleistungW /= 1000
                If BatterieladeleistungW > 30 Then BatterieladeleistungW = 0
                If BatterieEntladeleistungW > 0 Then BatterieEntladeleistungW /= 1000
                If BatterieEntladeleistungW > 30 Then BatterieEntladeleistungW = 0

                ' Charging wins when it is positive. Otherwise the discharge value is stored as
                ' negative, so a 1200 W discharge gives -1.2.
                If BatterieladeleistungW > 0 Then
                    Batterieladeleistung = BatterieladeleistungW
                Else
                    Batterieladeleistung = BatterieEntladeleistungW * -1
                End If

                '=== Battery temperature Temperature at the battery temperature probe
                SMA_BatterieTemperature = MBUS_HoleI32(ModBusID, 30849, True)
                ' The raw value is in tenths of a degree; for example, 253 becomes 25.3. A raw
                ' value above 1000 gives 0.
                If IstNaN(SMA_BatterieTemperature) Or SMA_BatterieTemperature > 1000 Then SMA_BatterieTemperature = 0 Else SMA_BatterieTemperature /= 10

                '=== Battery voltage
                SMA_BatterieSpannungV = MBUS_HoleUI32(ModBusID, 30851, True)
                ' The raw value is in hundredths of a volt; for example, 5120 becomes 51.2 V. A
                ' raw value above 5000 gives 0.
                If IstNaN(SMA_BatterieSpannungV) Or SMA_BatterieSpannungV > 5000 Then SMA_BatterieSpannungV = 0 Else SMA_BatterieSpannungV /= 100

                ModbusProgressInProzent = 90
            End If

        End If

        'Verbindung prüfen
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False
            ErrorLog("ModbusTCP " & IPaddr & " no connection to ID" & ModBusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        If StopModbus Then
            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        '=== Inverter temperature [°C]

        If WR1BIS3 = 1 Then 'Datentypen siehe Doku Seite 30
            ' The value is scaled by 10 before the checks, so the limit of 100 applies to degrees.
            ' It is stored only in index 1.
            Dim InverterTemp = MBUS_HoleI32(ModBusID, 30953, True) / 10
            If IstNaN(InverterTemp) Or InverterTemp > 100 Then SMA_Inverter_Temperature(WR1BIS3) = 0 Else SMA_Inverter_Temperature(WR1BIS3) = InverterTemp

        End If

        ' On the normal path the connection closes only here, after all reads.
        MBUSClose()

        ModbusProgressInProzent = 100

        ' Cycles through 0 to 10 and wraps to 0 on the eleventh successful run.
        Modbus_TagUndTotalZaehler += 1
        If Modbus_TagUndTotalZaehler > 10 Then Modbus_TagUndTotalZaehler = 0

        ModbusSekundenGesamt += Date.Now.Subtract(ModbusStartTime).TotalSeconds

        IstInModbusSchleife = False

    End Sub

    ''' <summary>
    ''' Sums the three per-inverter fields into the plant totals. Slots that were never read add 0.
    ''' </summary>
    Public Sub KombiniereSMAModusAbfragen()

        Yield_Today = Yield1_Today + Yield2_Today + Yield3_Today
        Yield_Total = Yield1_Total + Yield2_Total + Yield3_Total
        Inverter_ActivePower = Inverter1_ActivePower + Inverter2_ActivePower + Inverter3_ActivePower
        Inverter_DCPower = Inverter1_DCPower + Inverter2_DCPower + Inverter3_DCPower

        'HAuslast nur möglich, wenn Meter entweder über SMA oder p1
        If My.Settings.SmartmeterAvailable Then
            ' With a smart meter, house load is active power minus grid power, using Inverter_Grid
            ' with its sign as stored.
            Inverter_Hauslast = Inverter_ActivePower - Inverter_Grid
        Else
            ' Without a smart meter, house load is set to 0 only when the P1 meter is also off.
            ' Otherwise it is left untouched here.
            If My.Settings.P1Active = False Then Inverter_Hauslast = 0

        End If

    End Sub

    ''' <summary>
    ''' Treats any value beyond ±2,140,000,000 as invalid. The readers use this to reject
    ''' out-of-range register values, not actual NaN.
    ''' </summary>
    Public Function IstNaN(wert As Double) As Boolean
        If wert > 2140000000 Or wert < -2140000000 Then Return True Else Return False
    End Function
#End Region

#Region "P1Meter"

    ''' <summary>
    ''' Fetches the P1 meter's data endpoint with a 4000 ms timeout and stores the active power as
    ''' text in P1MeterWertInWatt.
    ''' </summary>
    Public Sub HoleP1MeterDaten()

        Dim innputstring As String = BODownloadGETJSON("http://" & My.Settings.P1IP & "/api/v1/data", 4000)

        ' Failure is detected only by the substrings "(404)" or "ERROR" in the returned text. On
        ' failure the previous meter value is kept.
        If innputstring.Contains("(404)") Or innputstring.Contains("ERROR") Then
            WebserverMessage = "Error calling P1 API on " & My.Settings.P1IP
            Exit Sub
        End If

        ' Spaces are removed, double quotes become single quotes, and every "null" becomes 0
        ' before the text is deserialized.
        innputstring = innputstring.Replace(" ", "")
        innputstring = innputstring.Replace(Chr(34), "'")
        innputstring = innputstring.Replace("null", "0")

        Dim converted As Dictionary(Of Object, Object)
        Dim Response As New System.Web.Script.Serialization.JavaScriptSerializer

        ' A reply that is not valid JSON makes Deserialize throw, and this routine does not catch
        ' it.
        converted = Response.Deserialize(Of Dictionary(Of Object, Object))(innputstring)

        ' A reply without the active_power_w key makes the dictionary lookup throw
        ' KeyNotFoundException.
        P1MeterWertInWatt = converted("active_power_w").ToString

    End Sub

#End Region

#Region "General"

    ''' <summary>
    ''' Joins the bytes as hex with single spaces, without zero padding; for example, {10, 255}
    ''' gives "A FF".
    ''' </summary>
    Public Function ByteArrayToHex(ByRef ByteArray() As Byte) As String
        Dim i As Integer
        Dim Ausgabe As String = ""
        For i = LBound(ByteArray) To UBound(ByteArray)
            Ausgabe = Ausgabe + Hex(ByteArray(i)) + " "
        Next i
        ' Removes the trailing space. An empty array reaches Left with length -1, which raises an
        ' ArgumentException.
        Return Left(Ausgabe, Len(Ausgabe) - 1)
    End Function

#End Region

    ''' <summary>
    ''' Appends a timestamped line to a per-month log file. Write errors in the append step are
    ''' swallowed.
    ''' </summary>
    Public Sub SMA_HM20_Log(ByVal Logeintrag As String)

        Dim fs As Integer = FreeFile()
        ' The month is not zero-padded, so March produces "_3_" in the file name.
        Dim filename As String = System.IO.Path.Combine("c:/BOPVUNO", Now.Year.ToString & "_" & Now.Month.ToString & "_SMAHM20Log.txt")

        ' A missing file is created first with an empty line. This step is outside the Try, so an
        ' error here is not caught.
        If Not System.IO.File.Exists(filename) Then
            FileOpen(fs, filename, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(fs, "")
            FileClose(fs)
        End If

        Try
            FileOpen(fs, filename, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(fs, Now.ToString("dd.MM.yyyy HH:mm:ss") + " | " + Logeintrag)
            FileClose(fs)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Builds the subnet prefix from the first three blocks of locip; for example, "a.b.c.d" gives
    ''' "a.b.c.". It then starts one ping worker per host number.
    ''' </summary>
    Public Sub StarteIPSuche(locip As String, Deepsearch As Boolean)

        GlobalDeepSearch = Deepsearch
        DeviceIPCounter = 0
        threeblocks = ""
        Dim cc As Integer = 0
        Dim delimiter As Char = "."
        For Each obj As String In locip.Split(delimiter)
            If cc = 3 Then Exit For
            threeblocks += obj
            threeblocks += "."
            cc += 1
        Next

        ' Slots 0 to 256 exist, but only 1 to 254 receive an address.
        ReDim IPDeviceList(256)

        For i As Integer = 1 To 254
            IPDeviceList(i).IP = threeblocks + i.ToString
        Next

        GetARPTablr()

        Dim MaxCounter As Integer = 254

        ' Host numbers are handed out from 254 downwards. The loop stops after host 2, so at most
        ' 253 workers start and host 1 is never pinged.
        For Each fooworker As System.ComponentModel.BackgroundWorker In DeviceListWorkers
            'Fooworker starten - Routine zum Checken der Geräte merken
            If Not fooworker.IsBusy Then fooworker.RunWorkerAsync(MaxCounter)
            ' The counter decreases even when a busy worker is skipped, so that worker's host is
            ' left out of this sweep.
            MaxCounter -= 1
            If MaxCounter < 2 Then Exit For

        Next

    End Sub

    ''' <summary>
    ''' Creates 256 workers that share the same DoWork and completed handlers. Each call adds
    ''' another 256 to DeviceListWorkers.
    ''' </summary>
    Public Sub Initialize_DeviceListWorkers()

        Dim newworker As System.ComponentModel.BackgroundWorker = Nothing

        For i As Integer = 0 To 255

            newworker = New System.ComponentModel.BackgroundWorker
            AddHandler newworker.DoWork, AddressOf DeviceListWorkers_DoWork
            AddHandler newworker.RunWorkerCompleted, AddressOf DeviceListWorkers_RunWorkerCompleted
            DeviceListWorkers.Add(newworker)

        Next
    End Sub

#End Region
    ''' <summary>
    ''' Posts the live values (the web server's JSON) with the app login to APP_URL and returns the
    ''' server's command (OK, GOEAUTO, GOEOFF, GOEON). A failure is counted in BOPVAPPERRORS.
    ''' </summary>
    Public Function UploadAppData() As String
        ' The app is on once uno_config.txt gives a password of 10 or more characters; the login is the hardware id.
        My.Settings.APPActive = My.Settings.APPPassword.Length >= 10
        If Not My.Settings.APPActive Then Return "OK"
        My.Settings.APPUsername = HardwareID
        Try
            Using Client As New WebClientWithTimeout
                Client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                ' The fields are URL-encoded into a form body. Trim removes surrounding whitespace
                ' so the reply matches the plain command text.
                Return Client.UploadString(APP_URL, "user=" & Uri.EscapeDataString(My.Settings.APPUsername) & "&password=" & Uri.EscapeDataString(My.Settings.APPPassword) & "&data=" & Uri.EscapeDataString(ErstelleJSONFuerWebserver())).Trim
            End Using
        Catch ex As Exception
            BOPVAPPERRORS += 1
            Return "ERROR: " & ex.Message
        End Try
    End Function

    ''' <summary>
    ''' e.Argument is the host number 2..254. A host that answers the ping is named, and its reply is
    ''' the payload; the detailed search waits longer for slow devices.
    ''' </summary>
    Public Sub DeviceListWorkers_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim Host As Integer = e.Argument
        Dim IP As String = threeblocks & Host.ToString
        Dim Antwort As Net.NetworkInformation.PingReply
        Try
            ' The detailed search waits 3000 ms per host and the quick search 1000 ms. A ping that
            ' throws leaves the slot untouched.
            Antwort = New Net.NetworkInformation.Ping().Send(IP, If(GlobalDeepSearch, 3000, 1000))
        Catch
            Exit Sub
        End Try
        If Antwort.Status <> Net.NetworkInformation.IPStatus.Success Then Exit Sub
        Dim Name As String = IP
        Try
            ' A failed reverse lookup keeps the IP as the name, and the code below turns that into
            ' "unknown".
            Name = Net.Dns.GetHostEntry(IP).HostName
        Catch
        End Try
        IPDeviceList(Host).Response = "Reply: " & Antwort.RoundtripTime.ToString & " ms"
        ' A host name marks the slot as found, so it is set last.
        If Name = IP Then IPDeviceList(Host).HostName = "unknown" Else IPDeviceList(Host).HostName = Name
    End Sub

    Public Sub DeviceListWorkers_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' Counts every finished worker, including hosts that did not answer. When all 253 workers
        ' started, the counter reaches 253 at the end of the sweep.
        DeviceIPCounter += 1
        If FRM_DeviceExplorer.Visible Then FRM_DeviceExplorer.Fortschritt()
    End Sub

End Module
