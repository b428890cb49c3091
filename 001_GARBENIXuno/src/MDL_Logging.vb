Imports System.IO

Module MDL_Logging

    'Tag, zu dem LoggingDaten / SPLoggingDaten gehören
    Private LogTag As Date
    Private SPLogTag As Date

    ''' <summary>
    ''' Each day gets one file per kind, so the writers and the views find a day's log from its date
    ''' alone, with a different prefix for smart-home rows and the date in dd.MM.yyyy form.
    ''' </summary>
    Private Function LogDatei(Tag As Date, Optional SmartHome As Boolean = False) As String
        Return Path.Combine("c:\BOPVuno\log", If(SmartHome, "_splogging_", "_logging_") & Tag.ToString("dd.MM.yyyy") & ".dat")
    End Function

    ''' <summary>
    ''' Reads a day file; a missing file gives an empty day (indices 0 to 1440).
    ''' </summary>
    Private Function LeseLog(Of T)(Datei As String) As T()
        ' This empty array is only the fallback; when the file exists, it is replaced by the
        ' deserialized array, so the length then follows the file.
        Dim Daten(MinuteneinesTages) As T
        If File.Exists(Datei) Then
            Using fs As New FileStream(Datei, FileMode.Open, FileAccess.Read)
                Daten = Deserialize(Of T())(fs)
            End Using
        End If
        Return Daten
    End Function

    Private Function LeereSPZeile() As SPLogStructure
        ' Each array has an upper bound of 35, giving 36 entries that match slots 0 to 35, which
        ' LoggeSPdaten fills.
        Return New SPLogStructure With {.Watt = New Double(35) {}, .Temperatur = New Double(35) {}, .Temperatur1 = New Double(35) {}, .Eingeschaltet = New Boolean(35) {}}
    End Function

    ''' <summary>
    ''' Fills minutes without an entry between two logged minutes with the earlier one.
    ''' </summary>
    Private Sub Glaetten(Of T)(Daten() As T)
        ' Leer is the default of T, so a row counts as empty only if every field equals its
        ' default; a logged minute whose values are all zero and whose arrays are Nothing is
        ' therefore also treated as a gap.
        Dim Leer As T = Nothing
        ' Index 0 is never written by the loggers and the loop starts at 1, so Letzte = 0 means no
        ' entry seen yet.
        Dim Letzte As Integer = 0
        For m = 1 To Daten.Length - 1
            If Not Daten(m).Equals(Leer) Then
                For Luecke = Letzte + 1 To m - 1
                    ' With entries at 10 and 13, minutes 11 and 12 get the row of minute 10;
                    ' minutes before the first entry stay empty because Letzte is still 0, and
                    ' minutes after the last entry stay empty because no later entry triggers a
                    ' fill.
                    If Letzte > 0 Then Daten(Luecke) = Daten(Letzte)
                Next
                Letzte = m
            End If
        Next
    End Sub

    'Heutige Logs laden, damit ein Neustart am selben Tag nichts verliert
    Public Sub LadeLogging()
        ' Both day markers are set to today so that the first logging call on the same day does
        ' not throw away the arrays loaded here.
        LogTag = Now.Date
        SPLogTag = LogTag
        LoggingDaten = LeseLog(Of LogStructure)(LogDatei(LogTag))
        SPLoggingDaten = LeseLog(Of SPLogStructure)(LogDatei(LogTag, True))
    End Sub

    Public Sub Loggedaten()
        Dim Jetzt As Date = Now
        ' On a new day the array is started empty; the previous day needs no final save because
        ' its file is rewritten at every call.
        If LogTag <> Jetzt.Date Then
            ReDim LoggingDaten(MinuteneinesTages)
            LogTag = Jetzt.Date
        End If
        ' The index is the minute of the day plus 1, so 00:00 gives 1, 14:05 gives 14*60+5+1 = 846
        ' and 23:59 gives 1440.
        With LoggingDaten(Jetzt.Hour * 60 + Jetzt.Minute + 1)
            .DCGesamtLeistung = Inverter_DCPower
            .BatterySOC = Battery_SOC
            ' The grid value is split by sign: -300 gives FromGrid -300 and ToGrid 0, while 200
            ' gives FromGrid 0 and ToGrid 200, so FromGrid is stored as a non-positive number.
            .FromGrid = Math.Min(Inverter_Grid, 0)
            .ToGrid = Math.Max(Inverter_Grid, 0)
            .HouseLoad = Inverter_Hauslast
            .InverterPower1 = Inverter1_DCPower
            .InverterPower2 = Inverter2_DCPower
            .InverterPower3 = Inverter3_DCPower
            .Balcony = Balcony1_DCPower
            .Balcony1 = Balcony2_DCPower
            .Balcony2 = Balcony3_DCPower
            .FroniusAutonomy = Global_Fronius_rel_Autonomy
            .FroniusSelfConsumption = Global_Fronius_rel_SelfConsumption
            If My.Settings.RecordStringData Then
                ' New arrays are allocated for each minute with an upper bound of 9, but only
                ' indices 1 to 8 are filled; when the setting is off, the arrays of that minute
                ' stay Nothing.
                ReDim .PV1Volt(9), .PV2Volt(9), .PV3Volt(9), .PV1Ampere(9), .PV2Ampere(9), .PV3Ampere(9)
                'Strings je Wechselrichter ab 1, 101, 201
                For s = 1 To 8
                    .PV1Volt(s) = RealTime_PV_u(s)
                    .PV2Volt(s) = RealTime_PV_u(100 + s)
                    .PV3Volt(s) = RealTime_PV_u(200 + s)
                    .PV1Ampere(s) = RealTime_PV_i(s)
                    .PV2Ampere(s) = RealTime_PV_i(100 + s)
                    .PV3Ampere(s) = RealTime_PV_i(200 + s)
                Next
            End If
        End With
        ' FileMode.Create replaces the file each minute with the whole day array, so the file
        ' holds everything logged today, including rows loaded at start.
        Using fs As New FileStream(LogDatei(Jetzt), FileMode.Create, FileAccess.Write)
            Serialize(fs, LoggingDaten)
        End Using
    End Sub

    Public Sub LoggeSPdaten()
        Dim Jetzt As Date = Now
        If SPLogTag <> Jetzt.Date Then
            ReDim SPLoggingDaten(MinuteneinesTages)
            SPLogTag = Jetzt.Date
        End If
        ' A fresh row each call keeps this minute's arrays apart from those of earlier minutes.
        Dim Zeile As SPLogStructure = LeereSPZeile()
        ' SmartHomeButtons needs at least 36 entries.
        For i = 0 To 35
            Zeile.Watt(i) = SmartHomeButtons(i).Smartmeter
            Zeile.Temperatur(i) = SmartHomeButtons(i).Temperatur
            Zeile.Temperatur1(i) = SmartHomeButtons(i).Temperatur1
            Zeile.Eingeschaltet(i) = SmartHomeButtons(i).eingeschaltet
        Next
        SPLoggingDaten(Jetzt.Hour * 60 + Jetzt.Minute + 1) = Zeile
        Using fs As New FileStream(LogDatei(Jetzt, True), FileMode.Create, FileAccess.Write)
            Serialize(fs, SPLoggingDaten)
        End Using
    End Sub

    Public Sub LadeLoggingAnsicht(Tag As Date)
        LoggingDatenAnsicht = LeseLog(Of LogStructure)(LogDatei(Tag))
        ' Smoothing acts only on the view copy; the stored files keep their gaps.
        If My.Settings.LogsGlaetten = 1 Then Glaetten(LoggingDatenAnsicht)
    End Sub

    Public Sub LadeSPLoggingAnsicht(Tag As Date)
        SPLoggingDatenAnsicht = LeseLog(Of SPLogStructure)(LogDatei(Tag, True))
        If My.Settings.LogsGlaetten = 1 Then Glaetten(SPLoggingDatenAnsicht)
        'Minuten ohne Eintrag bekommen leere Werte, damit die Auswertung sie lesen kann
        For m = 0 To SPLoggingDatenAnsicht.Length - 1
            ' This must run after Glaetten: a zero row no longer equals the default, so it would
            ' count as an entry and block the filling of gaps.
            If SPLoggingDatenAnsicht(m).Watt Is Nothing Then SPLoggingDatenAnsicht(m) = LeereSPZeile()
        Next
    End Sub
End Module
