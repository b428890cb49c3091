''' <summary>
''' Writes and reads the daily log files in a fresh working folder. The first test runs the logging
''' worker once and checks that a file named after today's date exists. It then reloads that file
''' into freshly sized arrays and finds the values just logged. The second test stores a day with
''' only minutes 600 and 610 filled and loads it with and without smoothing.
''' </summary>
Public Class LoggingTests
    Public Sub New()
        CDrive.Neu()
    End Sub

    <Fact>
    Public Sub LoggingSchreibtTagesdateiUndNeustartBehaeltSie()
        Inverter_DCPower = 4.2
        Inverter_Grid = -1.5
        SmartHomeButtons(3).Smartmeter = 150
        BGW_Logging_DoWork(Nothing, Nothing)
        Assert.True(IO.File.Exists(IO.Path.Combine(CDrive.Datei("log"), "_logging_" & Now.ToString("dd.MM.yyyy") & ".dat")))
        ReDim LoggingDaten(1440), SPLoggingDaten(1440)
        LadeLogging()
        Assert.Contains(LoggingDaten, Function(z) z.DCGesamtLeistung = 4.2 And z.FromGrid = -1.5 And z.ToGrid = 0)
        Assert.Contains(SPLoggingDaten, Function(z) z.Watt IsNot Nothing AndAlso z.Watt(3) = 150)
    End Sub

    <Fact>
    Public Sub GlaettenFuelltNurLueckenZwischenGeloggtenMinuten()
        Dim Daten(1440) As LogStructure
        Daten(600).DCGesamtLeistung = 3
        Daten(610).DCGesamtLeistung = 5
        Using fs As New IO.FileStream(IO.Path.Combine(CDrive.Datei("log"), "_logging_01.05.2024.dat"), IO.FileMode.Create)
            Serialize(fs, Daten)
        End Using
        Global.GARBENIX.uno.My.Settings.LogsGlaetten = 1
        LadeLoggingAnsicht(New Date(2024, 5, 1))
        ' With smoothing on, minute 605 shows 3, the value of minute 600 carried forward, not 4 as
        ' a linear blend would give. Minute 611, after the last logged minute, stays 0.
        Assert.Equal(3, LoggingDatenAnsicht(605).DCGesamtLeistung)
        Assert.Equal(0, LoggingDatenAnsicht(611).DCGesamtLeistung)
        Global.GARBENIX.uno.My.Settings.LogsGlaetten = 0
        LadeLoggingAnsicht(New Date(2024, 5, 1))
        Assert.Equal(0, LoggingDatenAnsicht(605).DCGesamtLeistung)
    End Sub
End Class
