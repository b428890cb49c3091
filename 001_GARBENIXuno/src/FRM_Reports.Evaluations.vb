' Draws the evaluation charts of a reports form into one shared bitmap, ZeichenFlaeche, and then
' sets that bitmap as PanelControl's background image. ErstelleReport is the hub of the form. It
' picks the report from Reportart and first runs either the day cost summary or the yearly peak
' calculation. It then either hands off to the strings, autonomy or smart-home drawer, or plots
' the DC, battery or smart-meter series itself from the per-minute day array or the per-day year
' array. The button, combo box, checkbox and price-input handlers change Reportart, the date, the
' year flag or the stored prices, reload data where needed and call ErstelleReport again. The
' bitmap has to exist before any drawing runs, and Me.Load creates it.
Imports System.Drawing.Drawing2D

Partial Public Class FRM_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plots one smart-home device's day across 1440 minutes: power as a blue line, the two
    ''' temperature readings as orange and yellow-green lines, white ticks on the baseline for
    ''' minutes the device was on, and a legend box with the day's energy and temperature ranges.
    ''' </summary>
    Public Sub Auswertung_Smarthome()

        ' Any exception ends the drawing without handing the bitmap to the panel, and
        ' ErstelleReport has already cleared the panel's background before it calls here.
        Try

            ' The device slot is the combo index plus one, so the first combo entry (index 0)
            ' reads slot 1 of each minute's Watt, Temperatur and Eingeschaltet arrays.
            Dim row As Integer = ComboBox_SmartHome.SelectedIndex + 1
            ' Starting at 0.001 keeps later divisions by the peak nonzero, and a peak still equal
            ' to 0.001 after the scan means no power was recorded, which switches the chart to a
            ' temperature scale.
            Dim DiagramWattMax As Double = 0.001
            ' A factor of 1.25 spreads 1440 minutes over 1152 px, and DiagramXPos moves minute 1
            ' to pixel 0: CInt(1 / 1.25) = 1, then 1 - 1 = 0.
            Dim DiagramTempMult As Double = 1.25
            Dim DiagramOffset As Integer = 100
            Dim DiagramStartTag As Integer
            Dim DiagramXPos As Integer = 1

            'Tageswerte ermitteln
            Dim WattIntegralLogDay As Double = 0
            ' Each minimum starts at 100 and each maximum at 0, so the first nonzero reading
            ' replaces both; a sensor with no nonzero reading keeps 100 and 0, which hides its
            ' legend line further down.
            Dim TempMinLogDay As Double = 100 'Beginn mit max. Wert
            Dim TempMaxLogDay As Double = 0   'Beginn mit min. Wert
            Dim Temp1MinLogDay As Double = 100 'Beginn mit max. Wert
            Dim Temp1MaxLogDay As Double = 0   'Beginn mit min. Wert
            ' One pass collects the peak power, the energy and both temperature ranges.
            For x = 1 To 1440 Step 1
                If SPLoggingDatenAnsicht(x).Watt(row) > DiagramWattMax Then DiagramWattMax = SPLoggingDatenAnsicht(x).Watt(row)
                ' Watts divided by 60 per minute adds watt-hours, so 600 W held for 60 minutes
                ' sums to 600 Wh.
                WattIntegralLogDay += SPLoggingDatenAnsicht(x).Watt(row) / 60
                ' Zero readings count as missing and are skipped, so a real reading of exactly 0
                ' °C never enters the range.
                If Not SPLoggingDatenAnsicht(x).Temperatur(row) = 0 Then
                    If SPLoggingDatenAnsicht(x).Temperatur(row) > TempMaxLogDay Then TempMaxLogDay = SPLoggingDatenAnsicht(x).Temperatur(row)
                    If SPLoggingDatenAnsicht(x).Temperatur(row) < TempMinLogDay Then TempMinLogDay = SPLoggingDatenAnsicht(x).Temperatur(row)
                End If
                If Not SPLoggingDatenAnsicht(x).Temperatur1(row) = 0 Then
                    If SPLoggingDatenAnsicht(x).Temperatur1(row) > Temp1MaxLogDay Then Temp1MaxLogDay = SPLoggingDatenAnsicht(x).Temperatur1(row)
                    If SPLoggingDatenAnsicht(x).Temperatur1(row) < Temp1MinLogDay Then Temp1MinLogDay = SPLoggingDatenAnsicht(x).Temperatur1(row)
                End If
            Next
            ' One percent of the peak power; multiplying by it later makes temperatures plot at
            ' one degree per percent of height on the power scale.
            Dim DiagramWattQu As Double = DiagramWattMax / 100
            ' The floor is the lower of both sensors' minima but never above 0, so warm days start
            ' the temperature scale at 0 °C and frosty days move it down to the coldest reading; a
            ' day without readings (both minima 100) also gets 0.
            Dim DiagramTempMin As Double = TempMinLogDay
            If Temp1MinLogDay < DiagramTempMin Then DiagramTempMin = Temp1MinLogDay
            If DiagramTempMin > 0 Then DiagramTempMin = 0
            'Grafik zeichnen
            Using G As Graphics = Graphics.FromImage(ZeichenFlaeche)
                G.SmoothingMode = SmoothingMode.AntiAlias
                G.CompositingQuality = CompositingQuality.HighQuality
                G.Clear(Color.Black)
                Dim DiagramWert, DiagramY As Integer
                Dim DiagrammHeightPixel As Integer
                Dim DiagrammAchse As Double
                Dim PenOrange2 As Pen

                ' Temperature-only scale: TempMax becomes the span from the floor to the warmest
                ' reading and replaces the power peak. For example, a floor of -5 and a maximum of
                ' 20 give a span of 25, a top label of 20 °C and gridlines labelled 13.75, 7.5 and
                ' 1.25 °C.
                If DiagramWattMax = 0.001 Then
                    G.DrawLine(PenDarkGray, DiagramOffset, 0, PanelControl.Width, 0)
                    Dim TempMax As Double = TempMaxLogDay
                    If Temp1MaxLogDay > TempMax Then TempMax = Temp1MaxLogDay
                    If DiagramTempMin < 0 Then TempMax += DiagramTempMin * -1
                    DiagramWattMax = TempMax
                    ' An all-zero day would otherwise leave a zero divisor for the plotting below.
                    If DiagramWattMax = 0 Then DiagramWattMax = 0.001
                    ' With a factor of 1, the temperature formulas below scale by the span alone.
                    DiagramWattQu = 1
                    G.DrawString(FormatNumber(TempMax + DiagramTempMin, 1) & " °C", Schriftart16, Brushes.Gray, 10, -5)

                    G.DrawLine(PenDarkGray, DiagramOffset, PanelControl.Height - 28, PanelControl.Width, PanelControl.Height - 28)
                    G.DrawString(FormatNumber(DiagramTempMin, 2) & " °C", Schriftart16, Brushes.Gray, 10, PanelControl.Height - 28)
                    ' The plot height, less the 30 px label strip, is split into quarters;
                    ' YAchsenQuot counts from 3 down to 1, so the three inner lines carry 3/4, 1/2
                    ' and 1/4 of the scale.
                    Dim YAchsenAbstand As Integer = (PanelControl.Height - 30) / 4
                    Dim YAchsenWert As Double = 0
                    Dim YAchsenQuot As Integer = 3
                    For x = 1 To 3 Step 1
                        G.DrawLine(PenDarkGray, DiagramOffset, YAchsenAbstand * x, PanelControl.Width, YAchsenAbstand * x)
                        YAchsenWert = DiagramWattMax / 4 * YAchsenQuot
                        YAchsenQuot -= 1
                        G.DrawString(FormatNumber(YAchsenWert + DiagramTempMin, 1) & " °C", Schriftart16, Brushes.Gray, 10, YAchsenAbstand * x)
                    Next
                Else
                    ' Power scale from 0 W up to the day's peak, with the same quarter gridlines.
                    G.DrawLine(PenDarkGray, DiagramOffset, 0, PanelControl.Width, 0)
                    G.DrawString(FormatNumber(DiagramWattMax, 0) & " W", Schriftart16, Brushes.Gray, 10, -5)

                    G.DrawLine(PenDarkGray, DiagramOffset, PanelControl.Height - 28, PanelControl.Width, PanelControl.Height - 28)
                    G.DrawString("0 W", Schriftart16, Brushes.Gray, 10, PanelControl.Height - 28)
                    Dim YAchsenAbstand As Integer = (PanelControl.Height - 30) / 4
                    Dim YAchsenWert As Double = 0
                    Dim YAchsenQuot As Integer = 3
                    For x = 1 To 3 Step 1
                        G.DrawLine(PenDarkGray, DiagramOffset, YAchsenAbstand * x, PanelControl.Width, YAchsenAbstand * x)
                        YAchsenWert = DiagramWattMax / 4 * YAchsenQuot
                        YAchsenQuot -= 1
                        G.DrawString(FormatNumber(YAchsenWert, 0) & " W", Schriftart16, Brushes.Gray, 10, YAchsenAbstand * x)
                    Next
                End If

                ' Hour labels 01 to 23 stepped along the 1152-px time axis, each shifted 16 px
                ' left of its position.
                For x = 1 To 23 Step 1
                    G.DrawString(Format(x, "00"), Schriftart16, Brushes.Gray, DiagramOffset - 16 + CInt(x * 48.17), PanelControl.Height - 25)
                Next

                'Verbrauch und Temperaturen zeichnen.
                DiagrammAchse = 0
                ' DiagrammQu is pixels per percent of scale: a 430-px panel gives a 400-px plot
                ' and 4 px per percent.
                DiagrammHeightPixel = PanelControl.Height - 30
                Dim DiagrammQu As Double = DiagrammHeightPixel / 100
                PenOrange2 = New Pen(Color.Orange, 2)

                ' Each step joins minute n to minute n + 1, so the loop stops at 1438 and the last
                ' segment ends at minute 1439.
                For n = 1 To 1438 Step 1
                    DiagramStartTag = CInt(n / DiagramTempMult) - DiagramXPos
                    'Verbrauch
                    DiagrammAchse = 100 / DiagramWattMax * SPLoggingDatenAnsicht(n).Watt(row)
                    ' The tiny addition pushes a product that lands exactly on .5 upward when it
                    ' is assigned to Integer, which would otherwise round it to even.
                    DiagrammAchse += 0.00000001
                    DiagramWert = DiagrammQu * DiagrammAchse
                    DiagrammAchse = 100 / DiagramWattMax * SPLoggingDatenAnsicht(n + 1).Watt(row)
                    DiagrammAchse += 0.00000001
                    DiagramY = DiagrammQu * DiagrammAchse
                    ' Segments whose two ends both sit on the baseline are skipped, so idle
                    ' stretches leave no line.
                    If DiagramWert > 0 Or DiagramY > 0 Then
                        G.DrawLine(FRM_Awattar.Round2Pencil(PenOrange2, Color.DeepSkyBlue), DiagramStartTag + DiagramOffset, DiagrammHeightPixel - DiagramWert, DiagramStartTag + DiagramOffset + 1, DiagrammHeightPixel - DiagramY)
                    End If

                    'Temp
                    DiagrammAchse = (100 / DiagramWattMax * (SPLoggingDatenAnsicht(n).Temperatur(row) - DiagramTempMin)) * DiagramWattQu
                    DiagrammAchse += 0.00000001
                    DiagramWert = DiagrammQu * DiagrammAchse
                    DiagrammAchse = (100 / DiagramWattMax * (SPLoggingDatenAnsicht(n + 1).Temperatur(row) - DiagramTempMin)) * DiagramWattQu
                    DiagrammAchse += 0.00000001
                    DiagramY = DiagrammQu * DiagrammAchse
                    If DiagramWert > 0 Or DiagramY > 0 Then
                        G.DrawLine(FRM_Awattar.Round2Pencil(PenOrange2, Color.Orange), DiagramStartTag + DiagramOffset, DiagrammHeightPixel - DiagramWert, DiagramStartTag + DiagramOffset + 1, DiagrammHeightPixel - DiagramY)
                    End If

                    'Temp1
                    DiagrammAchse = (100 / DiagramWattMax * (SPLoggingDatenAnsicht(n).Temperatur1(row) - DiagramTempMin)) * DiagramWattQu
                    DiagrammAchse += 0.00000001
                    DiagramWert = DiagrammQu * DiagrammAchse
                    DiagrammAchse = (100 / DiagramWattMax * (SPLoggingDatenAnsicht(n + 1).Temperatur1(row) - DiagramTempMin)) * DiagramWattQu
                    DiagrammAchse += 0.00000001
                    DiagramY = DiagrammQu * DiagrammAchse
                    ' On a frosty day the coldest Temp1 point rounds to 0 px; lifting it to 1 px
                    ' keeps that segment from being skipped.
                    If DiagramWert = 0 And DiagramTempMin < 0 Then DiagramWert = 1
                    If DiagramWert > 0 Or DiagramY > 0 Then
                        G.DrawLine(FRM_Awattar.Round2Pencil(PenOrange2, Color.YellowGreen), DiagramStartTag + DiagramOffset, DiagrammHeightPixel - DiagramWert, DiagramStartTag + DiagramOffset + 1, DiagrammHeightPixel - DiagramY)
                    End If

                    ' Minutes in which the device is switched on get a white tick on the baseline.
                    If SPLoggingDatenAnsicht(n).Eingeschaltet(row) Then
                        G.DrawLine(FRM_Awattar.Round2Pencil(PenOrange2, Color.White), DiagramStartTag + DiagramOffset, PanelControl.Height - 28, DiagramStartTag + DiagramOffset + 1, PanelControl.Height - 28)
                    End If

                Next
                ' A 200-alpha black box is drawn behind each legend line; the lines start at y 150
                ' and move down 24 px each.
                Dim FillBrush As New SolidBrush(Color.FromArgb(200, Color.Black))
                Dim DiagrammOverHot As Integer = 150
                ' Energy is shown above 0.001 Wh; above 1000 Wh it is divided by 1000 and shown as
                ' kWh with three decimals, otherwise as Wh with one decimal.
                If WattIntegralLogDay > 0.001 Then
                    Dim FillSize As Size = G.MeasureString("Total:  " & FormatNumber(WattIntegralLogDay / 1000, 3) & " kWh", Schriftart16).ToSize()
                    G.FillRectangle(FillBrush, New Rectangle(New Point(120, DiagrammOverHot), FillSize))
                    If WattIntegralLogDay > 1000 Then
                        G.DrawString("Total:  " & FormatNumber(WattIntegralLogDay / 1000, 3) & " kWh", Schriftart16, Brushes.DodgerBlue, 120, DiagrammOverHot)
                    Else
                        G.DrawString("Total:  " & FormatNumber(WattIntegralLogDay, 1) & " Wh", Schriftart16, Brushes.DodgerBlue, 120, DiagrammOverHot)
                    End If
                    DiagrammOverHot += 24
                End If
                ' Both bounds must be nonzero, so a sensor that never reported keeps 100 and 0 and
                ' gets no line.
                If Not TempMinLogDay = 0 And Not TempMaxLogDay = 0 Then
                    Dim FillSize As Size = G.MeasureString("Temp: " & FormatNumber(TempMinLogDay, 1) & " - " & FormatNumber(TempMaxLogDay, 1) & " °C", Schriftart16).ToSize()
                    G.FillRectangle(FillBrush, New Rectangle(New Point(120, DiagrammOverHot), FillSize))
                    G.DrawString("Temp: " & FormatNumber(TempMinLogDay, 1) & " - " & FormatNumber(TempMaxLogDay, 1) & " °C", Schriftart16, Brushes.Orange, 120, DiagrammOverHot)
                    DiagrammOverHot += 24
                End If
                If Not Temp1MinLogDay = 0 And Not Temp1MaxLogDay = 0 Then
                    Dim FillSize As Size = G.MeasureString("Temp1: " & FormatNumber(Temp1MinLogDay, 1) & " - " & FormatNumber(Temp1MaxLogDay, 1) & " °C", Schriftart16).ToSize()
                    G.FillRectangle(FillBrush, New Rectangle(New Point(120, DiagrammOverHot), FillSize))
                    G.DrawString("Temp1: " & FormatNumber(Temp1MinLogDay, 1) & " - " & FormatNumber(Temp1MaxLogDay, 1) & " °C", Schriftart16, Brushes.YellowGreen, 120, DiagrammOverHot)
                End If
                ' Only the brush and pen made in this method are disposed; PenDarkGray and
                ' Schriftart16 are form fields.
                FillBrush.Dispose()
                PenOrange2.Dispose()
            End Using
            PanelControl.BackgroundImage = ZeichenFlaeche
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Redraws through the smart-home button handler only while the smart-home report is active.
    ''' </summary>
    Private Sub ComboBox_SmartHome_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SmartHome.SelectedIndexChanged
        If Reportart = 5 Then Button_Smarthome_Click(sender, e)
    End Sub

    Private Sub Panel_back_Paint(sender As Object, e As PaintEventArgs) Handles Panel_back.Paint, PanelControl.Paint

    End Sub

    ''' <summary>
    ''' Opens the list as soon as the box gets focus, without a second tap.
    ''' </summary>
    Private Sub ComboBox_SmartHome_GotFocus(sender As Object, e As EventArgs) Handles ComboBox_SmartHome.GotFocus
        ComboBox_SmartHome.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Switches to the year view and hides the calendar; ErstelleReport then runs
    ''' BerechneJahresAuswertung because JahresAuswertung is now set.
    ''' </summary>
    Private Sub ButtonYear_Click(sender As Object, e As EventArgs) Handles ButtonYear.Click
        TouchBeep()
        JahresAuswertung = True
        Panel_Kalender.Visible = False
        LadeLoggingAnsicht(Auswertungsdatum)
        LadeSPLoggingAnsicht(Auswertungsdatum)
        ErstelleReport()
    End Sub

    ''' <summary>
    ''' Fills JahresDatenAnsicht, indexed by day of year, with each day's peak values by loading
    ''' that day's log file. Bereitsberechnet skips the whole pass once it has run, and each entry's
    ''' Schonberechnet flag skips days that are already filled.
    ''' </summary>
    Public Sub BerechneJahresAuswertung()

        If Bereitsberechnet Then Exit Sub
        ' The wait panel is shown and DoEvents lets it paint before the long loop starts.
        Me.Cursor = Cursors.WaitCursor
        Panel_Berechne.Visible = True
        Application.DoEvents()
        Dim GesuchtesJahr As Integer = Year(Auswertungsdatum)
        ' 1 January and 31 December of the chosen year are built as dd.MM.yyyy text, so Date.Parse
        ' has to read that order in the current culture; the end date's DayOfYear (365 or 366)
        ' sets the loop length.
        Dim DateTagBegin As Date = Date.Parse(Auswertungsdatum.ToString("01.01.yyyy 00:00:01"))
        Dim DateTagEnde As Date = Date.Parse(Auswertungsdatum.ToString("31.12.yyyy 00:00:01"))
        Dim Datei As String
        Dim LogFilesFound As Integer = 0
        ' LogsGlaetten is held at 1 while the days are loaded and restored after the loop.
        Dim LogSmooth1 As Integer = My.Settings.LogsGlaetten
        My.Settings.LogsGlaetten = 1
        For DirectoryDayCount = 0 To DateTagEnde.DayOfYear - 1
            ' One file per day, named _logging_dd.MM.yyyy.dat, in a fixed folder.
            Datei = IO.Path.Combine("c:\BOPVuno\log", "_logging_" & DateTagBegin.AddDays(DirectoryDayCount).ToString("dd.MM.yyyy") & ".dat")
            ' In the current year the loop stops at today, so only past days are read: on 10
            ' February (day 41) it reads days 1 to 40.
            If DirectoryDayCount + 1 = Now.DayOfYear And Year(DateTagBegin) = Year(Now) Then Exit For
            ' Days without a file are skipped; the progress text counts only the files that exist.
            If IO.File.Exists(Datei) Then
                LogFilesFound += 1
                Label_Berechne.Text = "Calculating yearly report ... " & (DirectoryDayCount + 1).ToString & "/" & DateTagEnde.DayOfYear.ToString & " (" & LogFilesFound.ToString & " logs found)"
                Label_BerechneSub.Text = DateTagBegin.AddDays(DirectoryDayCount).ToString("dd. MMMM yyyy")
                ' LadeLoggingAnsicht fills the per-minute array with that day, and its minutes are
                ' folded into the day's entry.
                If Not JahresDatenAnsicht(DirectoryDayCount + 1).Schonberechnet Then
                    LadeLoggingAnsicht(DateTagBegin.AddDays(DirectoryDayCount))
                    For r = 1 To 1440
                        ' Every field keeps its largest minute value except FromGrid, which keeps
                        ' its smallest because grid import is negative (it is negated everywhere
                        ' it is shown), so the smallest value is the largest import; comparisons
                        ' start from the entry's current values.
                        If LoggingDatenAnsicht(r).BatterySOC > JahresDatenAnsicht(DirectoryDayCount + 1).BatterySOC Then JahresDatenAnsicht(DirectoryDayCount + 1).BatterySOC = LoggingDatenAnsicht(r).BatterySOC
                        If LoggingDatenAnsicht(r).DCGesamtLeistung > JahresDatenAnsicht(DirectoryDayCount + 1).DCGesamtLeistung Then JahresDatenAnsicht(DirectoryDayCount + 1).DCGesamtLeistung = LoggingDatenAnsicht(r).DCGesamtLeistung
                        If LoggingDatenAnsicht(r).InverterPower1 > JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower1 Then JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower1 = LoggingDatenAnsicht(r).InverterPower1
                        If LoggingDatenAnsicht(r).InverterPower2 > JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower2 Then JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower2 = LoggingDatenAnsicht(r).InverterPower2
                        If LoggingDatenAnsicht(r).InverterPower3 > JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower3 Then JahresDatenAnsicht(DirectoryDayCount + 1).InverterPower3 = LoggingDatenAnsicht(r).InverterPower3
                        If LoggingDatenAnsicht(r).Balcony > JahresDatenAnsicht(DirectoryDayCount + 1).Balcony Then JahresDatenAnsicht(DirectoryDayCount + 1).Balcony = LoggingDatenAnsicht(r).Balcony
                        If LoggingDatenAnsicht(r).Balcony1 > JahresDatenAnsicht(DirectoryDayCount + 1).Balcony1 Then JahresDatenAnsicht(DirectoryDayCount + 1).Balcony1 = LoggingDatenAnsicht(r).Balcony1
                        If LoggingDatenAnsicht(r).Balcony2 > JahresDatenAnsicht(DirectoryDayCount + 1).Balcony2 Then JahresDatenAnsicht(DirectoryDayCount + 1).Balcony2 = LoggingDatenAnsicht(r).Balcony2
                        If LoggingDatenAnsicht(r).HouseLoad > JahresDatenAnsicht(DirectoryDayCount + 1).HouseLoad Then JahresDatenAnsicht(DirectoryDayCount + 1).HouseLoad = LoggingDatenAnsicht(r).HouseLoad
                        If LoggingDatenAnsicht(r).FromGrid < JahresDatenAnsicht(DirectoryDayCount + 1).FromGrid Then JahresDatenAnsicht(DirectoryDayCount + 1).FromGrid = LoggingDatenAnsicht(r).FromGrid
                        If LoggingDatenAnsicht(r).ToGrid > JahresDatenAnsicht(DirectoryDayCount + 1).ToGrid Then JahresDatenAnsicht(DirectoryDayCount + 1).ToGrid = LoggingDatenAnsicht(r).ToGrid
                    Next
                    JahresDatenAnsicht(DirectoryDayCount + 1).Schonberechnet = True
                End If
            End If
            ' DoEvents on every day keeps the progress labels updating.
            Application.DoEvents()
        Next
        My.Settings.LogsGlaetten = LogSmooth1
        Bereitsberechnet = True
        Panel_Berechne.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the price panel at a fixed spot, or hides it if it is already open.
    ''' </summary>
    Private Sub Button_Preis_Click(sender As Object, e As EventArgs) Handles Button_Preis.Click
        TouchBeep()
        If Not Panel_Preis.Visible Then
            Panel_Preis.Left = 316
            Panel_Preis.Top = 140
            Panel_Preis.Visible = True
        Else
            Panel_Preis.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds up the loaded day's minutes into energy and money figures for the price panel. It uses
    ''' fixed prices from the settings, or hourly EPEX market prices when the import price setting
    ''' is 0.
    ''' </summary>
    Public Sub Auswertung_Tageskosten()

        ' A date before 2000 counts as unset and falls back to today.
        If EPEXTag < Date.Parse("01.01.2000") Then EPEXTag = Now
        Label_Einspeisepreis.Text = FormatNumber(My.Settings.Einspeisepreis, 4)
        ' A stored price of 0 selects hourly prices, and the label says so.
        If My.Settings.Einspeisepreis = 0 Then Label_Einspeisepreis.Text = "hourly"
        Label_Bezugspreis.Text = FormatNumber(My.Settings.Bezugspreis, 4)
        If My.Settings.Bezugspreis = 0 Then Label_Bezugspreis.Text = "hourly"
        Dim WattIntegralVerbrauch As Double
        Dim WattIntegralEinspeisung As Double
        Dim WattIntegralBezug As Double
        Dim WattIntegralBezugSumme As Double
        Dim WattIntegralEinspeisungSumme As Double
        Dim WattIntegralVerbrauchEuro As Double
        Dim WattIntegralEinspeisungEuro As Double
        Dim WattIntegralBezugEuro As Double
        Dim WattIntegralErsparnisEuro As Double
        Dim Einspeisepreis As Double = My.Settings.Einspeisepreis
        Dim Bezugspreis As Double
        ' The counter starts at 59, so minute 1 already fetches the first hour's price; after that
        ' every 60th minute fetches the next one (minute 61 fetches hour 1).
        Dim StundenCounter As Integer = 59
        Dim PreisCounter As Integer
        ' Price entries are indexed by day of year times 24 plus the hour, so 2 January reads
        ' entries 48 to 71.
        Dim PreisStart As Integer = CInt(EPEXTag.DayOfYear) * 24
        Dim PreisEnde As Integer = PreisStart + 50
        For n = 1 To 1440
            ' These three keep per-minute peaks; the labels below use only the sums.
            If LoggingDatenAnsicht(n).HouseLoad > WattIntegralVerbrauch Then WattIntegralVerbrauch = LoggingDatenAnsicht(n).HouseLoad
            If LoggingDatenAnsicht(n).ToGrid > WattIntegralEinspeisung Then WattIntegralEinspeisung = LoggingDatenAnsicht(n).ToGrid
            If LoggingDatenAnsicht(n).FromGrid * -1 > WattIntegralBezug Then WattIntegralBezug = LoggingDatenAnsicht(n).FromGrid * -1
            ' Import is negative in the log, so negating it gives positive watt-hours; each minute
            ' adds watts divided by 60.
            WattIntegralBezugSumme += LoggingDatenAnsicht(n).FromGrid * -1 / 60
            WattIntegralEinspeisungSumme += LoggingDatenAnsicht(n).ToGrid / 60
            WattIntegralVerbrauchEuro += LoggingDatenAnsicht(n).HouseLoad / 60
            ' Negative house load is clamped to 0 in the shared array. This happens after the
            ' minute has gone into the energy sum above but before the money sum below, and later
            ' reports read the clamped value.
            If LoggingDatenAnsicht(n).HouseLoad < 0 Then LoggingDatenAnsicht(n).HouseLoad = 0
            StundenCounter += 1
            If StundenCounter = 60 Then
                ' The market price is divided by 100, and a nonzero fixed price replaces it.
                Bezugspreis = EPEX(PreisStart + PreisCounter).marketprice / 100
                If Not My.Settings.Bezugspreis = 0 Then Bezugspreis = My.Settings.Bezugspreis
                If Not My.Settings.Einspeisepreis = 0 Then Einspeisepreis = My.Settings.Einspeisepreis
                PreisCounter += 1
                StundenCounter = 0
            End If
            ' The three sums are import cost, feed-in revenue, and the cost of the whole house
            ' load at the import price; 600 W imported for one minute at 0.30 adds 600 / 60 * 0.30
            ' = 3.
            WattIntegralErsparnisEuro += LoggingDatenAnsicht(n).FromGrid * -1 / 60 * Bezugspreis
            WattIntegralEinspeisungEuro += LoggingDatenAnsicht(n).ToGrid / 60 * Einspeisepreis
            WattIntegralBezugEuro += LoggingDatenAnsicht(n).HouseLoad / 60 * Bezugspreis
        Next
        ' This label shows the day's house-load sum in Wh, not a money amount.
        Label_KostenVerbrauchValue.Text = FormatNumber(WattIntegralVerbrauchEuro, 2)
        Label_KostenOhnePVValue.Text = FormatNumber(WattIntegralBezugEuro, 2)
        ' Actual cost is import cost minus feed-in revenue; savings are the cost without PV minus
        ' that.
        Dim RealEnergiekosten As Double = WattIntegralErsparnisEuro - WattIntegralEinspeisungEuro
        Label_KostenTatsaechlicheValue.Text = FormatNumber(RealEnergiekosten, 2)
        Label_KostenErsparnisValue.Text = FormatNumber(WattIntegralBezugEuro - RealEnergiekosten, 2)
    End Sub

    Private Sub PictureBox_PreisSettings_Click(sender As Object, e As EventArgs) Handles PictureBox_PreisSettingsEinspeisung.Click
        TouchBeep()
        ' On Cancel, InputBox returns an empty string, which fails IsNumeric, so nothing is saved.
        Dim Eingabe As String = InputBox("Please enter the electricity feed-in tariff:", "Feed-in tariff", My.Settings.Einspeisepreis.ToString)
        ' A typed point is turned into a comma before IsNumeric and CDbl read the text with the
        ' current culture.
        Eingabe = Replace(Eingabe, ".", ",")
        If IsNumeric(Eingabe) Then
            My.Settings.Einspeisepreis = CDbl(Eingabe)
            My.Settings.Save()
            ErstelleReport()
        End If
    End Sub

    ''' <summary>
    ''' Same input flow as the feed-in tariff, for the import price.
    ''' </summary>
    Private Sub PictureBox_PreisSettingsBezug_Click(sender As Object, e As EventArgs) Handles PictureBox_PreisSettingsBezug.Click
        TouchBeep()
        Dim Eingabe As String = InputBox("Please enter the electricity price:", "Electricity price", My.Settings.Bezugspreis.ToString)
        Eingabe = Replace(Eingabe, ".", ",")
        If IsNumeric(Eingabe) Then
            My.Settings.Bezugspreis = CDbl(Eingabe)
            My.Settings.Save()
            ErstelleReport()
        End If
    End Sub

    Private Sub Panel_Preis_Click(sender As Object, e As EventArgs) Handles Panel_Preis.Click
        TouchBeep()
        Panel_Preis.Visible = False
    End Sub

    ''' <summary>
    ''' Draws the report chosen by Reportart (0 DC, 1 Battery, 2 Smartmeter, 3 Strings, 4 Fronius
    ''' autonomy, 5 smart home) for the loaded day, or the daily peaks of the year view.
    ''' </summary>
    Public Sub ErstelleReport()
        ' The report draws into the same bitmap; clearing the image first makes the panel repaint.
        PanelControl.BackgroundImage = Nothing
        ' EPEXTag follows the chosen date, so the cost panel prices the day being shown.
        Zeigedatum()
        EPEXTag = Auswertungsdatum
        ' The year view holds no strings, autonomy or smart-home values and shows DC for them.
        Dim Art As Integer = Reportart
        If JahresAuswertung And Art > 2 Then Art = 0
        ' The device buttons and combo box appear only for the smart-home report.
        ButtonDeviceMinus.Visible = (Art = 5)
        ButtonDevicePlus.Visible = (Art = 5)
        Label_Smarthomedevice.Visible = (Art = 5)
        ComboBox_SmartHome.Visible = (Art = 5)
        ' The title is picked by index from Art, which is always 0 to 5 here.
        Label_Title.Text = {"DC-Power", "Battery", "Smartmeter", "Strings", "Autonomy", "Smart home"}(Art)
        If JahresAuswertung Then
            BerechneJahresAuswertung()
        Else
            Auswertung_Tageskosten()
            ' In the day view, reports 3 to 5 draw themselves and return; 0 to 2 continue below.
            Select Case Art
                Case 3 : Auswertung_Strings() : Exit Sub
                Case 4 : Auswertung_Fronius() : Exit Sub
                Case 5 : Auswertung_Smarthome() : Exit Sub
            End Select
        End If

        ' Entries are read from index 1: 1440 minutes in the day view, 366 days in the year view.
        Dim Quelle() As LogStructure = If(JahresAuswertung, JahresDatenAnsicht, LoggingDatenAnsicht)
        Dim Anzahl As Integer = If(JahresAuswertung, 366, 1440)
        ' The DC series are the default; the battery and smart-meter reports replace the names and
        ' colours.
        Dim Namen() As String = {"DC", "Inverter 1", "Inverter 2", "Inverter 3", "Balcony"}
        Dim Farben() As Color = {Color.Orange, Color.DeepSkyBlue, Color.Yellow, Color.Magenta, Color.YellowGreen}
        If Art = 1 Then Namen = {"Battery SOC"} : Farben = {Color.OrangeRed}
        If Art = 2 Then Namen = {"House load", "From grid", "To grid"} : Farben = {Color.DeepSkyBlue, Color.OrangeRed, Color.YellowGreen}
        ' The second index runs from 1 to Anzahl, and column 0 stays unused.
        Dim Werte(Namen.Length - 1, Anzahl) As Double
        Dim Spitze(Namen.Length - 1) As Double
        Dim Summe(Namen.Length - 1) As Double
        ' The small floor keeps the scale divisor nonzero when every series is zero.
        Dim Maximum As Double = 0.00001
        For n = 1 To Anzahl
            With Quelle(n)
                ' Case Else covers only Art 0, since 3 to 5 have either returned already or been
                ' turned into 0.
                Select Case Art
                    Case 1
                        Werte(0, n) = .BatterySOC
                    Case 2
                        Werte(0, n) = .HouseLoad
                        ' Import is negated so it plots upward; the three balcony values are drawn
                        ' as one series.
                        Werte(1, n) = .FromGrid * -1
                        Werte(2, n) = .ToGrid
                    Case Else
                        Werte(0, n) = .DCGesamtLeistung
                        Werte(1, n) = .InverterPower1
                        Werte(2, n) = .InverterPower2
                        Werte(3, n) = .InverterPower3
                        Werte(4, n) = .Balcony + .Balcony1 + .Balcony2
                End Select
            End With
            For k = 0 To Namen.Length - 1
                If Werte(k, n) > Spitze(k) Then Spitze(k) = Werte(k, n)
                ' Per-minute values divided by 60 give energy: 1.2 held for 60 minutes sums to
                ' 1.2, which is shown as kWh.
                Summe(k) += Werte(k, n) / 60
            Next
        Next
        ' All series share one scale topped by the highest peak; the battery is fixed at 0 to 100
        ' %.
        If Spitze.Max > Maximum Then Maximum = Spitze.Max
        Dim Einheit As String = " kW"
        If Art = 1 Then Maximum = 100 : Einheit = " %"

        ' Day: 1440 minutes over 1152 px, zoomed to 06 - 20 h as in Auswertung_Strings; year: 366
        ' days over 1152 px.
        Dim Multiplikator As Double = 1.25
        ' Zoom maps minute n to CInt(n / 0.762) - 455, so minute 347 lands on pixel 0 and 06:00
        ' (minute 360) on pixel 17. In the year view, day n lands near n * 3.15 px.
        Dim Startwert As Integer = 1
        If JahresAuswertung Then
            Multiplikator = 366 / 1152
        ElseIf CheckBoxZOOM.Checked Then
            Multiplikator = 0.762
            Startwert = 455
        End If
        Dim LinksAbstand As Integer = 100
        ' Plot height above the 30-px label strip, and pixels per percent.
        Dim BalkenHoehe As Integer = PanelControl.Height - 30
        Dim Umrechnung As Double = BalkenHoehe / 100
        Dim PenKurve As New Pen(Color.Orange, 2)

        Using XGraphic As Graphics = Graphics.FromImage(ZeichenFlaeche)
            XGraphic.SmoothingMode = SmoothingMode.AntiAlias
            XGraphic.CompositingQuality = CompositingQuality.HighQuality
            XGraphic.Clear(Color.Black)

            XGraphic.DrawLine(PenDarkGray, LinksAbstand, 0, PanelControl.Width, 0)
            XGraphic.DrawString(FormatNumber(Maximum, 1) & Einheit, Schriftart16, Brushes.Gray, 10, -5)
            XGraphic.DrawLine(PenDarkGray, LinksAbstand, PanelControl.Height - 28, PanelControl.Width, PanelControl.Height - 28)
            XGraphic.DrawString("0" & Einheit, Schriftart16, Brushes.Gray, 10, PanelControl.Height - 28)
            ' The inner gridlines are labelled 3/4, 1/2 and 1/4 of Maximum.
            Dim Stufe As Integer = (PanelControl.Height - 30) / 4
            For y = 1 To 3
                XGraphic.DrawLine(PenDarkGray, LinksAbstand, Stufe * y, PanelControl.Width, Stufe * y)
                XGraphic.DrawString(FormatNumber(Maximum / 4 * (4 - y), 1) & Einheit, Schriftart16, Brushes.Gray, 10, Stufe * y)
            Next

            'Beschriftung X-Achse
            If JahresAuswertung Then
                ' Month labels sit 96 px apart, one twelfth of 1152.
                For x = 1 To 12
                    XGraphic.DrawString(Format(x, "00"), Schriftart16, Brushes.Gray, LinksAbstand + (x - 1) * 96, PanelControl.Height - 25)
                Next
            ElseIf CheckBoxZOOM.Checked Then
                For x = 6 To 20
                    XGraphic.DrawString(Format(x, "00"), Schriftart16, Brushes.Gray, LinksAbstand + (x - 6) * 80, PanelControl.Height - 25)
                Next
            Else
                For x = 1 To 23
                    XGraphic.DrawString(Format(x, "00"), Schriftart16, Brushes.Gray, LinksAbstand - 16 + CInt(x * 48.17), PanelControl.Height - 25)
                Next
            End If

            ' Legend rows start at y 5 and move 24 px down for each series that is drawn.
            Dim ZeilenCounter As Integer = 5
            For k = 0 To Namen.Length - 1
                ' A series that stays at zero is left out, with its legend.
                If Spitze(k) = 0 Then Continue For
                Dim Stift As Pen = FRM_Awattar.Round2Pencil(PenKurve, Farben(k))
                For n = 1 To Anzahl - 1
                    ' Heights are percent of Maximum in pixels: on a 400-px plot, 2.5 against a
                    ' Maximum of 5 sits 200 px up. Negative x positions only occur in zoom mode,
                    ' where they skip the early minutes.
                    Dim PixelLinks As Integer = CInt(n / Multiplikator) - Startwert
                    Dim PuffferRechts As Integer = Umrechnung * 100 / Maximum * Werte(k, n)
                    Dim PuffferLinks As Integer = Umrechnung * 100 / Maximum * Werte(k, n + 1)
                    If PixelLinks >= 0 And (PuffferRechts > 0 Or PuffferLinks > 0) Then XGraphic.DrawLine(Stift, PixelLinks + LinksAbstand, BalkenHoehe - PuffferRechts, PixelLinks + LinksAbstand + 1, BalkenHoehe - PuffferLinks)
                Next
                Dim Legende As String = Namen(k)
                ' Daily totals are added only in the day view, for non-battery reports, when
                ' ShowReportValues is 1.
                If My.Settings.ShowReportValues = 1 And Not JahresAuswertung And Art <> 1 Then Legende &= ":  " & FormatNumber(Summe(k), 2) & " kWh"
                XGraphic.DrawString(Legende, Schriftart16, New SolidBrush(Farben(k)), 120, ZeilenCounter)
                ZeilenCounter += 24
            Next
        End Using

        PanelControl.BackgroundImage = ZeichenFlaeche
    End Sub

    ''' <summary>
    ''' Returns the pen built by Round2Pencil with its width forced to 1.
    ''' </summary>
    Public Function Round1Pencil(DerPen As Pen, DieFarbe As Color) As Pen
        Round1Pencil = FRM_Awattar.Round2Pencil(DerPen, DieFarbe)
        Round1Pencil.Width = 1
    End Function

    ''' <summary>
    ''' Aligns the form with the main form, rounds the eight buttons and creates the bitmap every
    ''' drawer paints into, all before the first report is drawn.
    ''' </summary>
    Private Sub FRM_Reports_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        For Each Knopf As Button In {ButtonDC, ButtonStrings, ButtonBattery, ButtonSmartmeter, ButtonGoe, ButtonToday, ButtonArchive, ButtonOK}
            Hauptform.RoundButton(Knopf, " ", " ")
        Next
        ZeichenFlaeche = New Bitmap(PanelControl.Width, PanelControl.Height)
        ' Entry n is smart-home slot n + 1, as Auswertung_Smarthome reads it.
        For i = 1 To 35
            ComboBox_SmartHome.Items.Add(i.ToString & ": " & SmartHomeButtons(i).buttontext)
        Next
        ' Setting the index raises SelectedIndexChanged, which redraws only when Reportart is 5.
        ComboBox_SmartHome.SelectedIndex = 0
        Auswertungsdatum = Now
        ' Both the system log and the smart-home log are loaded for today before the first draw.
        LadeLoggingAnsicht(Auswertungsdatum)
        LadeSPLoggingAnsicht(Auswertungsdatum)
        ErstelleReport()
    End Sub

    ''' <summary>
    ''' Nothing at position 3 keeps ButtonGoe at index 4, the autonomy report; the strings report is
    ''' set by its own handler.
    ''' </summary>
    Private Sub ButtonDC_Click(sender As Object, e As EventArgs) Handles ButtonDC.Click, ButtonBattery.Click, ButtonSmartmeter.Click, ButtonGoe.Click
        TouchBeep()
        Reportart = Array.IndexOf(New Object() {ButtonDC, ButtonBattery, ButtonSmartmeter, Nothing, ButtonGoe}, sender)
        ErstelleReport()
    End Sub

    ''' <summary>
    ''' Only chooses the strings report and opens the string selection panel; no chart is drawn
    ''' here.
    ''' </summary>
    Private Sub ButtonStrings_Click(sender As Object, e As EventArgs) Handles ButtonStrings.Click
        TouchBeep()
        Reportart = 3
        ZeigeStringButtons()
        Panel_Strings.Visible = True
    End Sub

    ''' <summary>
    ''' The arrows step a year in the year view and a day in the day view, then rerun the matching
    ''' load-and-draw handler.
    ''' </summary>
    Private Sub ButtonLinks_Click(sender As Object, e As EventArgs) Handles ButtonLinks.Click, ButtonRechts.Click
        If JahresAuswertung Then
            If sender Is ButtonLinks Then PfeilYearDown_Click(sender, e) Else PfeilYearUp_Click(sender, e)
            ButtonYear_Click(sender, e)
        Else
            If sender Is ButtonLinks Then PfeilDayDown_Click(sender, e) Else PfeilDayUp_Click(sender, e)
            ButtonOK_Click(sender, e)
        End If
    End Sub

    Private Sub ButtonToday_Click(sender As Object, e As EventArgs) Handles ButtonToday.Click
        ' Leaving another year drops its year figures, as the year arrows do.
        If Year(Auswertungsdatum) <> Year(Now) Then PfeilYearUp_Click(sender, e)
        Auswertungsdatum = Now
        ButtonOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The calendar overlay is placed exactly over the chart panel.
    ''' </summary>
    Private Sub ButtonArchive_Click(sender As Object, e As EventArgs) Handles ButtonArchive.Click
        TouchBeep()
        Zeigedatum()
        Panel_Kalender.Left = PanelControl.Left
        Panel_Kalender.Top = PanelControl.Top
        Panel_Kalender.Visible = True
    End Sub

    Private Sub CheckBoxZOOM_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxZOOM.CheckedChanged
        ' Also raised in InitializeComponent, before Me.Load has made the drawing surface.
        If ZeichenFlaeche IsNot Nothing Then ErstelleReport()
    End Sub

    Private Sub CheckBoxZOOM_MouseUp(sender As Object, e As MouseEventArgs) Handles CheckBoxZOOM.MouseUp
        TouchBeep()
    End Sub

    ''' <summary>
    ''' The back picture, the back panel and the title label all close the form.
    ''' </summary>
    Private Sub PictureBox_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Panel_back.Click, Label_Titel.Click
        TouchBeep()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A pressed button turns dark slate gray until MouseUp restores every colour.
    ''' </summary>
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonDC.MouseDown, ButtonStrings.MouseDown, ButtonBattery.MouseDown, ButtonSmartmeter.MouseDown, ButtonGoe.MouseDown, ButtonToday.MouseDown, ButtonArchive.MouseDown, ButtonOK.MouseDown
        CType(sender, Button).BackColor = Color.DarkSlateGray
    End Sub

    ''' <summary>
    ''' MouseUp resets all eight buttons to their designer colours.
    ''' </summary>
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonDC.MouseUp, ButtonStrings.MouseUp, ButtonBattery.MouseUp, ButtonSmartmeter.MouseUp, ButtonGoe.MouseUp, ButtonToday.MouseUp, ButtonArchive.MouseUp, ButtonOK.MouseUp
        ButtonDC.BackColor = Color.DodgerBlue
        ButtonStrings.BackColor = Color.DodgerBlue
        ButtonBattery.BackColor = Color.OrangeRed
        ButtonSmartmeter.BackColor = Color.Orange
        ButtonGoe.BackColor = Color.MediumSeaGreen
        ButtonToday.BackColor = Color.Orange
        ButtonArchive.BackColor = Color.DodgerBlue
        ButtonOK.BackColor = Color.DodgerBlue
    End Sub

End Class
