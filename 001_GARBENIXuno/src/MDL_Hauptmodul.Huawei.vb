' Reads inverter, battery and meter values for up to three Modbus unit IDs over one TCP
' connection, scales the raw register values into module-level globals, and hosts the
' background-worker loops for the other data sources. HoleHuaweiModbusDaten visits IDs 1, 2 and 3
' in that order. After each ID it calls KumuliereEinzelneModbusWerte to rebuild the summed values,
' and for the ID equal to ModbusIDBattSM it also calls MBUS_NurBatterieUndSmartSensorAuslesen,
' which reads battery and grid values and may switch the battery mode from the price ranking. A
' read result of 32767 is treated as failure: it is logged and the earlier global value stays in
' place. StopModbus ends the worker loops and aborts a Modbus pass between inverters.
Imports System.ComponentModel
Imports System.Threading
Imports System.Web

Partial Module MDL_Hauptmodul


    ''' <summary>
    ''' Runs one full polling pass and must not be overlapped with
    ''' MBUS_NurBatterieUndSmartSensorAuslesen elsewhere, since both use the single connection
    ''' opened here. Each return path shown clears IstInModbusSchleife and closes the connection,
    ''' and ModbusProgressInProzent rises from 1 to 100 as the pass advances.
    ''' </summary>
    Public Sub HoleHuaweiModbusDaten()

        IstInModbusSchleife = True

        ' Start time of the pass; only a pass that reaches the end adds its duration to
        ' ModbusSekundenGesamt.
        Dim a As DateTime = DateTime.Now
        ' Pause in milliseconds after each register read, which spaces out consecutive requests on
        ' the shared connection.
        Dim WaitMS As Integer = 50

        ModbusProgressInProzent = 1

        MBUSConnect("")

        ModbusProgressInProzent = 20

        ' MBUSConnect reports success only through Global_MBUS_Errors, so any other text there
        ' ends the pass before any register is read.
        If Global_MBUS_Errors <> "connected" Then
            ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " no response")
            ModbusCommErrors += 1
            MBUSClose()
            IstInModbusSchleife = False
            Return
        Else


            ' An ID of 0 or less skips this inverter, so its slot 1 keeps values from an earlier
            ' pass and KumuliereEinzelneModbusWerte still adds them in.
            If My.Settings.ModbusID1 > 0 Then
                Global_TempInputPower(1) = MBUS_HoleI32(My.Settings.ModbusID1, 32064, False)
                Thread.Sleep(WaitMS)
                If Global_TempInputPower(1) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading InputPower ID" & My.Settings.ModbusID1.ToString & " - " & Global_MBUS_Errors)

                ModbusProgressInProzent = 25
                ' A closed connection is detected only after the first read of this inverter; it
                ' counts as a communication error and abandons the whole pass, so the later
                ' inverters are not read either.
                If Global_MBUS_Errors.Contains("Connection is closed") Then
                    IstInModbusSchleife = False
                    ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " no connection to ID" & My.Settings.ModbusID1.ToString & " - " & Global_MBUS_Errors)
                    MBUSClose()
                    ModbusCommErrors += 1
                    IstInModbusSchleife = False
                    Return
                End If

                TempActivePower(1) = MBUS_HoleI32(My.Settings.ModbusID1, 32080, False)
                Thread.Sleep(WaitMS)
                If TempActivePower(1) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading ActivePower ID" & My.Settings.ModbusID1.ToString & " - " & Global_MBUS_Errors)

                ModbusProgressInProzent = 30
                ' Daily and total yield are read only when the counter is 0; it cycles 0 to 10 at
                ' the end of each completed pass, so these two reads happen once in every 11
                ' completed passes.
                If Modbus_TagUndTotalZaehler = 0 Then
                    TempDailyEnergyYield(1) = MBUS_HoleUI32(My.Settings.ModbusID1, 32114, False)
                    Thread.Sleep(WaitMS)

                    TempAccumulatedEnergyYield(1) = MBUS_HoleUI32(My.Settings.ModbusID1, 32106, False)
                    Thread.Sleep(WaitMS)
                End If


                ModbusProgressInProzent = 40
                If My.Settings.Strings1 > 0 Then
                    ' Two registers per string, one value for each quantity; for example, 2
                    ' strings gives a block of 4 registers starting at 32016.
                    Dim AnzahlRegisterBFerste As Integer = My.Settings.Strings1 * 2
                    Dim ergebnisbytesBFERSTE(AnzahlRegisterBFerste) As Short
                    Dim ErsterReadwertString As String = ""
                    Dim LetzterReadWertString As String = ""

                    ergebnisbytesBFERSTE = MBUSRead(My.Settings.ModbusID1, 32016, Convert.ToUInt16(AnzahlRegisterBFerste))

                    ModbusProgressInProzent = 50
                    ' Only the first element is checked for the failure marker before the whole
                    ' block is used.
                    If ergebnisbytesBFERSTE(0) = 32767 Then
                        ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading String Data ID" & My.Settings.ModbusID1.ToString & " - " & Global_MBUS_Errors)
                    Else
                        Dim PVArraycounter As Integer = 0
                        ' Values come in pairs per string: the even position divided by 10 and the
                        ' odd position divided by 100. For example, raw 3805 and 812 for string 1
                        ' store 380.5 and 8.12 at index 1.
                        For i As Integer = 1 To (My.Settings.Strings1)
                            RealTime_PV_u(i + 0) = ergebnisbytesBFERSTE(PVArraycounter) / 10
                            RealTime_PV_i(i + 0) = ergebnisbytesBFERSTE(PVArraycounter + 1) / 100
                            PVArraycounter += 2
                        Next
                        Thread.Sleep(WaitMS)
                    End If
                End If

            End If

            ModbusProgressInProzent = 55
            ' A stop request that arrives while ID1 is being read skips totals and the battery
            ' reads and closes the connection, leaving the globals partly updated.
            If StopModbus Then
                IstInModbusSchleife = False
                MBUSClose()
            Else
                KumuliereEinzelneModbusWerte()
                ' Battery and grid values are read over the still-open connection right after the
                ' inverter that shares their ID.
                If My.Settings.ModbusID1 = My.Settings.ModbusIDBattSM Then MBUS_NurBatterieUndSmartSensorAuslesen()

                ModbusProgressInProzent = 60
                ' Same sequence as ID1, but with slot 2 and the ID2 settings.
                If My.Settings.ModbusID2 > 0 Then
                    Global_TempInputPower(2) = MBUS_HoleI32(My.Settings.ModbusID2, 32064, False)
                    Thread.Sleep(WaitMS)
                    If Global_TempInputPower(2) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading InputPower ID" & My.Settings.ModbusID2.ToString & " - " & Global_MBUS_Errors)

                    ModbusProgressInProzent = 64
                    If Global_MBUS_Errors.Contains("Connection is closed") Then
                        IstInModbusSchleife = False
                        ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " no connection to ID" & My.Settings.ModbusID2.ToString & " - " & Global_MBUS_Errors)
                        MBUSClose()
                        ModbusCommErrors += 1
                        Return
                    End If


                    TempActivePower(2) = MBUS_HoleI32(My.Settings.ModbusID2, 32080, False)
                    Thread.Sleep(WaitMS)
                    If TempActivePower(2) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading ActivePower ID" & My.Settings.ModbusID2.ToString & " - " & Global_MBUS_Errors)

                    ModbusProgressInProzent = 67
                    If Modbus_TagUndTotalZaehler = 0 Then
                        TempDailyEnergyYield(2) = MBUS_HoleUI32(My.Settings.ModbusID2, 32114, False)
                        Thread.Sleep(WaitMS)

                        TempAccumulatedEnergyYield(2) = MBUS_HoleUI32(My.Settings.ModbusID2, 32106, False)
                        Thread.Sleep(WaitMS)
                    End If

                    ModbusProgressInProzent = 70
                    If My.Settings.Strings2 > 0 Then
                        Dim AnzahlRegisterBFerste As Integer = My.Settings.Strings2 * 2
                        Dim ergebnisbytesBFERSTE(AnzahlRegisterBFerste) As Short
                        Dim ErsterReadwertString As String = ""
                        Dim LetzterReadWertString As String = ""

                        ergebnisbytesBFERSTE = MBUSRead(My.Settings.ModbusID2, 32016, Convert.ToUInt16(AnzahlRegisterBFerste))

                        ModbusProgressInProzent = 75
                        If ergebnisbytesBFERSTE(0) = 32767 Then
                            ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading String Data ID" & My.Settings.ModbusID2.ToString & " - " & Global_MBUS_Errors)
                        Else
                            Dim PVArraycounter As Integer = 0
                            For i As Integer = 1 To (My.Settings.Strings2)
                                ' An offset of 100 keeps the strings of inverter 2 apart from
                                ' those of inverter 1; for example, string 3 goes to index 103.
                                RealTime_PV_u(i + 100) = ergebnisbytesBFERSTE(PVArraycounter) / 10
                                RealTime_PV_i(i + 100) = ergebnisbytesBFERSTE(PVArraycounter + 1) / 100
                                PVArraycounter += 2
                            Next
                            Thread.Sleep(WaitMS)
                        End If
                    End If
                End If

                If StopModbus Then
                    IstInModbusSchleife = False
                    MBUSClose()
                Else


                    ModbusProgressInProzent = 78
                    ' Totals are rebuilt again so that slot 2 is included; the ID1 call above
                    ' still used the slot 2 values from the previous pass.
                    KumuliereEinzelneModbusWerte()
                    If My.Settings.ModbusID2 = My.Settings.ModbusIDBattSM Then MBUS_NurBatterieUndSmartSensorAuslesen()

                    ModbusProgressInProzent = 80
                    ' Same sequence as ID1, but with slot 3 and the ID3 settings.
                    If My.Settings.ModbusID3 > 0 Then
                        Global_TempInputPower(3) = MBUS_HoleI32(My.Settings.ModbusID3, 32064, False)
                        Thread.Sleep(WaitMS)
                        If Global_TempInputPower(3) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading InputPower ID" & My.Settings.ModbusID3.ToString & " - " & Global_MBUS_Errors)

                        ModbusProgressInProzent = 85
                        If Global_MBUS_Errors.Contains("Connection is closed") Then
                            IstInModbusSchleife = False
                            ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " no connection to ID" & My.Settings.ModbusID3.ToString & " - " & Global_MBUS_Errors)
                            MBUSClose()
                            ModbusCommErrors += 1
                            Return
                        End If


                        TempActivePower(3) = MBUS_HoleI32(My.Settings.ModbusID3, 32080, False)
                        Thread.Sleep(WaitMS)
                        If TempActivePower(3) = 32767 Then ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading ActivePower ID" & My.Settings.ModbusID3.ToString & " - " & Global_MBUS_Errors)

                        ModbusProgressInProzent = 87
                        If Modbus_TagUndTotalZaehler = 0 Then
                            TempDailyEnergyYield(3) = MBUS_HoleUI32(My.Settings.ModbusID3, 32114, False)
                            Thread.Sleep(WaitMS)

                            TempAccumulatedEnergyYield(3) = MBUS_HoleUI32(My.Settings.ModbusID3, 32106, False)
                            Thread.Sleep(WaitMS)
                        End If


                        ModbusProgressInProzent = 90
                        If My.Settings.Strings3 > 0 Then
                            Dim AnzahlRegisterBFerste As Integer = My.Settings.Strings3 * 2
                            Dim ergebnisbytesBFERSTE(AnzahlRegisterBFerste) As Short
                            Dim ErsterReadwertString As String = ""
                            Dim LetzterReadWertString As String = ""

                            ergebnisbytesBFERSTE = MBUSRead(My.Settings.ModbusID3, 32016, Convert.ToUInt16(AnzahlRegisterBFerste))

                            ModbusProgressInProzent = 95
                            If ergebnisbytesBFERSTE(0) = 32767 Then
                                ErrorLog("ModbusTCP " & My.Settings.InverterIP1 & " Error reading String Data ID" & My.Settings.ModbusID3.ToString & " - " & Global_MBUS_Errors)
                            Else
                                Dim PVArraycounter As Integer = 0
                                For i As Integer = 1 To (My.Settings.Strings3)
                                    ' An offset of 200 gives inverter 3 its own index range, for
                                    ' example 201 for string 1.
                                    RealTime_PV_u(i + 200) = ergebnisbytesBFERSTE(PVArraycounter) / 10
                                    RealTime_PV_i(i + 200) = ergebnisbytesBFERSTE(PVArraycounter + 1) / 100
                                    PVArraycounter += 2
                                Next
                                Thread.Sleep(WaitMS)
                            End If
                        End If
                    End If

                    If StopModbus Then
                        IstInModbusSchleife = False
                        MBUSClose()
                    Else


                        KumuliereEinzelneModbusWerte()

                        ' The battery read for ID3 has to come before the close on the next line
                        ' because it reuses the connection.
                        If My.Settings.ModbusID3 = My.Settings.ModbusIDBattSM Then MBUS_NurBatterieUndSmartSensorAuslesen()
                        MBUSClose()

                        ModbusProgressInProzent = 100
                        ' The yield globals change only when all three slots hold valid reads. The
                        ' raw value is divided by 100, so a raw 2345 becomes 23.45.
                        If (TempDailyEnergyYield(1) <> 32767) And (TempDailyEnergyYield(2) <> 32767) And (TempDailyEnergyYield(3) <> 32767) Then
                            Yield1_Today = TempDailyEnergyYield(1) / 100
                            Yield2_Today = TempDailyEnergyYield(2) / 100
                            Yield3_Today = TempDailyEnergyYield(3) / 100
                            Yield_Today = Yield1_Today + Yield2_Today + Yield3_Today
                        End If

                        If (TempAccumulatedEnergyYield(1) <> 32767) And (TempAccumulatedEnergyYield(2) <> 32767) And (TempAccumulatedEnergyYield(3) <> 32767) Then
                            Yield1_Total = TempAccumulatedEnergyYield(1) / 100
                            Yield2_Total = TempAccumulatedEnergyYield(2) / 100
                            Yield3_Total = TempAccumulatedEnergyYield(3) / 100
                            Yield_Total = Yield1_Total + Yield2_Total + Yield3_Total
                        End If

                        ' Incremented only on passes that reach this point, so aborted passes do
                        ' not advance the 11-pass yield cycle.
                        Modbus_TagUndTotalZaehler += 1
                        If Modbus_TagUndTotalZaehler > 10 Then Modbus_TagUndTotalZaehler = 0

                        Dim c As DateTime = DateTime.Now
                        ModbusSekundenGesamt += c.Subtract(a).TotalSeconds


                        If My.Settings.BatteryAvailable Then
                            ' Equal to DC input minus AC output. For example, DC 5.0 and active
                            ' 3.5 give 1.5, and the value is negative when output exceeds input.
                            Batterieladeleistung = (Inverter_ActivePower - Inverter_DCPower) * -1
                        Else
                            Batterieladeleistung = 0
                        End If

                        IstInModbusSchleife = False
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the summed DC and active power from slots 1 to 3 and derives house load from them,
    ''' so it reflects whatever each slot last held, including slots of inverters that are not
    ''' configured.
    ''' </summary>
    Public Sub KumuliereEinzelneModbusWerte()
        ' The sum is updated only when no slot holds the failure marker, so a single failed read
        ' freezes all four DC values. The raw value is divided by 1000, so 4500 becomes 4.5.
        If (Global_TempInputPower(1) <> 32767) And (Global_TempInputPower(2) <> 32767) And (Global_TempInputPower(3) <> 32767) Then
            Inverter1_DCPower = Global_TempInputPower(1) / 1000
            Inverter2_DCPower = Global_TempInputPower(2) / 1000
            Inverter3_DCPower = Global_TempInputPower(3) / 1000
            Inverter_DCPower = Inverter1_DCPower + Inverter2_DCPower + Inverter3_DCPower

        End If


        If (TempActivePower(1) <> 32767) And (TempActivePower(2) <> 32767) And (TempActivePower(3) <> 32767) Then
            Inverter1_ActivePower = TempActivePower(1) / 1000
            Inverter2_ActivePower = TempActivePower(2) / 1000
            Inverter3_ActivePower = TempActivePower(3) / 1000
            Inverter_ActivePower = Inverter1_ActivePower + Inverter2_ActivePower + Inverter3_ActivePower
        End If

        If My.Settings.SmartmeterAvailable Or My.Settings.P1Active Then
            ' House load is active output minus the grid value written by
            ' MBUS_NurBatterieUndSmartSensorAuslesen or by GARBENIXMiniDatenAuswerten. For
            ' example, 3.0 output and a grid value of 1.2 give 1.8.
            Inverter_Hauslast = Inverter_ActivePower - Inverter_Grid
        Else
            Inverter_Hauslast = 0
        End If


    End Sub
    ''' <summary>
    ''' Reads battery state of charge, working mode and grid power from ModbusIDBattSM over the
    ''' connection that the caller has already opened. In between it may command a battery mode
    ''' change based on the current price hour. Nothing is read when neither a battery nor a smart
    ''' meter is configured.
    ''' </summary>
    Public Sub MBUS_NurBatterieUndSmartSensorAuslesen()

        If My.Settings.BatteryAvailable Or My.Settings.SmartmeterAvailable Then
            Dim LUNA_SOC As Double = MBUS_HoleUI16(My.Settings.ModbusIDBattSM, 37760)
            If LUNA_SOC <> 32767 Then

                Battery_SOC = LUNA_SOC
                If Battery_SOC <> 0 Then
                    ' The raw charge value is in tenths, so 853 becomes 85.3.
                    Battery_SOC = Battery_SOC / 10
                Else
                    Battery_SOC = 0
                End If

            Else
                ErrorLog("ModbusTCP Error reading LUNA ID" & My.Settings.ModbusIDBattSM.ToString & " - " & Global_MBUS_Errors)
            End If
            Thread.Sleep(50)
            Dim BattWorkingModeInt As Integer = MBUS_HoleUI16(My.Settings.ModbusIDBattSM, 37006)
            If BattWorkingModeInt <> 32767 Then

                ModbusBatteryWorkingMode = BattWorkingModeInt
                ' The mode text is looked up only for values 0 to 10; any other mode keeps the old
                ' text while the number is still updated.
                If (ModbusBatteryWorkingMode > -1) And (ModbusBatteryWorkingMode < 11) Then
                    ModbusBatteryWorkingModeString = BATTWORKINGMODE(ModbusBatteryWorkingMode)
                End If
            Else
                ErrorLog("ModbusTCP Error reading LUNA ID" & My.Settings.ModbusIDBattSM.ToString & " - " & Global_MBUS_Errors)
            End If
            Thread.Sleep(50)

            ' A pending one-time switch-off takes precedence over price-based control.
            If My.Settings.EPEXBattery Or BatterieModusEinmaligAusschalten Then
                If BatterieModusEinmaligAusschalten Then
                    BatterieModusAufMaximalenEigenverbrauchStellen()
                Else
                    ' The EPEX table is indexed by DayOfYear times 24 plus the hour. For example,
                    ' day 10 covers indexes 240 to 263, and at 14:00 the current index is 254.
                    Dim TageshochpreisStundeab As Integer = (Now.DayOfYear * 24)
                    Dim TageshochpreisStundeBis As Integer = TageshochpreisStundeab + 23

                    Dim TageshochPreis As Double = 0
                    For h = TageshochpreisStundeab To TageshochpreisStundeBis
                        ' Finds the highest market price of the current day, which sets the span
                        ' against the current price.
                        If EPEX(h).marketprice > TageshochPreis Then TageshochPreis = EPEX(h).marketprice
                    Next

                    Dim e As Integer = (Now.DayOfYear * 24) + Now.Hour

                    BatteryLog("Höchstwert: " & TageshochPreis.ToString & " | Ab Spanne: " & My.Settings.EPEXRankingMinPriceSpan.ToString & " | Aktuelle Spanne: " & (TageshochPreis - EPEX(e).marketprice).ToString & " | Marktpreis Stunde:" & EPEX(e).marketprice.ToString)
                    ' Charging by time of use is allowed only when the current rank is below the
                    ' threshold and is neither 0 nor 100, charge is below the maximum, and the
                    ' day's high exceeds the current price by more than the minimum span. For
                    ' example, a high of 30 and a current price of 12 give a span of 18.
                    If EPEX(e).ranking < My.Settings.EPEXRankingBATTSchwelle And EPEX(e).ranking <> 0 And EPEX(e).ranking <> 100 And Battery_SOC < My.Settings.EPEXBatteryMaxSOC And My.Settings.EPEXRankingMinPriceSpan < TageshochPreis - EPEX(e).marketprice Then
                        ' A threshold of 0 turns off the price cap, and a current price at or
                        ' above a non-zero cap disables the charge window.
                        If My.Settings.EPEXBatteryPreisSchwelle <> 0 And EPEX(e).marketprice >= My.Settings.EPEXBatteryPreisSchwelle Then
                            BatteryLog("aus - preis zu hoch")
                            ' Switches only when the reported mode is 9 or 6, so no write is sent
                            ' when the battery is already in another mode.
                            If ModbusBatteryWorkingMode = 9 Or ModbusBatteryWorkingMode = 6 Then BatterieModusAufMaximalenEigenverbrauchStellen()
                        Else
                            BatteryLog("ein")
                            ' Switches to TOU only from mode 7 or 4, so a repeated pass with the
                            ' same decision does not send the command again.
                            If ModbusBatteryWorkingMode = 7 Or ModbusBatteryWorkingMode = 4 Then BatterieModusAufTOUStellen()
                        End If
                    Else
                        BatteryLog("aus")
                        If ModbusBatteryWorkingMode = 9 Or ModbusBatteryWorkingMode = 6 Then BatterieModusAufMaximalenEigenverbrauchStellen()
                    End If
                End If
            End If

            Dim DTSU_GridPower As Double = MBUS_HoleI32(My.Settings.ModbusIDBattSM, 37113, False)
            If DTSU_GridPower <> 32767 Then

                ' The raw grid value is divided by 1000 and feeds the house-load formula in
                ' KumuliereEinzelneModbusWerte.
                Inverter_Grid = DTSU_GridPower / 1000
            Else
                ErrorLog("ModbusTCP Error reading DTSU ID" & My.Settings.ModbusIDBattSM.ToString & " - " & Global_MBUS_Errors)
            End If
            Thread.Sleep(50)

        End If
    End Sub
    ''' <summary>
    ''' Calls HoleAlleDatenVonFronius about every 5 seconds plus the request time, and
    ''' FroniusActiveSignal is true only during the first half of each cycle.
    ''' </summary>
    Public Sub BGW_Fronius_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGW_Fronius.DoWork
        Do Until StopModbus
            FroniusActiveSignal = True
            HoleAlleDatenVonFronius()
            Thread.Sleep(2500)
            FroniusActiveSignal = False
            Thread.Sleep(2500)
        Loop
    End Sub
    ''' <summary>
    ''' Runs once per start of the worker: price sources 0, 1 and 3 use Get_EPex_now, and 2 uses
    ''' HoleTibberJSON for today and then tomorrow. The ranking is recomputed after each successful
    ''' load. The 10-minute sleep delays the end of the run, not a repeat.
    ''' </summary>
    Public Sub BGW_EPEX_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGW_EPEX.DoWork
        Select Case My.Settings.EPEXLand
            Case 0, 1, 3
                Get_EPex_now()
                BerechneEPEXRanking()
            Case 2
                Dim TibberJson As String = HoleTibberJSON("today")
                ' An empty response is the only failure case checked, and the other day is still
                ' attempted.
                If TibberJson <> "" Then
                    VerarbeiteTibberPreise(TibberJson)
                    BerechneEPEXRanking()
                Else
                    ErrorLog("ERROR getting Tibber Prices")

                End If
                TibberJson = HoleTibberJSON("tomorrow")
                If TibberJson <> "" Then
                    VerarbeiteTibberPreise(TibberJson)
                    BerechneEPEXRanking()
                Else
                    ErrorLog("ERROR getting Tibber Prices")

                End If
        End Select

        Thread.Sleep(600000)
    End Sub

    ''' <summary>
    ''' Polls the /all endpoint of InverterIP1 every 5 seconds until StopModbus is set. Any
    ''' exception from the download or the parsing is logged and the loop carries on.
    ''' </summary>
    Public Sub BGW_Mini_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGW_Mini.DoWork
        Do Until StopModbus
            Try
                Dim Response As String = NWC.DownloadString("http://" & My.Settings.InverterIP1 & "/all")
                GARBENIXMiniDatenAuswerten(Response)
                NWC.Dispose()

            Catch ex As Exception
                ErrorLog("GARBENIX.mini on " & My.Settings.InverterIP1 & " - " & ex.Message)
                NWC.Dispose()
            End Try
            Thread.Sleep(5000)
        Loop

    End Sub
    Public Sub BGW_Sureplus_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGW_Sureplus.DoWork
        BerechneUndSchalteUeberschuss()
    End Sub
    ''' <summary>
    ''' A data source of 0 ends the worker at once. Otherwise every pass reads and evaluates the
    ''' wallbox status, and the switching logic runs only when WallboxSchaltCounter is 2, which is
    ''' once in every 8 passes.
    ''' </summary>
    Public Sub BGW_GOE_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGW_GOE.DoWork

        If My.Settings.GOE_DATASOURCE = 0 Then Exit Sub
        Do Until StopModbus
            Try
                Wallboxdatenauswerten(GetWallboxStatus())
                Thread.Sleep(2000)
                If WallboxSchaltCounter = 2 Then
                    WallboxUeberschussberechnenUndStartenOderStoppen()

                    GoeCounter += 1
                    ' Wraps above 32000, so the counter stays within Short range.
                    If GoeCounter > 32000 Then GoeCounter = 0

                End If

            Catch ex As Exception
                ErrorLog("Wallbox - " & ex.Message)
                NWC.Dispose()
            End Try
            ' The counter advances after a failed pass too, so the switching slot comes round.
            WallboxSchaltCounter += 1
            If WallboxSchaltCounter > 7 Then WallboxSchaltCounter = 0
            Thread.Sleep(5000)
        Loop

    End Sub
    ''' <summary>
    ''' Copies values out of a JSON object into the same globals that the Modbus path fills.
    ''' Required keys are read directly, so a missing key throws KeyNotFoundException, which the
    ''' caller's Try logs. Optional keys are tested first by searching the raw text.
    ''' </summary>
    Public Sub GARBENIXMiniDatenAuswerten(Global_AbfrageString As String)
        If Global_AbfrageString = "" Then
            ErrorLog("GARBENIX.mini data on " & My.Settings.InverterIP1 & " empty")
            Exit Sub
        End If
        ' A body that contains "(404)" or "ERROR" anywhere is rejected before any global is
        ' changed.
        If Global_AbfrageString.Contains("(404)") Or Global_AbfrageString.Contains("ERROR") Then
            ErrorLog("GARBENIX.mini on " & My.Settings.InverterIP1 & " ERROR or 404")
            Exit Sub
        End If

        Dim jss As New Script.Serialization.JavaScriptSerializer()
        Dim Result2 As Dictionary(Of Object, Object) = jss.Deserialize(Of Dictionary(Of Object, Object))(Global_AbfrageString)


        Yield_Today = Result2("Inverter_YieldToday")
        Yield_Total = Result2("Inverter_TotalYield")

        Inverter_ActivePower = Result2("Inverter_ActivePower")
        Inverter_Grid = Result2("PowerMeter_ActivePower")

        Battery_SOC = Result2("BatterySOC")
        Inverter_DCPower = Result2("Inverter_InputPower")
        Inverter_Hauslast = Result2("Houseload")

        If Global_AbfrageString.Contains("DC_YieldToday") Then YieldALL_Today = Result2("DC_YieldToday")
        If Global_AbfrageString.Contains("Inverter1_InputPower") Then
            Inverter1_DCPower = Result2("Inverter1_InputPower")
            If Inverter1_DCPower > 100000 Then Inverter1_DCPower = 0
            Inverter2_DCPower = Result2("Inverter2_InputPower")
            If Inverter2_DCPower > 100000 Then Inverter2_DCPower = 0
        End If

        If Global_AbfrageString.Contains("GOE_CHARGINGPOWER") Then
            ' This writes the received override into the application settings in memory.
            My.Settings.GOE_MANUAL_SWITCH_OVERRIDE = Result2("GOE_MANUAL_SWITCH_OVERRIDE")

            ' The same raw charging value is stored twice: divided by 1000 in one global and
            ' unscaled in the other.
            GOE_DATAVONBOPV_CHARGINGPOWER = CDbl(Result2("GOE_CHARGINGPOWER")) / 1000
            GOE_DATAFROMGOE_CHARGINGPOWER = Result2("GOE_CHARGINGPOWER")
            GOE_SWITCHSTATUS = Result2("GOE_SWITCHSTATUS")

            GOE_DATAFROMGOE_CAR = Result2("GOE_CAR")
            GOE_DATAVONBOPV_CAR = GOE_DATAFROMGOE_CAR
        End If
        If Inverter1_DCPower > 400 Then Inverter1_DCPower = 0.01
        If Inverter1_ActivePower > 400 Then Inverter1_ActivePower = 0.01

        ' Balcony values come from this response only when no separate balcony IP is set. The raw
        ' input is divided by 1000, and slots 2 and 3 are zeroed so that the total equals slot 1.
        If My.Settings.BalconiIP1 = "" Then
            Balcony1_DCPower = Result2("Balcony_InputPower")
            Balcony1_DCPower = Balcony1_DCPower / 1000
            Balcony2_DCPower = 0
            Balcony3_DCPower = 0
            Balcony_DCPower = Balcony1_DCPower

            If Global_AbfrageString.Contains("BalconyLabel") Then
                My.Settings.BalconyName1 = Result2("BalconyLabel").ToString
                My.Settings.BalconyName2 = ""
            End If

        End If

        If My.Settings.BatteryAvailable Then
            ' Same DC-minus-output formula as the Modbus path, applied to the values just
            ' received.
            Batterieladeleistung = (Inverter_ActivePower - Inverter_DCPower) * -1
        Else
            Batterieladeleistung = 0
        End If

    End Sub
    ''' <summary>
    ''' Stores the host computer's battery percentage in GlobalBatStand. A return of 0 from
    ''' GetSystemPowerStatus means the call failed, and it is recorded as 101, a value outside the 0
    ''' to 100 percent range.
    ''' </summary>
    Public Sub PruefeBatteriestand()

        Dim systemPP As SYSTEM_POWER_STATUS
        Dim battLifePC As Integer
        If GetSystemPowerStatus(systemPP) = 0 Then
            battLifePC = 101
        Else
            battLifePC = systemPP.BatteryLifePercent
        End If
        GlobalBatStand = battLifePC
    End Sub

End Module
