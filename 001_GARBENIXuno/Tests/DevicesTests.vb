Imports System.Net.Sockets

''' <summary>
''' Tests of the readers for inverters, meters, balcony devices, the wallbox and surplus switches.
''' Each test runs against a Geraet built from a script of register values and HTTP replies, then
''' checks the module-level values the readers fill.
''' </summary>
Public Class DevicesTests
    ''' <summary>
    ''' S is the program's shared settings object. xUnit builds a new DevicesTests for each test, so
    ''' the constructor below resets it and the shared readings before every test.
    ''' </summary>
    Private ReadOnly S As uno.My.MySettings = uno.My.Settings

    Public Sub New()
        CDrive.Neu()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        StopModbus = False
        For i = 1 To 3
            Global_TempInputPower(i) = 0 : TempActivePower(i) = 0 : TempDailyEnergyYield(i) = 0 : TempAccumulatedEnergyYield(i) = 0
        Next
        Inverter2_DCPower = 0 : Inverter3_DCPower = 0 : Inverter2_ActivePower = 0 : Inverter3_ActivePower = 0
        Inverter2_Grid = 0 : Inverter3_Grid = 0 : Yield2_Today = 0 : Yield3_Today = 0 : Yield2_Total = 0 : Yield3_Total = 0
        S.InverterIP1 = "127.0.0.1" : S.InverterIP2 = "" : S.InverterIP3 = ""
        S.ModbusID1 = 1 : S.ModbusID2 = 0 : S.ModbusID3 = 0 : S.ModbusIDBattSM = 1
        S.BatteryAvailable = True : S.SmartmeterAvailable = True : S.P1Active = False : S.EPEXBattery = False
    End Sub

    ''' <summary>
    ''' Fills today's 24 slots of EPEX, indexed day of year × 24 + hour, with price 5 and rank 50.
    ''' It then makes the next hour cost 30 and gives the current hour rank rangJetzt. On day 100 at
    ''' 14 o'clock, slots 2400 to 2423 are set, 2415 gets price 30 and 2414 gets the rank. At 23
    ''' o'clock the Mod 24 puts price 30 on slot 2400 of the same day.
    ''' </summary>
    Private Shared Sub Preise(rangJetzt As Integer)
        Dim ab = Now.DayOfYear * 24
        For h = ab To ab + 23
            EPEX(h).marketprice = 5 : EPEX(h).ranking = 50
        Next
        EPEX(ab + (Now.Hour + 1) Mod 24).marketprice = 30
        EPEX(ab + Now.Hour).ranking = rangJetzt
    End Sub

    ''' <summary>
    ''' Rounds to six decimals so that scaled readings such as 5230 / 1000 compare equal to the
    ''' literal 5.23 despite binary floating-point error.
    ''' </summary>
    Private Shared Function R(ParamArray werte() As Double) As Double()
        Return werte.Select(Function(w) Math.Round(w, 6)).ToArray
    End Function

    <Fact>
    Sub Huawei_liest_Register_und_schreibt_Batteriemodus()
        ' The expected values are the register contents scaled. Powers 5230 and 4100 are divided
        ' by 1000 and yields 2345 and 4600069 by 100. SOC 853 and voltage 3875 are divided by 10,
        ' and current 912 by 100. The house load 5.6 is active power 4.1 minus grid -1.5.
        Using g As New Geraet("reg 1 32064 i32 5230
reg 1 32080 i32 4100
reg 1 32114 u32 2345
reg 1 32106 u32 4600069
reg 1 32016 i16 3875
reg 1 32017 i16 912
reg 1 32018 i16 3801
reg 1 32019 i16 845
reg 1 37760 u16 853
reg 1 37006 u16 4
reg 1 37113 i32 -1500")
            S.ModbusPort = g.ModbusPort : S.Strings1 = 2 : Modbus_TagUndTotalZaehler = 0
            ' With price-driven battery control on and the current hour ranked 10, below the rank
            ' threshold 20, the test expects a write of 5 to register 47086 of unit 1 in the
            ' device log.
            S.EPEXBattery = True : S.EPEXRankingBATTSchwelle = 20 : S.EPEXRankingMinPriceSpan = 5 : S.EPEXBatteryMaxSOC = 90 : S.EPEXBatteryPreisSchwelle = 0
            Preise(10)
            HoleHuaweiModbusDaten()
            Assert.Equal({5.23, 4.1, 23.45, 46000.69, 85.3, -1.5, 5.6}, R(Inverter_DCPower, Inverter_ActivePower, Yield_Today, Yield_Total, Battery_SOC, Inverter_Grid, Inverter_Hauslast))
            Assert.Equal({387.5, 9.12, 380.1, 8.45}, R(RealTime_PV_u(1), RealTime_PV_i(1), RealTime_PV_u(2), RealTime_PV_i(2)))
            Assert.Equal(4, ModbusBatteryWorkingMode)
            Assert.Contains("modbus unit 1 write 47086 = 5", g.Log)
        End Using
    End Sub

    <Fact>
    Sub Modbus_geschlossener_Port_zaehlt_Fehler()
        ' Nothing is expected to listen on FreierPort(), so the read fails and must add exactly
        ' one to ModbusCommErrors.
        S.ModbusPort = FreierPort()
        Dim vorher = ModbusCommErrors
        HoleHuaweiModbusDaten()
        Assert.Equal(vorher + 1, ModbusCommErrors)
    End Sub

    <Fact>
    Sub SMA_liest_Register()
        ' Unit 3 of the SMA map. DC 4 matches 2500 plus 1500 over 1000, and house load 2.6 is 3.8
        ' minus grid 1.2. The total yield 4600069 is divided by 1000 here, not by 100 as for
        ' Huawei. Battery power -1.5 matches 1500 in 31395 with a minus sign, and temperatures 452
        ' and 253 are divided by 10.
        Using g As New Geraet("reg 3 30773 u32 2500
reg 3 30961 u32 1500
reg 3 30967 u32 0
reg 3 30973 u32 0
reg 3 30775 u32 3800
reg 3 30865 i32 0
reg 3 30867 i32 1200
reg 3 30535 u32 12500
reg 3 30529 u32 4600069
reg 3 30201 u32 307
reg 3 30769 u32 8250
reg 3 30771 u32 35120
reg 3 30845 u32 85
reg 3 31393 u32 0
reg 3 31395 u32 1500
reg 3 30953 i32 452
reg 3 30849 i32 253")
            S.ModbusPort = g.ModbusPort : S.Strings1 = 1 : S.RecordStringData = True : S.Datenquelle = 5
            HoleSMAModbusDaten(S.InverterIP1, 3, 1)
            Assert.Equal({4, 3.8, 1.2, 2.6, 12.5, 4600.069, 85, -1.5}, R(Inverter_DCPower, Inverter_ActivePower, Inverter_Grid, Inverter_Hauslast, Yield_Today, Yield_Total, Battery_SOC, Batterieladeleistung))
            Assert.Equal({351.2, 8.25, 45.2, 307, 25.3}, R(RealTime_PV_u(1), RealTime_PV_i(1), SMA_Inverter_Temperature(1), SMA_Status_Inverter, SMA_BatterieTemperature))
        End Using
    End Sub

    <Fact>
    Sub SMA_Zaehler_per_UDP_wenn_Modbus_keinen_Netzwert_hat()
        ' Only the grid register is set, to the smallest i32 value. The test expects
        ' HoleSMAModbusDaten to leave BGW_SMAMulticast running and the grid value to come from the
        ' UDP packets sent below.
        Using g As New Geraet("reg 3 30867 i32 -2147483648")
            S.ModbusPort = g.ModbusPort : S.Datenquelle = 5 : Inverter_Grid = 0
            HoleSMAModbusDaten(S.InverterIP1, 3, 1)
            ' A 600-byte packet, zero except for the four bytes set next; the test expects the
            ' worker to take grid 1.5 from it.
            Dim paket(599) As Byte
            paket.SetValue(CByte(2), 101) : paket.SetValue(CByte(4), 102) : paket.SetValue(CByte(&H3A), 106) : paket.SetValue(CByte(&H98), 107)
            Using sender As New UdpClient
                ' Packets go to loopback port 9522 every 100 ms until the worker finishes or ten
                ' seconds pass, so a worker that misses the first packet still gets later ones.
                ' The assertion runs either way.
                Dim bis = Now.AddSeconds(10)
                Do While BGW_SMAMulticast.IsBusy And Now < bis
                    sender.Send(paket, paket.Length, "127.0.0.1", 9522)
                    Threading.Thread.Sleep(100)
                Loop
            End Using
            Assert.Equal(1.5, Inverter_Grid)
        End Using
    End Sub

    <Fact>
    Sub SMA_Zaehler_ohne_Pakete_endet_beim_Stopp()
        Using g As New Geraet("reg 3 30867 i32 -2147483648")
            S.ModbusPort = g.ModbusPort : S.Datenquelle = 5
            HoleSMAModbusDaten(S.InverterIP1, 3, 1)
            ' No packet is sent here, so only StopModbus can end the listening worker. WarteBis is
            ' given the condition that it is no longer busy.
            StopModbus = True
            WarteBis(Function() Not BGW_SMAMulticast.IsBusy)
        End Using
    End Sub

    <Fact>
    Sub Universal_Modbus_liest_Register_der_Vorlage()
        ' The same registers and values as the Huawei test, read through the OWN MODBUS DEFINITION
        ' preset, so the expected results equal that test's values and scales.
        Using g As New Geraet("reg 1 32064 i32 5230
reg 1 32080 i32 4100
reg 1 32114 u32 2345
reg 1 32106 u32 4600069
reg 1 37760 u16 853
reg 1 37113 i32 -1500")
            S.ModbusPort = g.ModbusPort
            LadeModbusPreset("OWN MODBUS DEFINITION")
            HoleUniversalModbus(S.InverterIP1, S.ModbusID1, 1)
            Assert.Equal({5.23, 4.1, 23.45, 46000.69, 85.3, -1.5, 5.6}, R(Inverter_DCPower, Inverter_ActivePower, Yield_Today, Yield_Total, Battery_SOC, Inverter_Grid, Inverter_Hauslast))
        End Using
    End Sub

    <Fact>
    Sub Universal_Modbus_liest_zweiten_Wechselrichter_an_seiner_Adresse()
        ' The registers sit on unit 2 and inverter 1 has no address. Results land in the Inverter2
        ' fields: 1000 and 900 divided by 1000, 500 and 9000 divided by 100.
        Using g As New Geraet("reg 2 32064 i32 1000
reg 2 32080 i32 900
reg 2 32114 u32 500
reg 2 32106 u32 9000")
            S.ModbusPort = g.ModbusPort : S.InverterIP1 = "" : S.InverterIP2 = "127.0.0.1" : S.ModbusID2 = 2
            LadeModbusPreset("OWN MODBUS DEFINITION")
            HoleUniversalModbus(S.InverterIP2, S.ModbusID2, 2)
            Assert.Equal({1, 0.9, 5, 90}, R(Inverter2_DCPower, Inverter2_ActivePower, Yield2_Today, Yield2_Total))
        End Using
    End Sub

    <Fact>
    Sub Fronius_mit_Batterie()
        ' The reply fixes the expected numbers. P_PV 4000 gives DC 4, P_Grid -2000 gives grid 2,
        ' P_Load -800 gives house load 0.8 and P_Akku -1200 gives battery power 1.2; each has its
        ' sign turned and is divided by 1000. E_Day and E_Total are divided by 1000 as well.
        Using g As New Geraet("get /solar_api/v1/GetPowerFlowRealtimeData.fcgi {""Body"":{""Data"":{""Inverters"":{""1"":{""Battery_Mode"":""normal"",""DT"":1,""E_Day"":12500,""P"":3000,""SOC"":85.5}},""Site"":{""BackupMode"":false,""E_Day"":12500,""E_Total"":4600069,""P_Akku"":-1200,""P_Grid"":-2000,""P_Load"":-800,""P_PV"":4000,""rel_Autonomy"":100,""rel_SelfConsumption"":60}}}}")
            S.InverterIP1 = g.Adresse
            HoleAlleDatenVonFronius()
            Assert.Equal({4, 4, 2, 0.8, 1.2, 12.5, 4600.069, 85.5}, R(Inverter_DCPower, Inverter_ActivePower, Inverter_Grid, Inverter_Hauslast, Batterieladeleistung, Yield_Today, Yield_Total, Battery_SOC))
            Assert.Equal("normal", ModbusBatteryWorkingModeString)
            ' With FRONIUSLOAD 1 inverter 2 adds its PV power to the house load of inverter 1; a
            ' failing inverter 1 must not let that sum grow from cycle to cycle.
            S.FRONIUSLOAD = 1 : S.InverterIP2 = g.Adresse
            HoleAlleDatenVonFronius()
            ' Inverter 1 now points at an address the script does not serve, so its next two reads
            ' fail while inverter 2 still answers.
            S.InverterIP1 = "http://" & g.Adresse & "/weg"
            HoleAlleDatenVonFronius()
            HoleAlleDatenVonFronius()
            ' 4.8 is inverter 1's last load of 0.8 plus inverter 2's 4 kW counted once; adding 4
            ' again on each of the two failed cycles would give 12.8.
            Assert.Equal(4.8, Math.Round(Inverter_Hauslast, 6))
        End Using
    End Sub

    <Fact>
    Sub P1_Zaehler_Netz_und_Hauslast()
        ' The meter's -1200 W becomes grid 1.2 kW with the sign turned. The house load 1.8 is the
        ' active power 3 set here minus that 1.2.
        Using g As New Geraet("get /api/v1/data {""active_power_w"": -1200, ""total_power_import_kwh"": 1234.5}")
            S.P1IP = g.Adresse : S.P1Active = True : Inverter_ActivePower = 3
            HoleP1MeterDaten()
            ' The completion handler is called directly, with Nothing for sender and arguments, to
            ' take over what HoleP1MeterDaten read.
            BGW_P1_RunWorkerCompleted(Nothing, Nothing)
            Assert.Equal({1.2, 1.8}, R(Inverter_Grid, Inverter_Hauslast))
        End Using
    End Sub

    ''' <summary>
    ''' One canned reply per path, shared by both balcony tests; each device type reads one of these
    ''' paths.
    ''' </summary>
    Private Const Balkone = "get /report {""power"":101.5,""relay"":true}
get /rpc/Switch.GetStatus?id=0 {""id"":0,""output"":true,""apower"":102}
get /meter/0 {""power"":103,""is_valid"":true}
get /rpc/Switch.GetStatus?id=1 {""id"":1,""apower"":105}
get /rpc/Switch.GetStatus?id=2 {""id"":2,""apower"":106}
get /rpc/Switch.GetStatus?id=3 {""id"":3,""apower"":107}
get /rpc/EM.GetStatus?id=0 {""id"":0,""total_act_power"":-108}
get /rpc/Shelly.GetStatus?id=0 {""switch:0"":{""id"":0,""apower"":109.5,""voltage"":230}}
get /rpc/Shelly.GetStatus?id=1 {""switch:0"":{""id"":0,""apower"":110,""voltage"":230}}
get /emeter/0 {""power"":111}
get /emeter/1 {""power"":112}
get /all {""Inverter_InputPower"":0.113,""BatterySOC"":54}
get /rpc/EM1.GetStatus?id=0 {""id"":0,""act_power"":114}"

    <Fact>
    Sub Balkonkraftwerke_alle_Geraetetypen()
        Using g As New Geraet(Balkone)
            ' Fifteen slots so that the index is the device type; slot 0 is never filled and stays
            ' 0.
            Dim watt(14) As Double
            For typ = 1 To 14
                watt(typ) = ErmittleBalkonKraftwerksErtrag_Generell(g.Adresse, typ)
            Next
            ' Type 4 expects 102, like type 2. Type 8 gives 108 from -108. Type 13 gives 113 from
            ' the 0.113 in the /all reply.
            Assert.Equal({0, 101.5, 102, 103, 102, 105, 106, 107, 108, 109.5, 110, 111, 112, 113, 114}, R(watt))
        End Using
    End Sub

    <Fact>
    Sub Balkonkraftwerke_erst_ueber_Schwelle_angezeigt()
        Using g As New Geraet(Balkone)
            S.BalconiIP1 = g.Adresse : S.BalconiIP2 = g.Adresse : S.BalconiIP3 = g.Adresse
            ' Types 2, 3 and 11 read 102, 103 and 111 W. With threshold 102, balcony 1 at exactly
            ' 102 shows 0, so only values above the threshold count. The total 0.214 kW sums the
            ' two shown values, 103 and 111.
            S.BalconyDevice1 = 2 : S.BalconyDevice2 = 3 : S.BalconyDevice3 = 11 : S.SHOWBALCONYFROMWATT = 102
            ErmittleBalkonKraftwerksErtrag()
            Assert.Equal({0, 0.103, 0.111, 0.214}, R(Balcony1_DCPower, Balcony2_DCPower, Balcony3_DCPower, Balcony_DCPower))
        End Using
    End Sub

    <Fact>
    Sub GoE_Status_und_Laden_nach_Einspeisung()
        ' The status reply carries $amp and $frc, which the set line takes from /api/set requests.
        ' The re-read at the end therefore expects amp 8 and frc 1, as the program sent them.
        Using g As New Geraet("var amp 6
var frc 0
get /api/status {""amp"":$amp,""psm"":2,""frc"":$frc,""fna"":""go-e"",""modelStatus"":2,""car"":2,""err"":0,""tpa"":4140}
set /api/set amp=$amp frc=$frc")
            S.GOE_IP = g.Adresse : S.GOE_DATASOURCE = 3 : S.GOE_MANUAL_SWITCH_OVERRIDE = 0 : S.GOE_TIMEFROM = "00:00" : S.GOE_TIMETO = "23:59"
            S.FullChargeLater = False : S.GOE_MAXAMPERE = 16 : S.GOE_LIMITTO1Phase = False : S.GOE_FRC = False : S.BatteryAvailable = False
            Wallboxdatenauswerten(GetWallboxStatus())
            ' psm 2 in the reply is expected back as 3, and tpa 4140 as 4.14 kW.
            Assert.Equal({6, 3, 0, 2, 4.14}, R(GOE_DATAFROMGOE_AMPERE, GOE_DATAFROMGOE_PSM, GOE_DATAFROMGOE_FRC, GOE_DATAFROMGOE_CAR, GOE_DATAFROMGOE_CHARGINGPOWER))
            Assert.Equal("0", GOE_DATAFROMGOE_ERR)
            ' With DC 5 and grid 2, the surplus step is expected to send psm 2, 8 A and frc 0;
            ' with DC 0 after it, it sends frc=1.
            Inverter_DCPower = 5 : Inverter_Grid = 2
            WallboxUeberschussberechnenUndStartenOderStoppen()
            Assert.Contains("http GET /api/set?psm=2&amp=8&frc=0", g.Log)
            Inverter_DCPower = 0
            WallboxUeberschussberechnenUndStartenOderStoppen()
            Assert.Contains("http GET /api/set?frc=1", g.Log)
            Wallboxdatenauswerten(GetWallboxStatus())
            Assert.Equal({8, 1}, {GOE_DATAFROMGOE_AMPERE, GOE_DATAFROMGOE_FRC})
        End Using
    End Sub

    <Fact>
    Sub Ueberschuss_schaltet_je_Modus_ein_und_aus()
        Using g As New Geraet("var pow 0
get /aircon/get_control_info ret=OK,pow=$pow,mode=3,stemp=22,f_rate=A,f_dir=0
set /aircon/set_control_info pow=$pow
set /relay/1
set /relay/0
set /relay
set /x5")
            ' A fresh array of 36 rules, so entries 6 to 35 keep default values.
            ReDim Sureplus(35)
            For i = 1 To 5
                ' Rule i gets mode i and device type i, all at the same address, with no time
                ' window and a last switch-on an hour ago.
                Sureplus(i).IP = g.Adresse : Sureplus(i).SurePlusMode = i : Sureplus(i).DeviceType = i
                Sureplus(i).AllowedFrom = "" : Sureplus(i).AllowedTo = "" : Sureplus(i).LastSwitchOnTime = Now.AddHours(-1)
            Next
            Sureplus(1).Kanal = 1 : Sureplus(1).BattConditionOn = 70 : Sureplus(1).BattConditionOff = 30
            Sureplus(2).EnergyRequiredDC = 2 : Sureplus(3).EnergyRequiredGrid = 2 : Sureplus(4).AllowedFrom = "23:59" : Sureplus(4).AllowedTo = "00:00"
            Sureplus(5).PriceRanking = 20 : Sureplus(5).IP = "http://" & g.Adresse & "/x5"
            S.DISABLESUREPLUSSOUTSIDETIMES = 0
            Battery_SOC = 80 : Inverter_DCPower = 3 : Inverter_Grid = 1 : Preise(10)
            BGW_Sureplus_DoWork(Nothing, Nothing)
            ' The log so far holds only the first pass. aus takes just what the second pass adds,
            ' so each group of assertions sees one pass.
            Dim ein = g.Log
            Battery_SOC = 20 : Inverter_DCPower = 1 : Inverter_Grid = 3 : Preise(30) : Sureplus(4).AllowedFrom = "" : Sureplus(4).AllowedTo = ""
            BGW_Sureplus_DoWork(Nothing, Nothing)
            Dim aus = g.Log.Substring(ein.Length)
            Assert.All({"/relay/1?turn=on", "/relay?state=1", "/relay/0?turn=off", "set_control_info?pow=0", "/x5"}, Sub(a) Assert.Contains(a, ein))
            Assert.All({"/relay/1?turn=off", "/relay?state=0", "/relay/0?turn=on", "set_control_info?pow=1"}, Sub(a) Assert.Contains(a, aus))
            ' Entry 5, the only one at /x5, has rank limit 20. It gets a request in the first
            ' pass, when the hour ranks 10, and none in the second, when it ranks 30.
            Assert.DoesNotContain("/x5", aus)
        End Using
    End Sub

    <Fact>
    Sub Ueberschuss_unerreichbares_Geraet_zaehlt_Fehler()
        ' The worker runs in the system culture; here one that puts the month first.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        ReDim Sureplus(35)
        ' Nothing is expected to listen on that port, so one pass must count exactly one
        ' connection error for this rule.
        Sureplus(1).IP = "127.0.0.1:" & FreierPort() : Sureplus(1).SurePlusMode = 4 : Sureplus(1).DeviceType = 1
        Sureplus(1).AllowedFrom = "" : Sureplus(1).AllowedTo = ""
        BGW_Sureplus_DoWork(Nothing, Nothing)
        Assert.Equal(1, Sureplus(1).ConnectionErrors)
    End Sub
End Class
