' Draws minute-by-minute charts of one logged day into the shared bitmap ZeichenFlaeche and then
' shows it as the background of PanelControl. One chart shows voltage and current of a selected
' inverter string. The other shows Fronius autonomy and self-consumption relative to their common
' peak. The click handlers store the selection in shared form state (Selected_Inverter,
' Selected_String, Reportart, Auswertungsdatum) and then call ErstelleReport to redraw. The date
' arrows only move the date and its labels; the day's logging data is loaded only when the
' calendar's OK button is pressed. Both chart routines read LoggingDatenAnsicht at indexes 1 to
' 1440, so it must be filled that far before they run.
Imports System.Drawing.Drawing2D

Partial Public Class FRM_Reports
    Inherits Form

    'Auswertung des Tages für Strings
    Public Sub Auswertung_Strings()
        ' Draws the selected string's day as two lines. Voltage uses a fixed 0 to 1100 V scale,
        ' and current uses the same scale stretched by a factor chosen from the day's peak
        ' current. Selected_Inverter picks the PV1, PV2 or PV3 arrays, and Selected_String is the
        ' index into them; the string buttons set both before ErstelleReport runs.
        Dim Stunden As Integer = 1
        Dim Strings As Integer = 1
        ' This factor multiplies only the ampere values, so small currents show against the volt
        ' scale; it starts at 100 and is lowered below as the peak current rises.
        Dim Yskaliert_default As Double = 100 'Der Maßstab der Y-Achse
        Stunden = Selected_Inverter
        Strings = Selected_String
        Dim Yachse As Double = 0
        ' Minutes are divided by Multiplikator to get pixels. Without zoom, minute 1440 maps to
        ' 1440/1.25 = 1152, minus Startwert 1 gives 1151 px, which is 48 px per hour.
        Dim Multiplikator As Double = 1.25
        Dim Startwert As Integer = 1
        ' Zoom spreads the daytime across the width. With 0.762 and Startwert 455, minute 360 maps
        ' to CInt(360/0.762) - 455 = 472 - 455 = 17 px, and minute 1200 maps to 1575 - 455 = 1120
        ' px right of the left margin.
        If CheckBoxZOOM.Checked = True Then
            Multiplikator = 0.762
            Startwert = 455
        End If

        ' Left margin in pixels kept free for the Y-axis labels; every plotted X and every grid
        ' line starts after it.
        Dim LinksAbstand As Integer = 100
        Dim aktuell_angezeigt As Integer
        Dim wert_Anzeigen As Boolean
        Dim Maximumvalue As Double
        ' The first pass over all 1440 minutes finds the peak current, which feeds both the legend
        ' and the scale factor; index 1440 is read, so the array must reach it.
        Select Case Stunden
            Case 1
                For aktuell_angezeigt = 1 To 1440
                    Try
                        ' Whether the string has a value in this minute is noted in wert_Anzeigen;
                        ' the peak is taken from the ampere array only.
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV1Ampere(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV1Volt(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV1Ampere(Strings) > Maximumvalue Then Maximumvalue = LoggingDatenAnsicht(aktuell_angezeigt).PV1Ampere(Strings)
                    Catch
                        ' If a minute's arrays are missing or too short for the string index, the
                        ' read throws. Both arrays of that minute are then replaced by ten zero
                        ' entries (indexes 0 to 9), so the drawing loop below reads zeros there
                        ' instead of failing. Anything already held in that minute's arrays is
                        ' discarded.
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV1Volt(9)
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV1Ampere(9)
                    End Try
                Next
            Case 2
                For aktuell_angezeigt = 1 To 1440
                    Try
                        ' Same scan as for inverter 1, on the second set of arrays.
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV2Ampere(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV2Volt(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV2Ampere(Strings) > Maximumvalue Then Maximumvalue = LoggingDatenAnsicht(aktuell_angezeigt).PV2Ampere(Strings)
                    Catch
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV2Volt(9)
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV2Ampere(9)
                    End Try
                Next
            Case 3
                For aktuell_angezeigt = 1 To 1440
                    Try
                        ' Same scan again, on the third set of arrays.
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV3Ampere(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV3Volt(Strings) > 0 Then wert_Anzeigen = True
                        If LoggingDatenAnsicht(aktuell_angezeigt).PV3Ampere(Strings) > Maximumvalue Then Maximumvalue = LoggingDatenAnsicht(aktuell_angezeigt).PV3Ampere(Strings)
                    Catch
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV3Volt(9)
                        ReDim LoggingDatenAnsicht(aktuell_angezeigt).PV3Ampere(9)
                    End Try
                Next
        End Select

        ' The second test overrides the first: a peak up to 10 A keeps 100, above 10 A gives 50,
        ' above 20 A gives 33. Worked: 8 A gives 100/1100*8*100 ≈ 72.7 % of the height, 15 A gives
        ' 100/1100*15*50 ≈ 68.2 %, and 25 A gives 100/1100*25*33 = 75 %.
        If Maximumvalue > 10 Then Yskaliert_default = 50
        If Maximumvalue > 20 Then Yskaliert_default = 33

        If Yachse = 0 Then Yachse = 0.00001

        ' Yachse ends fixed at 1100, the top of the volt axis, and every volt and ampere
        ' percentage below is divided by it.
        Yachse = 1100

        ' All drawing goes into ZeichenFlaeche. The bitmap is handed to the panel only after this
        ' Using block has disposed the Graphics object.
        Using XGraphic As Graphics = Graphics.FromImage(ZeichenFlaeche)
            XGraphic.SmoothingMode = SmoothingMode.AntiAlias
            XGraphic.CompositingQuality = CompositingQuality.HighQuality

            XGraphic.Clear(Color.Black)

            ' The top grid line at y 0 stands for 1100 V. The bottom line sits 28 px above the
            ' panel edge, leaving room for the hour labels drawn at Height - 25.
            XGraphic.DrawLine(PenDarkGray, LinksAbstand, 0, PanelControl.Width, 0)
            XGraphic.DrawString("1100 V", Schriftart16, Brushes.Gray, 10, -5)

            XGraphic.DrawLine(PenDarkGray, LinksAbstand, PanelControl.Height - 28, PanelControl.Width, PanelControl.Height - 28)
            XGraphic.DrawString("0 V", Schriftart16, Brushes.Gray, 10, PanelControl.Height - 30)

            ' Stufe is a quarter of the plot height, converted to Integer. A 430 px panel gives
            ' (430 - 30)/4 = 100, so the inner lines fall at 100, 200 and 300 px.
            Dim Stufe As Integer = (PanelControl.Height - 30) / 4
            Dim Prozente As Double = 0
            Dim Schritt As Integer = 3

            'Y-Linien horizontal
            For aktuell_angezeigt = 1 To 3
                XGraphic.DrawLine(PenDarkGray, LinksAbstand, Stufe * aktuell_angezeigt, PanelControl.Width, Stufe * aktuell_angezeigt)
                ' Labels count down from the top: Schritt 3, 2 and 1 give 1100/4*3 = 825 V, 550 V
                ' and 275 V for the first, second and third line.
                Prozente = Yachse / 4 * Schritt
                Schritt -= 1
                XGraphic.DrawString(FormatNumber(Prozente, 0) & " V", Schriftart16, Brushes.Gray, 10, Stufe * aktuell_angezeigt)
            Next

            'Beschriftung X-Achse
            If CheckBoxZOOM.Checked = True Then
                ' Zoomed hour labels 06 to 20 start at the left margin and step 80 px apart.
                For aktuell_angezeigt = 6 To 20
                    XGraphic.DrawString(Format(aktuell_angezeigt, "00"), Schriftart16, Brushes.Gray, LinksAbstand + (aktuell_angezeigt - 6) * 80, PanelControl.Height - 25)
                Next
            Else
                For aktuell_angezeigt = 1 To 23
                    ' Unzoomed labels 01 to 23 step about 48.17 px apart; hour 1 lands at 100 - 16
                    ' + 48 = 132 px.
                    XGraphic.DrawString(Format(aktuell_angezeigt, "00"), Schriftart16, Brushes.Gray, LinksAbstand - 16 + CInt(aktuell_angezeigt * 48.17), PanelControl.Height - 25)
                Next
            End If

            'Daten füllen
            Dim Minutenwert As Double = 0
            ' BalkenHoehe is the y of the zero line. Umrechnung turns a percentage into pixels; a
            ' 400 px plot gives 4 px per percent.
            Dim BalkenHoehe As Integer = PanelControl.Height - 30
            Dim Umrechnung As Double = BalkenHoehe / 100
            Dim PenEingang = New Pen(System.Drawing.Color.Orange, 2)

            'Schleife über die Minutenwerte
            For aktuell_angezeigt = 1 To 1438
                ' Each pass draws a 1-px-wide segment from the current minute (PuffferRechts) to
                ' the next minute (PuffferLinks). The loop ends at 1438 because it also reads
                ' index aktuell_angezeigt + 1.
                Dim PixelLinks As Integer 'die Links-Pixelstelle innerhalb der Breite
                Dim PixelRechts As Integer 'die Rechts-Pixelstelle innerhalb der Breite
                Dim PuffferRechts As Integer
                Dim PuffferLinks As Integer

                'Amperewerte
                PixelLinks = CInt(aktuell_angezeigt / Multiplikator) - Startwert
                ' Ampere height in percent is 100/1100 * A * Yskaliert_default. For example, 10 A
                ' with factor 100 gives about 90.9 %, which at 4 px per percent is 364 px above
                ' the zero line.
                Select Case Stunden
                    Case 1
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV1Ampere(Strings)) * Yskaliert_default
                        ' The tiny addend keeps a zero value at zero after the Integer assignment,
                        ' so empty minutes still fail the > 0 test below. A product sitting
                        ' exactly on .5 moves just above it and rounds up instead of to the even
                        ' neighbour.
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        ' The same conversion for the following minute gives the segment's right
                        ' end.
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV1Ampere(Strings)) * Yskaliert_default
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                    Case 2
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV2Ampere(Strings)) * Yskaliert_default
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV2Ampere(Strings)) * Yskaliert_default
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                    Case 3
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV3Ampere(Strings)) * Yskaliert_default
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        Minutenwert = (100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV3Ampere(Strings)) * Yskaliert_default
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                End Select
                ' A segment is drawn only when at least one end is above zero, so minutes without
                ' current leave a gap instead of a line along the axis. Y grows downward, hence
                ' BalkenHoehe minus the height.
                If PuffferRechts > 0 Or PuffferLinks > 0 Then XGraphic.DrawLine(FRM_Awattar.Round2Pencil(PenEingang, Color.Yellow), PixelLinks + LinksAbstand, BalkenHoehe - PuffferRechts, PixelLinks + LinksAbstand + 1, BalkenHoehe - PuffferLinks)

                'Voltwerte
                PixelLinks = CInt(aktuell_angezeigt / Multiplikator) - Startwert
                Select Case Stunden
                    Case 1
                        ' Volt heights get no extra factor: 550 V gives 100/1100*550 = 50 %, which
                        ' is half the plot height.
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV1Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV1Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                    Case 2
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV2Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV2Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                    Case 3
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt).PV3Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferRechts = Umrechnung * Minutenwert
                        Minutenwert = 100 / Yachse * LoggingDatenAnsicht(aktuell_angezeigt + 1).PV3Volt(Strings)
                        Minutenwert += 0.00000001
                        PuffferLinks = Umrechnung * Minutenwert
                End Select
                ' Voltage is drawn after current within each minute, so where the two overlap the
                ' orange segment lies on top.
                If PuffferRechts > 0 Or PuffferLinks > 0 Then XGraphic.DrawLine(Round1Pencil(PenEingang, Color.Orange), PixelLinks + LinksAbstand, BalkenHoehe - PuffferRechts, PixelLinks + LinksAbstand + 1, BalkenHoehe - PuffferLinks)
            Next
            ' The pen is created once per chart and released here. PenDarkGray and Schriftart16
            ' come from outside this method and are not disposed by it.
            PenEingang.Dispose()

            ' Holds the inverter name for the legend: the name stored in settings, or "Inverter n"
            ' when that setting is empty.
            Dim Stunde As String = "Inverter"

            Select Case Stunden
                Case 1
                    If My.Settings.InverterName1 <> "" Then
                        Stunde = My.Settings.InverterName1
                    Else
                        Stunde = "Inverter 1"
                    End If
                Case 2
                    If My.Settings.InverterName2 <> "" Then
                        Stunde = My.Settings.InverterName2
                    Else
                        Stunde = "Inverter 2"
                    End If
                Case 3
                    If My.Settings.InverterName3 <> "" Then
                        Stunde = My.Settings.InverterName3
                    Else
                        Stunde = "Inverter 3"
                    End If
            End Select

            Dim ZeilenCounter As Integer = 5
            ' The legend colours match the lines: orange for volts, and yellow for amperes.
            XGraphic.DrawString(Stunde & " String " & Selected_String.ToString & " (Volt)", Schriftart16, Brushes.Orange, 120, ZeilenCounter)

            ZeilenCounter += 24
            ' The ampere legend shows the peak current from the first pass, formatted with two
            ' decimals.
            XGraphic.DrawString(Stunde & " String " & Selected_String.ToString & " (" & FormatNumber(Maximumvalue, 2) & " Ampere)", Schriftart16, Brushes.Yellow, 120, ZeilenCounter)

        End Using

        ' Assigning the bitmap makes the panel show the new chart; every chart in this file reuses
        ' the same ZeichenFlaeche object.
        PanelControl.BackgroundImage = ZeichenFlaeche
    End Sub

    Private Sub ComboBox_Strings_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' While StringsWurdenBereitsAngezeigt is False a change does nothing. Otherwise it sets
        ' Reportart to 3 and rebuilds the report.
        If StringsWurdenBereitsAngezeigt = False Then Exit Sub
        TouchBeep()
        Reportart = 3
        ErstelleReport()
    End Sub

    'OK Button des Kalenders
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        ' Confirming the calendar leaves year mode and hides the calendar. It then loads both
        ' logging sets for Auswertungsdatum before ErstelleReport runs, so the report draws the
        ' chosen day.
        TouchBeep()

        JahresAuswertung = False
        Panel_Kalender.Visible = False

        MDL_Logging.LadeLoggingAnsicht(Auswertungsdatum) 'Daten einlesen
        MDL_Logging.LadeSPLoggingAnsicht(Auswertungsdatum) 'Daten einlesen

        ErstelleReport()
    End Sub

    'Tag hochzählen
    Private Sub PfeilDayUp_Click(sender As Object, e As EventArgs) Handles PfeilDayUp.Click
        ' The arrows only move Auswertungsdatum and refresh the labels; no data is loaded until OK
        ' is pressed.
        Auswertungsdatum = Auswertungsdatum.AddDays(+1)
        Zeigedatum()
    End Sub

    Public Sub Zeigedatum()
        ' In year mode the main label shows only the year; otherwise it shows day, month name and
        ' year in the current culture. The three numeric labels are updated in both modes.
        If JahresAuswertung = True Then
            Label_Date.Text = Auswertungsdatum.ToString("yyyy")
        Else
            Label_Date.Text = Auswertungsdatum.ToString("dd. MMMM yyyy")
        End If

        Label_Day.Text = Auswertungsdatum.ToString("dd")
        Label_Month.Text = Auswertungsdatum.ToString("MM")
        Label_Year.Text = Auswertungsdatum.ToString("yyyy")
    End Sub

    'Tag runterzählen
    Private Sub PfeilDayDown_Click(sender As Object, e As EventArgs) Handles PfeilDayDown.Click
        Auswertungsdatum = Auswertungsdatum.AddDays(-1)
        Zeigedatum()
    End Sub

    'Monat hochzählen
    Private Sub PfeilMonthUp_Click(sender As Object, e As EventArgs) Handles PfeilMonthUp.Click
        ' AddMonths keeps the day where the target month has it and otherwise uses that month's
        ' last day. For example, 31 January plus one month gives 28 or 29 February.
        Auswertungsdatum = Auswertungsdatum.AddMonths(+1)
        Zeigedatum()
    End Sub

    'Monat runterzählen
    Private Sub PfeilMonthDown_Click(sender As Object, e As EventArgs) Handles PfeilMonthDown.Click
        Auswertungsdatum = Auswertungsdatum.AddMonths(-1)
        Zeigedatum()
    End Sub

    'Jahr hochzählen
    Private Sub PfeilYearUp_Click(sender As Object, e As EventArgs) Handles PfeilYearUp.Click
        ' Changing the year clears the cache flag and recreates JahresDatenAnsicht with indexes 0
        ' to 366, enough for day 366 of a leap year.
        Bereitsberechnet = False 'Array Leeren
        ReDim JahresDatenAnsicht(366)
        Auswertungsdatum = Auswertungsdatum.AddYears(+1)
        Zeigedatum()
    End Sub

    'Jahr runterzählen
    Private Sub PfeilYearDown_Click(sender As Object, e As EventArgs) Handles PfeilYearDown.Click
        Bereitsberechnet = False 'Array Leeren
        ReDim JahresDatenAnsicht(366)
        Auswertungsdatum = Auswertungsdatum.AddYears(-1)
        Zeigedatum()
    End Sub

    'Screenshotfunktion
    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        ' Passes the whole form to Screenshot.
        Screenshot(Me)
    End Sub

    'Nachfolgende 3 Subs für Strings Auswertung
    Private Sub ButtonStringsINV1_Click(sender As Object, e As EventArgs) Handles ButtonString1_1.Click, ButtonString1_2.Click, ButtonString1_3.Click, ButtonString1_4.Click, ButtonString1_5.Click, ButtonString1_6.Click, ButtonString1_7.Click, ButtonString1_8.Click
        ' Shared handler for the eight string buttons of inverter 1. The clicked button's Tag
        ' supplies the string number. Auswertung_Strings reads it, together with
        ' Selected_Inverter, when ErstelleReport redraws.
        TouchBeep()
        Panel_Strings.Visible = False
        Selected_Inverter = 1
        Selected_String = CInt(CType(sender, Button).Tag)
        ErstelleReport()
        Exit Sub
    End Sub

    Private Sub ButtonStringsINV2_Click(sender As Object, e As EventArgs) Handles ButtonString2_1.Click, ButtonString2_2.Click, ButtonString2_3.Click, ButtonString2_4.Click, ButtonString2_5.Click, ButtonString2_6.Click, ButtonString2_7.Click, ButtonString2_8.Click
        TouchBeep()
        Panel_Strings.Visible = False
        Selected_Inverter = 2
        ' Same as for inverter 1, except that the Tag is converted implicitly on assignment
        ' instead of with CInt.
        Selected_String = CType(sender, Button).Tag
        ErstelleReport()
        Exit Sub
    End Sub

    Private Sub ButtonStringsINV3_Click(sender As Object, e As EventArgs) Handles ButtonString3_1.Click, ButtonString3_2.Click, ButtonString3_3.Click, ButtonString3_4.Click, ButtonString3_5.Click, ButtonString3_6.Click, ButtonString3_7.Click, ButtonString3_8.Click
        TouchBeep()
        Panel_Strings.Visible = False
        ' Inverter 3 counterpart of the two handlers above.
        Selected_Inverter = 3
        Selected_String = CType(sender, Button).Tag
        ErstelleReport()
    End Sub

    'zeigt die Stringbuttons an im Report
    Public Sub ZeigeStringButtons()
        'Inverter Namen eintragen
        If My.Settings.InverterName1 <> "" Then
            ' Each label shows the configured inverter name and falls back to "Inverter n" when
            ' the setting is empty, the same rule the chart legend uses.
            LabelInverter1.Text = My.Settings.InverterName1
        Else
            LabelInverter1.Text = "Inverter 1"
        End If

        If My.Settings.InverterName2 <> "" Then
            LabelInverter2.Text = My.Settings.InverterName2
        Else
            LabelInverter2.Text = "Inverter 2"
        End If

        If My.Settings.InverterName3 <> "" Then
            LabelInverter3.Text = My.Settings.InverterName3
        Else
            LabelInverter3.Text = "Inverter 3"
        End If

        '4ter Zeile Button einschalten
        If My.Settings.Strings1 > 0 Then ButtonString1_1.BackColor = Color.DodgerBlue
        ' These tests highlight buttons in order up to the configured count: Strings1 = 3 colours
        ' buttons 1 to 3. Buttons beyond the count keep whatever colour they already had, because
        ' nothing here resets them.
        If My.Settings.Strings1 > 1 Then ButtonString1_2.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 2 Then ButtonString1_3.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 3 Then ButtonString1_4.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 4 Then ButtonString1_5.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 5 Then ButtonString1_6.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 6 Then ButtonString1_7.BackColor = Color.DodgerBlue
        If My.Settings.Strings1 > 7 Then ButtonString1_8.BackColor = Color.DodgerBlue

        '3te Zeile Button einschalten
        If My.Settings.Strings2 > 0 Then ButtonString2_1.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 1 Then ButtonString2_2.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 2 Then ButtonString2_3.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 3 Then ButtonString2_4.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 4 Then ButtonString2_5.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 5 Then ButtonString2_6.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 6 Then ButtonString2_7.BackColor = Color.DodgerBlue
        If My.Settings.Strings2 > 7 Then ButtonString2_8.BackColor = Color.DodgerBlue

        '2te Zeile Button einschalten
        If My.Settings.Strings3 > 0 Then ButtonString3_1.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 1 Then ButtonString3_2.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 2 Then ButtonString3_3.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 3 Then ButtonString3_4.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 4 Then ButtonString3_5.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 5 Then ButtonString3_6.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 6 Then ButtonString3_7.BackColor = Color.DodgerBlue
        If My.Settings.Strings3 > 7 Then ButtonString3_8.BackColor = Color.DodgerBlue

        ' All 24 buttons are passed to Hauptform.RoundButton with their number as text, whatever
        ' the configured string counts are.
        Hauptform.RoundButton(ButtonString1_1, "1", " ")
        Hauptform.RoundButton(ButtonString1_2, "2", " ")
        Hauptform.RoundButton(ButtonString1_3, "3", " ")
        Hauptform.RoundButton(ButtonString1_4, "4", " ")
        Hauptform.RoundButton(ButtonString1_5, "5", " ")
        Hauptform.RoundButton(ButtonString1_6, "6", " ")
        Hauptform.RoundButton(ButtonString1_7, "7", " ")
        Hauptform.RoundButton(ButtonString1_8, "8", " ")

        Hauptform.RoundButton(ButtonString2_1, "1", " ")
        Hauptform.RoundButton(ButtonString2_2, "2", " ")
        Hauptform.RoundButton(ButtonString2_3, "3", " ")
        Hauptform.RoundButton(ButtonString2_4, "4", " ")
        Hauptform.RoundButton(ButtonString2_5, "5", " ")
        Hauptform.RoundButton(ButtonString2_6, "6", " ")
        Hauptform.RoundButton(ButtonString2_7, "7", " ")
        Hauptform.RoundButton(ButtonString2_8, "8", " ")

        Hauptform.RoundButton(ButtonString3_1, "1", " ")
        Hauptform.RoundButton(ButtonString3_2, "2", " ")
        Hauptform.RoundButton(ButtonString3_3, "3", " ")
        Hauptform.RoundButton(ButtonString3_4, "4", " ")
        Hauptform.RoundButton(ButtonString3_5, "5", " ")
        Hauptform.RoundButton(ButtonString3_6, "6", " ")
        Hauptform.RoundButton(ButtonString3_7, "7", " ")
        Hauptform.RoundButton(ButtonString3_8, "8", " ")

    End Sub

    Private Sub ButtonTESTANDSAVE_Paint(sender As Object, e As PaintEventArgs) Handles ButtonString1_1.Paint, ButtonString1_2.Paint, ButtonString1_3.Paint, ButtonString1_4.Paint, ButtonString1_5.Paint, ButtonString1_6.Paint, ButtonString1_7.Paint, ButtonString1_8.Paint, ButtonString2_1.Paint, ButtonString2_2.Paint, ButtonString2_3.Paint, ButtonString2_4.Paint, ButtonString2_5.Paint, ButtonString2_6.Paint, ButtonString2_7.Paint, ButtonString2_8.Paint, ButtonString3_1.Paint, ButtonString3_2.Paint, ButtonString3_3.Paint, ButtonString3_4.Paint, ButtonString3_5.Paint, ButtonString3_6.Paint, ButtonString3_7.Paint, ButtonString3_8.Paint, ButtonDC.Paint, ButtonStrings.Paint, ButtonBattery.Paint, ButtonSmartmeter.Paint, ButtonGoe.Paint, ButtonToday.Paint, ButtonArchive.Paint, ButtonOK.Paint
        ' The Paint events of 32 buttons (the 24 string buttons plus eight others) all go to
        ' Hauptform.FarbVerlauf, together with the button being painted.
        Dim Quelle As System.Windows.Forms.Button = CType(sender, Button)
        Hauptform.FarbVerlauf(Quelle, e)
    End Sub

    'Auswertung Fronius Eigenverbrauch in % vom Maximumwert
    Public Sub Auswertung_Fronius()
        ' Plots Fronius autonomy and self-consumption for the day. Both are scaled against the
        ' largest value found in either series, so the top line marked 100 % is that peak rather
        ' than an absolute value. There is no zoom here: Multiplikator 1.25 always spreads 1440
        ' minutes over about 1152 px.
        Dim Multiplikator As Double = 1.25
        Dim LinksAbstand As Integer = 100
        Dim aktuell_angezeigt As Integer
        Dim Startwert As Integer = 1
        Dim wert_Anzeigen As Boolean
        Dim Maximum As Double

        ' Scans indexes 1 to 1440 of both series for one common maximum.
        For aktuell_angezeigt = 1 To 1440
            If LoggingDatenAnsicht(aktuell_angezeigt).FroniusAutonomy > Maximum Then Maximum = LoggingDatenAnsicht(aktuell_angezeigt).FroniusAutonomy
            If LoggingDatenAnsicht(aktuell_angezeigt).FroniusSelfConsumption > Maximum Then Maximum = LoggingDatenAnsicht(aktuell_angezeigt).FroniusSelfConsumption
        Next

        ' An all-zero day would otherwise divide by zero below. With the tiny maximum every height
        ' still works out to 0, so no segments are drawn.
        If Maximum = 0 Then Maximum = 0.00001

        Using XGraphic As Graphics = Graphics.FromImage(ZeichenFlaeche)
            XGraphic.SmoothingMode = SmoothingMode.AntiAlias
            XGraphic.CompositingQuality = CompositingQuality.HighQuality

            XGraphic.Clear(Color.Black)

            XGraphic.DrawLine(PenDarkGray, LinksAbstand, 0, PanelControl.Width, 0)
            XGraphic.DrawString("100 %", Schriftart16, Brushes.Gray, 10, -5)

            XGraphic.DrawLine(PenDarkGray, LinksAbstand, PanelControl.Height - 28, PanelControl.Width, PanelControl.Height - 28)
            XGraphic.DrawString("0 %", Schriftart16, Brushes.Gray, 10, PanelControl.Height - 28)

            ' Same quarter grid as the string chart, labelled 75, 50 and 25 % from top to bottom.
            Dim Stufe As Integer = (PanelControl.Height - 30) / 4
            Dim Prozente As Integer = 75

            'Y-Linien horizontal
            For aktuell_angezeigt = 1 To 3
                XGraphic.DrawLine(PenDarkGray, LinksAbstand, Stufe * aktuell_angezeigt, PanelControl.Width, Stufe * aktuell_angezeigt)
                XGraphic.DrawString(FormatNumber(Prozente, 0) & " %", Schriftart16, Brushes.Gray, 10, Stufe * aktuell_angezeigt)
                Prozente -= 25
            Next

            'Beschriftung X-Achse
            For aktuell_angezeigt = 1 To 23
                XGraphic.DrawString(Format(aktuell_angezeigt, "00"), Schriftart16, Brushes.Gray, LinksAbstand - 16 + CInt(aktuell_angezeigt * 48.17), PanelControl.Height - 25)
            Next

            'Daten füllen
            Dim Minutenwert As Double = 0
            Dim BalkenHoehe As Integer = PanelControl.Height - 30
            Dim Umrechnung As Double = BalkenHoehe / 100
            Dim PenDC = New Pen(System.Drawing.Color.Orange, 2)
            Dim PixelLinks As Integer 'die Links-Pixelstelle innerhalb der Breite
            Dim PixelRechts As Integer 'die Rechts-Pixelstelle innerhalb der Breite
            Dim PuffferRechts As Integer
            Dim PuffferLinks As Integer

            'Schleife über die Minutenwerte
            For aktuell_angezeigt = 1 To 1438

                PixelLinks = CInt(aktuell_angezeigt / Multiplikator) - Startwert
                ' Example: with a maximum of 80, a value of 40 gives 100/80*40 = 50 %. At 4 px per
                ' percent, the point sits 200 px above the zero line.
                Minutenwert = 100 / Maximum * LoggingDatenAnsicht(aktuell_angezeigt).FroniusAutonomy
                Minutenwert += 0.00000001
                PuffferRechts = Umrechnung * Minutenwert

                Minutenwert = 100 / Maximum * LoggingDatenAnsicht(aktuell_angezeigt + 1).FroniusAutonomy
                Minutenwert += 0.00000001
                PuffferLinks = Umrechnung * Minutenwert

                ' The autonomy line is drawn in DeepSkyBlue while its legend text uses DodgerBlue;
                ' self-consumption is yellow in both places.
                If PuffferRechts > 0 Or PuffferLinks > 0 Then XGraphic.DrawLine(FRM_Awattar.Round2Pencil(PenDC, Color.DeepSkyBlue), PixelLinks + LinksAbstand, BalkenHoehe - PuffferRechts, PixelLinks + LinksAbstand + 1, BalkenHoehe - PuffferLinks)

                Minutenwert = 100 / Maximum * LoggingDatenAnsicht(aktuell_angezeigt).FroniusSelfConsumption
                Minutenwert += 0.00000001
                PuffferRechts = Umrechnung * Minutenwert


                Minutenwert = 100 / Maximum * LoggingDatenAnsicht(aktuell_angezeigt + 1).FroniusSelfConsumption
                Minutenwert += 0.00000001
                PuffferLinks = Umrechnung * Minutenwert

                If PuffferRechts > 0 Or PuffferLinks > 0 Then XGraphic.DrawLine(FRM_Awattar.Round2Pencil(PenDC, Color.Yellow), PixelLinks + LinksAbstand, BalkenHoehe - PuffferRechts, PixelLinks + LinksAbstand + 1, BalkenHoehe - PuffferLinks)
            Next
            PenDC.Dispose()

            Dim ZeilenCounter As Integer = 15

            ' Language 0 selects the English legend texts, and any other value selects the German
            ' ones.
            If My.Settings.Language = 0 Then
                XGraphic.DrawString("Autonomy", Schriftart16, Brushes.DodgerBlue, 120, ZeilenCounter)
                ZeilenCounter += 24
                XGraphic.DrawString("Self Consumption", Schriftart16, Brushes.Yellow, 120, ZeilenCounter)
            Else
                XGraphic.DrawString("Autonomie", Schriftart16, Brushes.DodgerBlue, 120, ZeilenCounter)
                ZeilenCounter += 24
                XGraphic.DrawString("Eigenverbrauch", Schriftart16, Brushes.Yellow, 120, ZeilenCounter)
            End If

        End Using

        PanelControl.BackgroundImage = ZeichenFlaeche

    End Sub

    Private Sub Button_ButtonsRight_Click(sender As Object, e As EventArgs) Handles Button_ButtonsRight.Click
        TouchBeep()
        ' Shows the second button panel at the fixed form coordinates 33, 582.
        Panel_Buttons2.Left = 33
        Panel_Buttons2.Top = 582
        Panel_Buttons2.Visible = True
    End Sub

    Private Sub Button_ButtonsLeft_Click(sender As Object, e As EventArgs) Handles Button_ButtonsLeft.Click
        TouchBeep()
        ' Returns to the first button set: hides the second panel and the smart-home device
        ' controls, sets Reportart to 0 and rebuilds the report.
        Panel_Buttons2.Visible = False
        ButtonDeviceMinus.Visible = False
        ButtonDevicePlus.Visible = False
        Label_Smarthomedevice.Visible = False
        ComboBox_SmartHome.Visible = False
        Reportart = 0
        ErstelleReport()
    End Sub

    Private Sub Button_Smarthome_Click(sender As Object, e As EventArgs) Handles Button_Smarthome.Click
        TouchBeep()
        ' Selects report kind 5 and rebuilds. This handler does not itself make the device
        ' controls visible.
        Reportart = 5
        ErstelleReport()
    End Sub

    Private Sub ButtonDeviceMinus_Click(sender As Object, e As EventArgs) Handles ButtonDeviceMinus.Click
        TouchBeep()
        ' Steps the device selection down and stops at index 0. Changing SelectedIndex raises the
        ' combo box's SelectedIndexChanged event.
        If ComboBox_SmartHome.SelectedIndex > 0 Then
            ComboBox_SmartHome.SelectedIndex -= 1
        End If
    End Sub

    Private Sub ButtonDevicePlus_Click(sender As Object, e As EventArgs) Handles ButtonDevicePlus.Click
        TouchBeep()
        ' Steps the selection up and stops at index 34, a fixed limit rather than one read from
        ' the list.
        If ComboBox_SmartHome.SelectedIndex < 34 Then
            ComboBox_SmartHome.SelectedIndex += 1
        End If
    End Sub

End Class
