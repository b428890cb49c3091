''' <summary>
''' The start path of Sub Main in demo mode: the licence prompt answered with the offered text (no
''' code), then the main window with the demo values.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' Short name for the program's settings, which persist between tests.
    ''' </summary>
    Private ReadOnly S As uno.My.MySettings = uno.My.Settings

    Public Sub New()
        CDrive.Neu()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
    End Sub

    <Fact>
    Public Sub Demostart_zeigt_die_Demowerte()
        ' Data source 0 with the licence switched off leads PruefeDemo into demo mode.
        S.Datenquelle = 0 : S.Language = 0 : S.LicenseActive = False : S.ButtonVerhalten_BATT = 1 : S.ButtonVerhalten_YIELDS = 0
        Using d As New DialogCatcher(DialogResult.OK)
            PruefeDemo()
            ' The catcher answers every dialog with OK and counts three of them during the start
            ' path.
            Assert.Equal(3, d.Texts.Count)
        End Using
        Assert.True(IstDemo)
        Assert.StartsWith("Enter activation code", uno.My.MyProject.Forms.FRM_Inputbox.Label_Message.Text)
        Dim f = uno.My.MyProject.Forms.Hauptform
        f.Show()
        Application.DoEvents()
        ' FormatNumber makes the expected strings under de-DE, so they carry the decimal comma
        ' that the buttons show.
        Assert.Equal({FormatNumber(0.123, 3), "78", FormatNumber(1.689, 3), FormatNumber(-3.699, 3), FormatNumber(164.25, 2)},
                     {f.ButtonDC.Text, f.ButtonBatt.Text, f.ButtonHauslast.Text, f.ButtonGrid.Text, f.ButtonToday.Text})
        Assert.True(f.Timer_Demo.Enabled And f.Timer_Werte.Enabled And f.Timer_Aktualisierung.Enabled)
        Assert.Equal(Now.ToString("HH:mm"), f.Label_Time.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub LoadConfig_uebernimmt_Schluessel_und_laesst_auskommentierte_aus()
        ' The line that starts with // must be skipped. "abc" is not a number, so ModbusPort keeps
        ' 502.
        IO.File.WriteAllLines(CDrive.Datei("uno_config.txt"), {"LCDBrightness=70", "SMOOTHLOGS=0", "NOBEEP=1", "UseKiosk=0", "//SCREENSHOTEMAIL=ich@example.com", "ModbusPort=abc"})
        ' UseKiosk starts at 1, so reading back 0 shows the file was applied.
        UseKiosk = 1
        LoadConfig()
        Assert.Equal({70, 0, 502}, {S.MaxLCDBrightness, S.LogsGlaetten, S.ModbusPort})
        Assert.True(S.NOBEEP)
        Assert.Equal(0, UseKiosk)
        Assert.Equal("", S.ScreenShotEmail)
    End Sub
End Class
