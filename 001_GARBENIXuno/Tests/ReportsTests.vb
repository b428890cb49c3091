''' <summary>
''' Drives the reports window against log files written in the constructor. Zeigt turns a minute
''' into a chart column and scans that column for one colour, so each view is checked by whether its
''' colour appears at 11:30 (minute 690) or 15:30 (930). The tests page through days, the calendar
''' and years, the cost panel, the colours of pressed buttons and closing.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    Private f As FRM_Reports

    ''' <summary>
    ''' Log files of today (10:00 to 11:59), yesterday (14:00 to 15:59) and a day last year.
    ''' </summary>
    Public Sub New()
        CDrive.Neu()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        With Global.GARBENIX.uno.My.Settings
            .LogsGlaetten = 1
            .ShowReportValues = 0
            .Bezugspreis = 0.3
            .Einspeisepreis = 0.08
        End With
        ' Each day has 1441 minute slots; only minutes 601 to 720 are filled. Yesterday's data is
        ' shifted by 240 minutes, and last year's has DC 6.
        Dim Heute(1440), Gestern(1440), Vorjahr(1440) As LogStructure
        Dim SP(1440) As SPLogStructure
        For m = 601 To 720
            Heute(m) = New LogStructure With {.DCGesamtLeistung = 4, .BatterySOC = 80, .HouseLoad = 1.5, .FroniusAutonomy = 90,
                .PV1Volt = New Double(9) {}, .PV1Ampere = New Double(9) {}}
            Heute(m).PV1Ampere(1) = 9
            ' The first 60 minutes send 2 kW to the grid and the last 60 draw 1 kW, which gives
            ' the cost panel its numbers.
            If m <= 660 Then Heute(m).ToGrid = 2 Else Heute(m).FromGrid = -1
            SP(m) = New SPLogStructure With {.Watt = New Double(35) {}, .Temperatur = New Double(35) {}, .Temperatur1 = New Double(35) {}, .Eingeschaltet = New Boolean(35) {}}
            SP(m).Watt(1) = 300
            Gestern(m + 240).DCGesamtLeistung = 4
            Vorjahr(m).DCGesamtLeistung = 6
        Next
        Speichere("_logging_", Now, Heute)
        Speichere("_splogging_", Now, SP)
        Speichere("_logging_", Now.AddDays(-1), Gestern)
        Speichere("_logging_", Now.AddYears(-1), Vorjahr)
    End Sub

    ''' <summary>
    ''' Opens the form inside the test method: made in the constructor, it would install the
    ''' WinForms synchronization context on xunit's thread and hang the run.
    ''' </summary>
    Private Sub Oeffne()
        f = New FRM_Reports
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Shared Sub Speichere(Name As String, Tag As Date, Daten As Object)
        ' The file name is the prefix plus the date as dd.MM.yyyy in the log folder, for example
        ' _logging_01.05.2024.dat.
        Using fs As New IO.FileStream(IO.Path.Combine(CDrive.Datei("log"), Name & Tag.ToString("dd.MM.yyyy") & ".dat"), IO.FileMode.Create)
            Serialize(fs, Daten)
        End Using
    End Sub

    ''' <summary>Whether the chart shows colour c in the column of minute m (zoomed 06 - 20 h).</summary>
    Private Function Zeigt(c As Color, m As Integer, Optional Zoom As Boolean = True) As Boolean
        ' The zoomed chart maps minute 690 to CInt(905.5) - 455 + 100 = 551. Unzoomed, it maps to
        ' 552 - 1 + 100 = 651. Every row of that column is compared by ARGB value.
        Dim x As Integer = If(Zoom, CInt(m / 0.762) - 455, CInt(m / 1.25) - 1) + 100
        Return Enumerable.Range(0, f.ZeichenFlaeche.Height).Any(Function(y) f.ZeichenFlaeche.GetPixel(x, y).ToArgb = c.ToArgb)
    End Function

    <Fact>
    Public Sub OeffnetMitHeute()
        Oeffne()
        Assert.Equal(Global.GARBENIX.uno.My.MyProject.Forms.Hauptform.Left, f.Left)
        Assert.Equal(Now.ToString("dd. MMMM yyyy"), f.Label_Date.Text)
        Assert.Equal(35, f.ComboBox_SmartHome.Items.Count)
        Assert.Same(f.ZeichenFlaeche, f.PanelControl.BackgroundImage)
        ' Today's DC power, in orange, is drawn at 11:30 when the window opens.
        Assert.True(Zeigt(Color.Orange, 690))
    End Sub

    <Fact>
    Public Sub TagesansichtenZeichnenAusDemLog()
        Oeffne()
        f.ButtonBattery.PerformClick()
        Assert.True(Zeigt(Color.OrangeRed, 690))
        f.ButtonSmartmeter.PerformClick()
        Assert.True(Zeigt(Color.DeepSkyBlue, 690))
        f.ButtonStrings.PerformClick()
        f.ButtonString1_1.PerformClick()
        Assert.True(Zeigt(Color.Yellow, 690))
        f.Button_ButtonsRight.PerformClick()
        f.ButtonGoe.PerformClick()
        Assert.Equal("Autonomy", f.Label_Title.Text)
        Assert.True(Zeigt(Color.DeepSkyBlue, 690, False))
        f.Button_Smarthome.PerformClick()
        Assert.True(f.ComboBox_SmartHome.Visible)
        Assert.True(Zeigt(Color.DeepSkyBlue, 690, False))
        f.ButtonDC.PerformClick()
        f.CheckBoxZOOM.Checked = False
        Assert.True(Zeigt(Color.Orange, 690, False))
        ' Unzoomed, column 551 stands for minute (551 - 100 + 1) × 1.25 = 565, before the first
        ' logged minute 601, so no orange appears there.
        Assert.False(Zeigt(Color.Orange, 690))
    End Sub

    <Fact>
    Public Sub BlaettertTageKalenderUndJahre()
        Oeffne()
        f.ButtonLinks.PerformClick()
        Assert.Equal(Now.AddDays(-1).ToString("dd. MMMM yyyy"), f.Label_Date.Text)
        ' Yesterday's data lies 240 minutes later, at 930, and nothing of it is at 690.
        Assert.True(Zeigt(Color.Orange, 930))
        Assert.False(Zeigt(Color.Orange, 690))
        f.ButtonRechts.PerformClick()
        Assert.True(Zeigt(Color.Orange, 690))
        f.ButtonArchive.PerformClick()
        Assert.True(f.Panel_Kalender.Visible)
        ' One day back in the calendar and OK lands on yesterday again, so orange shows at 930.
        f.PfeilDayDown.PerformClick()
        f.ButtonOK.PerformClick()
        Assert.False(f.Panel_Kalender.Visible)
        Assert.True(Zeigt(Color.Orange, 930))
        f.ButtonToday.PerformClick()
        Assert.Equal(Now.ToString("dd. MMMM yyyy"), f.Label_Date.Text)
        f.ButtonArchive.PerformClick()
        f.ButtonYear.PerformClick()
        Assert.Equal(Now.ToString("yyyy"), f.Label_Date.Text)
        f.ButtonLinks.PerformClick()
        Assert.Equal(Now.AddYears(-1).ToString("yyyy"), f.Label_Date.Text)
        ' The year view indexes by day of year, and last year's day holds DC 6.
        Assert.Equal(6, JahresDatenAnsicht(Now.AddYears(-1).DayOfYear).DCGesamtLeistung)
    End Sub

    <Fact>
    Public Sub ZeigtTageskostenAusPreisen()
        Oeffne()
        f.Button_Preis.PerformClick()
        Assert.True(f.Panel_Preis.Visible)
        Assert.Equal("0,3000", f.Label_Bezugspreis.Text)
        ' One hour drawing 1 kW costs 1 × 0.30 = 0.30, and one hour feeding 2 kW earns 2 × 0.08 =
        ' 0.16, leaving 0.14.
        Assert.Equal(FormatNumber(0.3 - 0.16, 2), f.Label_KostenTatsaechlicheValue.Text)
    End Sub

    <Fact>
    Public Sub TagOhneLogZeigtLeereGrafik()
        Oeffne()
        f.Button_ButtonsRight.PerformClick()
        f.Button_Smarthome.PerformClick()
        ' Yesterday has no surplus log, so the chart stays empty but is still set as the panel's
        ' background.
        f.ButtonLinks.PerformClick()
        Assert.Same(f.ZeichenFlaeche, f.PanelControl.BackgroundImage)
        Assert.False(Zeigt(Color.DeepSkyBlue, 690, False))
        f.ButtonDC.PerformClick()
        ' Two days back there is no log file at all, so no orange appears at 930.
        f.ButtonLinks.PerformClick()
        Assert.False(Zeigt(Color.Orange, 930))
    End Sub

    <Fact>
    Public Sub TastenfarbenUndZurueckSchliesst()
        Oeffne()
        Ausloesen(f.ButtonDC, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Color.DarkSlateGray, f.ButtonDC.BackColor)
        Ausloesen(f.ButtonDC, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Color.DodgerBlue, f.ButtonDC.BackColor)
        Ausloesen(f.Label_Titel, "OnClick", EventArgs.Empty)
        ' Clicking the title closes the window, and the test expects it to be disposed.
        Assert.True(f.IsDisposed)
    End Sub
End Class
