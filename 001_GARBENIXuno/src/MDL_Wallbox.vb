' Decides whether the wallbox should charge and at what current, then sends the matching start or
' stop command over its HTTP interface. WallboxUeberschussberechnenUndStartenOderStoppen picks a
' mode from GOE_DATASOURCE and sets the shared GOE_SWITCHSTATUS. It writes the chosen current and
' phase count into My.Settings, then calls WallboxStart or WallboxStop. Wallboxdatenauswerten
' parses the JSON from GetWallboxStatus into the module-level GOE_DATAFROMGOE_* values; the
' feed-in mode calls it first so the car's present draw counts as available. Failed requests set
' goeMessage and go to ErrorLog.
Option Strict On
Option Explicit On

Imports System.Math
Imports System.Web.Script.Serialization

Module MDL_Wallbox

    Public Function GetWallboxStatus() As String

        ' The filter asks for exactly the eight keys Wallboxdatenauswerten reads, with 4000 passed
        ' as the timeout; the raw reply is returned unchecked.
        Dim urlstring As String = "http://" + My.Settings.GOE_IP & "/api/status?filter=amp,psm,frc,fna,modelStatus,car,err,tpa"
        Dim result As String
        result = RendaLia.BODownloadGETJSON(urlstring, 4000)

        Return result

    End Function

    Public Function WallboxStop() As String
        ' frc=1 is the stop value; the reply is only scanned for the substring "ERROR", and it is
        ' returned whether or not that matched.
        Dim urlstring As String = "http://" + My.Settings.GOE_IP & "/api/set?frc=1"
        Dim result As String
        result = RendaLia.BODownloadGETJSON(urlstring, 4000)
        If result.Contains("ERROR") Then
            Call ErrorLog("Stop: Go-e Wallbox on " + My.Settings.GOE_IP + " does not respond")
            goeMessage = "Stop: Go-e Wallbox on " + My.Settings.GOE_IP + " does not respond"
        Else
        End If
        Return result
    End Function

    Public Function WallboxStart(ByVal Ampere As Integer, ByVal PSM As Integer) As String
        ' Phase mode is clamped to 1 or 2. Callers pass the stored phase count 1 or 3, so 3
        ' becomes 2, which Wallboxdatenauswerten maps back to 3 when reading.
        If PSM < 1 Then
            PSM = 1
        End If
        If PSM > 2 Then
            PSM = 2
        End If

        Dim FRC_TEXT As String = "0"
        If My.Settings.GOE_FRC Then
            FRC_TEXT = "2"
        End If


        ' Example: Ampere 16 and PSM 3 with GOE_FRC off give the query psm=2&amp=16&frc=0.
        Dim urlstring As String = "http://" + My.Settings.GOE_IP & "/api/set?psm=" + PSM.ToString + "&amp=" + Ampere.ToString + "&frc=" + FRC_TEXT
        Dim result As String
        result = RendaLia.BODownloadGETJSON(urlstring, 4000)
        If result.Contains("ERROR") Then
            Call ErrorLog("Start: Go-e Wallbox on " + My.Settings.GOE_IP + " does not respond")
            goeMessage = "Start: Go-e Wallbox on " + My.Settings.GOE_IP + " does not respond"
        Else
        End If
        Return result
    End Function

    Public Sub Wallboxdatenauswerten(ByVal JSONString As String)
        ' A reply without "amp", such as the error text of a failed request, counts as no contact.
        ' frc is set to 3, outside the 0 to 2 range noted below, and the error counter rises. All
        ' other values keep what was last parsed.
        If Not JSONString.Contains("amp") Then
            goeMessage = "Error: Go-e not available"
            Call ErrorLog("Go-e not available on " + My.Settings.GOE_IP)

            GOE_DATAFROMGOE_FRC = 3
            GOECommErrors += 1
            Exit Sub
        End If
        goeMessage = ""
        'http://go-echarger/status?filter=amp,psm,frc,fna,modelStatus,car,err,tpa
        Dim json As New JavaScriptSerializer()
        Dim res As Dictionary(Of Object, Object)
        ' A reply that has "amp" but lacks any key read below throws KeyNotFoundException, and
        ' text that is not JSON throws from Deserialize.
        res = json.Deserialize(Of Dictionary(Of Object, Object))(JSONString)
        '{"fna":"01cb","amp":12,"psm":1,"frc":2,"modelStatus":27,"car":1,"err":0}

        GOE_DATAFROMGOE_ChargersName = res("fna").ToString
        GOE_DATAFROMGOE_AMPERE = CType(res("amp"), Integer)
        GOE_DATAFROMGOE_CAR = CType(res("car"), Integer) '1=KeinAuto, 2 = Lädt, 3 = Wartet auf Auto , 4 = Ladung beendet
        GOE_DATAFROMGOE_FRC = CType(res("frc"), Integer) ' 0 = Neutral, 1 = Stop, 2 = Start
        GOE_DATAFROMGOE_ERR = CStr(CType(res("err"), Integer))
        GOE_DATAFROMGOE_modelStatus = CType(res("modelStatus"), Integer)
        GOE_DATAFROMGOE_PSM = CType(res("psm"), Integer)          'Anzahl der Phasen 1=einphasig, 2=dreiphasig, (0=automatic)
        If GOE_DATAFROMGOE_PSM = 2 Then
            GOE_DATAFROMGOE_PSM = 3               'Wenn wallbox auf automatic ist, hört Sie auf 2 Phasen. Sie soll aber auf 3.
        End If

        GOE_DATAFROMGOE_CHARGINGPOWER = GOE_DATAFROMGOE_PSM * 230 * GOE_DATAFROMGOE_AMPERE / 1000


        ' Only while the car is charging is power taken from tpa divided by 1000. The current and
        ' phases in use are also copied into the settings that WallboxStart is later called with.
        If GOE_DATAFROMGOE_CAR = 2 Then         'Wenn geladen wird, Ladeleistung abrufen.  
            GOE_DATAFROMGOE_CHARGINGPOWER = CType(res("tpa"), Integer) / 1000
            My.Settings.GOE_Ampere = GOE_DATAFROMGOE_AMPERE
            My.Settings.GOE_Phases = GOE_DATAFROMGOE_PSM

        Else
            GOE_DATAFROMGOE_CHARGINGPOWER = 0              'Wenn keiner geladen wird, Ladeleistung immer 0
        End If



    End Sub

    Public Sub WallboxUeberschussberechnenUndStartenOderStoppen()

        If My.Settings.GOE_MANUAL_SWITCH_OVERRIDE <> 0 Then
            Exit Sub      'Nicht unterbrechen wenn die Wallbox manuell versteuert wird.
        End If

        ' Both bounds are today's date plus the HH:mm settings, the first with ":00" and the
        ' second with ":59", so 08:00 to 18:00 runs from 08:00:00 to 18:00:59. A setting that is
        ' not a valid time makes DateTime.Parse throw before any mode runs.
        Dim GOE_STOPTIME_AS_DATE As DateTime = DateTime.Parse(Now.ToString("yyyy-MM-dd ", System.Globalization.CultureInfo.InvariantCulture) + My.Settings.GOE_TIMEFROM + ":00", System.Globalization.CultureInfo.InvariantCulture)
        Dim GOE_STARTTIME_AS_DATE As DateTime = DateTime.Parse(Now.ToString("yyyy-MM-dd ", System.Globalization.CultureInfo.InvariantCulture) + My.Settings.GOE_TIMETO + ":59", System.Globalization.CultureInfo.InvariantCulture)

        Select Case My.Settings.GOE_DATASOURCE

            Case 0    'OFF
                Exit Sub

            ' The two thresholds form a hysteresis: between them GOE_SWITCHSTATUS keeps its
            ' previous value, and if both tests pass the later one wins and switches off.
            Case 1  'Steuerung über Batteriestand 
                If Battery_SOC >= My.Settings.GOE_FROMSOC Then
                    GOE_SWITCHSTATUS = 1
                End If

                If Battery_SOC <= My.Settings.GOE_TOSOC Then
                    GOE_SWITCHSTATUS = 0
                End If

            Case 2  'Steuerung durch erzeugungsüberschuss   DC-Ausgang von Speicher und Balkon berücksicht 
                If Inverter_DCPower - My.Settings.GOE_HAUSRESERVE > 0 Then
                    Dim usage As Integer = 6           'Minimale Ladegeschwindigkeit
                    Dim PSM As Integer = 3

                    ' Surplus times 1000 over 690 (three phases of 230) or over 230 gives whole
                    ' amps. Example: DC power 5 with reserve 1 gives 4000/690 = 5.8, truncated to
                    ' 5. That is under 6, so one phase with 4000/230 = 17, then capped at
                    ' GOE_MAXAMPERE.
                    Dim possibleUsage As Integer = CInt(Fix(((Inverter_DCPower - My.Settings.GOE_HAUSRESERVE) * 1000) / 690))
                    Dim possibleUsageSinglePhase As Integer = CInt(Fix(((Inverter_DCPower - My.Settings.GOE_HAUSRESERVE) * 1000) / 230))

                    usage = possibleUsage
                    If usage < 6 Then
                        usage = possibleUsageSinglePhase
                        PSM = 1
                    End If
                    If My.Settings.GOE_LIMITTO1Phase = True Then
                        usage = possibleUsageSinglePhase
                        PSM = 1
                    End If

                    If usage > My.Settings.GOE_MAXAMPERE Then
                        usage = My.Settings.GOE_MAXAMPERE
                    End If
                    ' Below 6 A even after the single-phase fallback, charging stops; only an
                    ' accepted current is stored.
                    If usage < 6 Then
                        GOE_SWITCHSTATUS = 0
                    Else
                        My.Settings.GOE_Ampere = usage
                        My.Settings.GOE_Phases = PSM
                        GOE_SWITCHSTATUS = 1
                    End If
                Else
                    GOE_SWITCHSTATUS = 0
                End If

            Case 3          'Steuerung durch Einspeisung
                If Inverter_DCPower < 0.02 Then       'Damit Nachts nicht geladen wird und damit die Wallbox nicht jede Viertelstunde umschaltet
                    GOE_SWITCHSTATUS = 0
                Else
                    ' With a battery present, charging waits until the state of charge reaches 20,
                    ' or 95 when GOE_LOADIFBATTFULL is set.
                    If My.Settings.BatteryAvailable And ((Battery_SOC < 20 And My.Settings.GOE_LOADIFBATTFULL = False) Or (Battery_SOC < 95 And My.Settings.GOE_LOADIFBATTFULL = True)) Then
                        GOE_SWITCHSTATUS = 0
                    Else
                        Dim usage As Integer = 6           'Minimale Ladegeschwindigkeit
                        Dim PSM As Integer = 3
                        ' The wallbox is read fresh so its own charging power is added back to the
                        ' grid export; otherwise power the car already draws would not count as
                        ' available. Example: grid 1.5 plus charging 2.76 gives 4260/690 = 6 A on
                        ' three phases.
                        Wallboxdatenauswerten(GetWallboxStatus())
                        Dim possibleUsage As Double = Inverter_Grid + GOE_DATAFROMGOE_CHARGINGPOWER
                        Dim possibleUsageMain As Integer = CInt(Fix((possibleUsage * 1000) / 690))
                        Dim possibleUsageSinglePhase As Integer = CInt(Fix((possibleUsage * 1000) / 230))

                        usage = possibleUsageMain
                        If usage < 6 Then
                            usage = possibleUsageSinglePhase
                            PSM = 1
                        End If
                        If My.Settings.GOE_LIMITTO1Phase = True Then
                            usage = possibleUsageSinglePhase
                            PSM = 1
                        End If
                        If usage > My.Settings.GOE_MAXAMPERE Then
                            usage = My.Settings.GOE_MAXAMPERE
                        End If
                        If usage < 6 Then
                            GOE_SWITCHSTATUS = 0
                        Else
                            My.Settings.GOE_Ampere = usage
                            My.Settings.GOE_Phases = PSM
                            GOE_SWITCHSTATUS = 1
                        End If
                    End If
                End If

            Case 4      'Timecontroled 
                If Now >= GOE_STOPTIME_AS_DATE And Now <= GOE_STARTTIME_AS_DATE Then
                    GOE_SWITCHSTATUS = 1
                Else
                    GOE_SWITCHSTATUS = 0
                End If

            Case 5 'EPEX Preisbasiert

                ' Example: 2 January at 13:00 gives 2*24+13 = 61.
                Dim stunde As Integer = Now.DayOfYear * 24 + Now.Hour

                Dim overMaxPrice As Boolean = False
                If My.Settings.EPEXRankingGOEMinPrice > 0 And EPEX(stunde).marketprice > My.Settings.EPEXRankingGOEMinPrice Then
                    overMaxPrice = True
                End If

                ' A ranking or price of 0 is treated as missing and never starts charging, and the
                ' price cap applies only when EPEXRankingGOEMinPrice is above 0.
                If EPEX(stunde).ranking < My.Settings.EPEXRankingGOESchwelle And EPEX(stunde).ranking <> 0 And overMaxPrice = False And EPEX(stunde).marketprice <> 0 Then
                    GOE_SWITCHSTATUS = 1

                    My.Settings.GOE_Ampere = My.Settings.GOE_PriceAmpere
                    If My.Settings.GOE_LIMITTO1Phase = True Then
                        My.Settings.GOE_Phases = 1
                    Else
                        My.Settings.GOE_Phases = 3
                    End If
                Else
                    GOE_SWITCHSTATUS = 0
                End If

        End Select

        'Overrird fuer alle Modi
        If Now < GOE_STOPTIME_AS_DATE Or Now > GOE_STARTTIME_AS_DATE Then
            ' This runs after every mode, so outside the window the status is forced to 0 whatever
            ' the mode chose.
            GOE_SWITCHSTATUS = 0

        End If

        ' Applied after the window check, so from 22:00 through 06:59 this forces 16 A even
        ' outside the window.
        If My.Settings.FullChargeLater Then
            If Now.Hour > 21 Or Now.Hour < 7 Then
                GOE_SWITCHSTATUS = 1
                My.Settings.GOE_Ampere = 16

                If My.Settings.GOE_LIMITTO1Phase = True Then
                    My.Settings.GOE_Phases = 1
                Else
                    My.Settings.GOE_Phases = 3
                End If
            End If
        End If


        ' A command is sent on every call, even when nothing changed since the last one.
        If GOE_SWITCHSTATUS = 1 Then
            WallboxStart(My.Settings.GOE_Ampere, My.Settings.GOE_Phases)
        Else
            WallboxStop()
        End If

    End Sub


End Module
