' Fills and paints the dashboard tiles of the main form and drives its repeating display updates.
' The ShowButton methods and ZeigeErtrag give each tile a title and unit through RoundButton and a
' formatted value as Text. They read shared values such as Inverter1_DCPower, Batterieladeleistung
' and Yield_Total. The DC tile's Paint handler then draws those pieces with FarbVerlauf, plus
' per-source details chosen by ButtonVerhalten_DCPower. ZeigeMitteRechts stacks three panels in
' one place and shows one, ShowWifiEmpfang and StarteKiosk set the signal icon and the
' second-screen window, and the tick handler moves the flow arrows once Hauptform_Shown has
' enabled both timers.
Imports System
Imports GARBENIX.uno.My
Imports GARBENIX.uno.Language
Imports Microsoft.Win32
Imports System.Web.Script.Serialization
Imports System.Web.Script.Serialization.JavaScriptConverter
Imports System.Web.Script.Serialization.JavaScriptSerializer
Imports System.Management


Partial Public Class Hauptform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the DC tile from the pieces ShowButton_DCPower left on it: Tag as title, Name as unit
    ''' and Text as the big value. It then adds a detail area below them whose content depends on
    ''' Seite. Seite 0 adds nothing, 1 and 3 add a text list of sources, and 2 adds one bar per
    ''' named source. Any other value also adds nothing, because the Select Case has no Case Else.
    ''' </summary>
    Private Sub ButtonDC_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles ButtonDC.Paint
        Dim Seite As Integer
        Seite = My.Settings.ButtonVerhalten_DCPower
        ' When the tile shows house load, the bar view (2) falls back to the list view (1). The
        ' bars are therefore only drawn for the DC title.
        If (ButtonDC.Tag = "Hauslast" Or ButtonDC.Tag = "Houseload") And My.Settings.ButtonVerhalten_DCPower = 2 Then Seite = 1

        ' In the bar view the value and unit are cleared, so FarbVerlauf draws no big number and
        ' the unit line draws nothing. Both stay empty until they are set on the button again.
        If Seite = 2 Then
            ButtonDC.Name = ""
            ButtonDC.Text = ""
        End If

        ' Everything after this point sits in one Try with an empty Catch. A failure anywhere,
        ' such as a Nothing Tag in Tag.ToString, stops the rest of the tile from being drawn
        ' without any message.
        Try
            Call FarbVerlauf(ButtonDC, e)

            e.Graphics.DrawString(ButtonDC.Tag.ToString, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(20, 20))

            ' The unit is placed by the length of the value text. Six characters, as in "12.345",
            ' put it 70 pixels from the right edge. Any other length, such as "1.234" or
            ' "1,234.567", puts it 110 pixels from the right edge. With a Width of 400 that gives
            ' x 330 or 290.
            If ButtonDC.Text.Length = 6 Then
                e.Graphics.DrawString(ButtonDC.Name, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(ButtonDC.Width - 70, 170))
            Else
                e.Graphics.DrawString(ButtonDC.Name, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(ButtonDC.Width - 110, 170))
            End If

            ' The house-load tile gets a small house icon. Seite 3 shows a larger house icon on
            ' the DC tile, and every other case shows the solar icon.
            If ButtonDC.Tag.ToString = "Houseload" Or ButtonDC.Tag.ToString = "Hauslast" Then
                e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_House, ButtonDC.Width - 70, 15, 46, 32)
            Else
                If Seite = 3 Then
                    e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_House, ButtonDC.Width - 90, 15, 70, 52)
                Else
                    e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_Solar, ButtonDC.Width - 90, 15, 70, 52)
                End If
            End If

            ' Rand centres a 600-pixel-wide block of text columns. A Width of 900 gives 150, so
            ' text starts at x 210. A tile narrower than 600 gives a negative Rand, which shifts
            ' the columns left.
            Dim Rand As Integer = (ButtonDC.Width - 600) / 2

            Dim OnlySMA As Boolean = False
            ' OnlySMA is set only for data source setting 5 with neither a second nor a third
            ' inverter address. In that mode the list shows the SMA status and string rows instead
            ' of the named inverter rows.
            If Settings.Datenquelle = 5 And Settings.InverterIP2 = "" And Settings.InverterIP3 = "" Then
                OnlySMA = True
            End If

            Select Case Seite

                Case 0

                Case 1, 3

                    ' The SMA rows use the same y positions (226, 246, 266) as the named inverter
                    ' rows. They do not collide, because the inverter rows below also require
                    ' OnlySMA to be False.
                    If OnlySMA = True Then
                        ' A status of 307 or 0 shows the inverter temperature from
                        ' SMA_Inverter_Temperature(1) with one decimal. Any other status replaces
                        ' the temperature line with a red status word.
                        If SMA_Status_Inverter = 307 Or SMA_Status_Inverter = 0 Then
                            e.Graphics.DrawString("Temperature:", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 226))
                            e.Graphics.DrawString(FormatNumber(SMA_Inverter_Temperature(1), 1), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 180, 226))
                            e.Graphics.DrawString("°C", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 270, 226))
                        Else


                            ' Codes 35, 303 and 455 get a word; any code not listed keeps "Unknown
                            ' Error".
                            Dim Siegel As String = "Unknown Error"
                            Select Case SMA_Status_Inverter
                                Case 35
                                    Siegel = "Error"
                                Case 303
                                    Siegel = "Off"
                                Case 455
                                    Siegel = "Warning"
                                Case 307
                                    Siegel = "OK"
                                Case 0
                                    Siegel = "disconnected"
                            End Select

                            e.Graphics.DrawString("Inverter Status:", New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Red, New Point(Rand + 60, 226))
                            e.Graphics.DrawString(Siegel, New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Red, New Point(Rand + 220, 226))
                        End If

                        ' Strings1 is the number of strings on the inverter: above 1 shows strings
                        ' 1 and 2, above 2 adds strings 3 and 4. The values are read from
                        ' SMA_String(1, n) and shown in watts without decimals.
                        If Settings.Strings1 > 1 Then
                            e.Graphics.DrawString("String 1/2:", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 246))
                            e.Graphics.DrawString(FormatNumber(SMA_String(1, 1), 0) & " / " & FormatNumber(SMA_String(1, 2), 0), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 180, 246))
                            e.Graphics.DrawString("W", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 270, 246))
                        End If

                        If Settings.Strings1 > 2 Then
                            e.Graphics.DrawString("String 3/4:", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 266))
                            e.Graphics.DrawString(FormatNumber(SMA_String(1, 3), 0) & " / " & FormatNumber(SMA_String(1, 4), 0), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 180, 266))
                            e.Graphics.DrawString("W", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 270, 266))
                        End If

                    End If

                    ' Each named inverter gets one row in the left column, in the fixed order 1,
                    ' 2, 3. An inverter with an empty name leaves its row blank, and the rows
                    ' below do not move up. Values are in kW with three decimals.
                    If Settings.InverterName1 <> "" And OnlySMA = False Then
                        e.Graphics.DrawString(Settings.InverterName1, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 226))
                        e.Graphics.DrawString(FormatNumber(Inverter1_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 215, 226))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 265, 226))
                    End If
                    If Settings.InverterName2 <> "" And OnlySMA = False Then
                        e.Graphics.DrawString(Settings.InverterName2, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 246))
                        e.Graphics.DrawString(FormatNumber(Inverter2_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 215, 246))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 265, 246))
                    End If
                    If Settings.InverterName3 <> "" And OnlySMA = False Then
                        e.Graphics.DrawString(Settings.InverterName3, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 266))
                        e.Graphics.DrawString(FormatNumber(Inverter3_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 215, 266))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 265, 266))
                    End If

                    ' Balcony plants fill a right-hand column at Rand + 325, on the same three
                    ' rows as the inverters. Their state of charge is added after the kW value
                    ' only when it is above 0. A reading of 0 or less shows no percentage.
                    If Settings.BalconyName1 <> "" Then
                        e.Graphics.DrawString(Settings.BalconyName1, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 325, 226))
                        e.Graphics.DrawString(FormatNumber(Balcony1_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 465, 226))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 515, 226))
                        If Balcony_SOC(1) > 0 Then
                            e.Graphics.DrawString(FormatNumber(Balcony_SOC(1), 0) & "%", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 540, 226))
                        End If

                    End If
                    If Settings.BalconyName2 <> "" Then
                        e.Graphics.DrawString(Settings.BalconyName2, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 325, 246))
                        e.Graphics.DrawString(FormatNumber(Balcony2_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 465, 246))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 515, 246))
                        If Balcony_SOC(2) > 0 Then
                            e.Graphics.DrawString(FormatNumber(Balcony_SOC(2), 0) & "%", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 540, 246))
                        End If

                    End If
                    If Settings.BalconyName3 <> "" Then
                        e.Graphics.DrawString(Settings.BalconyName3, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 325, 266))
                        e.Graphics.DrawString(FormatNumber(Balcony3_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 465, 266))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 515, 266))
                        If Balcony_SOC(3) > 0 Then
                            e.Graphics.DrawString(FormatNumber(Balcony_SOC(3), 0) & "%", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 540, 266))
                        End If


                    End If

                ' Bar view: each source with a non-empty name takes one column, and bar heights
                ' are scaled so the strongest source reaches the full 150 pixels.
                Case 2


                    Dim MaxDCPower As Double = 0
                    Dim AnzahlWR As Integer = 0

                    If Settings.InverterName1 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Inverter1_DCPower Then MaxDCPower = Inverter1_DCPower
                    End If
                    If Settings.InverterName2 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Inverter2_DCPower Then MaxDCPower = Inverter2_DCPower
                    End If
                    If Settings.InverterName3 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Inverter3_DCPower Then MaxDCPower = Inverter3_DCPower
                    End If


                    If Settings.BalconyName1 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Balcony1_DCPower Then MaxDCPower = Balcony1_DCPower
                    End If
                    If Settings.BalconyName2 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Balcony2_DCPower Then MaxDCPower = Balcony2_DCPower
                    End If
                    If Settings.BalconyName3 <> "" Then
                        AnzahlWR = AnzahlWR + 1
                        If MaxDCPower < Balcony3_DCPower Then MaxDCPower = Balcony3_DCPower
                    End If


                    Dim DCPerCent As Double = 0
                    ' If every counted source is at 0, or none is counted, MaxDCPower becomes
                    ' 0.0001 so the percentage below is not a division by zero. With all values at
                    ' 0 each bar then rounds to height 0 and is skipped.
                    If MaxDCPower = 0 Then MaxDCPower = 0.0001

                    Dim BalkenFlaecheBreite As Integer = ButtonDC.Width - 30

                    Dim Pos As New Drawing.Point
                    Dim PosY As Integer = 0
                    ' Without a battery the bars move 75 pixels right and the bar area loses 150
                    ' pixels of width. Example: Width 930 gives 900 - 150 = 750. Three sources
                    ' then give columns of 250, bars of 240, and a first bar starting at x 95.
                    If Settings.BatteryAvailable = False Then
                        PosY = 75
                        BalkenFlaecheBreite = BalkenFlaecheBreite - 150
                    End If
                    ' With no inverter or balcony name set, AnzahlWR is 0, the Integer conversion
                    ' of the division throws, and the empty Catch ends painting after the title
                    ' and image. Example: Width 930 with a battery gives BalkenFlaecheBreite 900,
                    ' and three sources give columns of 300 and bars of 290 pixels.
                    Dim ZeilenBreite As Integer = BalkenFlaecheBreite / AnzahlWR
                    Dim BalkenBreite As Integer = ZeilenBreite - 10
                    Dim BalkenHoeheMax As Integer = 150

                    Dim Pos1 As Drawing.Rectangle
                    Dim Pos2 As Drawing.Rectangle

                    Dim sf As New StringFormat With {
                        .Alignment = StringAlignment.Center,
                        .LineAlignment = StringAlignment.Center
                    }

                    ' Label sizes follow the bar width with upper limits. A 290-pixel bar gives
                    ' 290/8 = 36, capped to 26, and 290/6 = 48, capped to 35. A 140-pixel bar
                    ' gives 18 and 23. If the size ends at zero or below, the Font constructor
                    ' throws and the Catch ends the drawing.
                    Dim FontHoehe As Integer = BalkenBreite / 8
                    If FontHoehe > 26 Then FontHoehe = 26
                    Dim FontHoehe2 As Integer = BalkenBreite / 6
                    If FontHoehe2 > 35 Then FontHoehe2 = 35

                    If Settings.BatteryAvailable = False Then
                        FontHoehe = FontHoehe - 4
                        FontHoehe2 = FontHoehe2 - 4
                    End If

                    Dim FontHoeheFont As New FontStyle

                    FontHoeheFont = FontStyle.Regular

                    ' With four or more sources the value text is bold. The label rows move down
                    ' by 14 pixels (four sources) or 20 pixels (five or six). The bar baseline
                    ' BalkenHoeheBalken + 150 moves with them, from 216 to 230 or 236.
                    If AnzahlWR > 3 Then
                        FontHoeheFont = FontStyle.Bold
                    End If

                    Dim BalkenHoeheBalken As Integer = 66
                    Dim BalkenHoeheBalken2 As Integer = 0
                    If AnzahlWR > 3 Then
                        BalkenHoeheBalken2 = 14
                        BalkenHoeheBalken = 80
                    End If
                    If AnzahlWR > 4 Then
                        BalkenHoeheBalken2 = 20
                        BalkenHoeheBalken = 86
                    End If

                    Dim lgBrush As System.Drawing.Drawing2D.LinearGradientBrush

                    ' ZaehlerWR is the next free column number, starting at 1. Sources are placed
                    ' in the fixed order inverter 1 to 3, then balcony 1 to 3, and an unnamed
                    ' source takes no column. Column n starts at 20 + ZeilenBreite × (n - 1) +
                    ' PosY.
                    Dim ZaehlerWR As Integer = 1
                    Dim BalkenHoehe As Integer
                    If Settings.InverterName1 <> "" Then
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY
                        ' The name box and the value box under it, FontHoehe2 + 6 lower, are each
                        ' 5 pixels wider than the bar on both sides. The text is centred in them
                        ' by sf.
                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        ' Example: the strongest source at 4 kW and this one at 2 kW gives 50
                        ' percent. That makes a bar 1.5 × 50 = 75 pixels high, drawn from y 66 +
                        ' 150 - 75 = 141 down to the baseline at 216. A negative power gives a
                        ' negative height, so no bar is drawn.
                        DCPerCent = (100 / MaxDCPower) * Inverter1_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            ' The gradient brush spans one pixel more on the left than the filled
                            ' area. It runs from orange to white across the bar; the balcony bars
                            ' further down use yellow.
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Orange, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.InverterName1, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        ' The kW value uses 80 percent of the name size, so a name at 26 points
                        ' gets a value at 21 points.
                        e.Graphics.DrawString(FormatNumber(Inverter1_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If
                    If Settings.InverterName2 <> "" Then
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY

                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        DCPerCent = (100 / MaxDCPower) * Inverter2_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Orange, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.InverterName2, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        e.Graphics.DrawString(FormatNumber(Inverter2_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If
                    If Settings.InverterName3 <> "" Then
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY

                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        DCPerCent = (100 / MaxDCPower) * Inverter3_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Orange, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.InverterName3, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        e.Graphics.DrawString(FormatNumber(Inverter3_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If

                    ' Balkon
                    If Settings.BalconyName1 <> "" Then
                        ' The balcony columns continue the same ZaehlerWR count after the
                        ' inverters, so they always sit to the right of every named inverter.
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY
                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        DCPerCent = (100 / MaxDCPower) * Balcony1_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Yellow, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.BalconyName1, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        e.Graphics.DrawString(FormatNumber(Balcony1_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If
                    If Settings.BalconyName2 <> "" Then
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY

                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        DCPerCent = (100 / MaxDCPower) * Balcony2_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Yellow, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.BalconyName2, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        e.Graphics.DrawString(FormatNumber(Balcony2_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If
                    If Settings.BalconyName3 <> "" Then
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY

                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        DCPerCent = (100 / MaxDCPower) * Balcony3_DCPower
                        DCPerCent = DCPerCent + 0.00000001
                        BalkenHoehe = 1.5 * DCPerCent
                        If BalkenHoehe > 0 Then
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Yellow, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.BalconyName3, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        e.Graphics.DrawString(FormatNumber(Balcony3_DCPower, 3) & " kW", New Font(ButtonDC.Font.Name, CInt(FontHoehe * 0.8), FontHoeheFont), Brushes.Black, Pos2, sf)
                    End If

            End Select

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Each tile takes its title (Tag) and unit (Name) through RoundButton, which also rounds it at
    ''' its current size, and its value as Text.
    ''' </summary>
    Public Sub ShowButton_DCPower()
        ' RoundButton receives the title and unit in the chosen language, and the value then goes
        ' into Text with three decimals.
        If My.Settings.Language = 0 Then RoundButton(ButtonDC, "DC Power", "kW") Else RoundButton(ButtonDC, "DC Leistung", "kW")
        ' With ShowRealHouseLoad the balcony plants count as DC power, as in the power bars.
        If My.Settings.ShowRealHouseLoad Then ButtonDC.Text = FormatNumber(Inverter_DCPower + Balcony_DCPower, 3) Else ButtonDC.Text = FormatNumber(Inverter_DCPower, 3)
    End Sub

    ''' <summary>
    ''' ButtonVerhalten_BATT 0 shows the charging power (negative while discharging), 1 the state
    ''' of charge.
    ''' </summary>
    Public Sub ShowButton_BATT()
        If My.Settings.ButtonVerhalten_BATT = 0 Then
            If My.Settings.Language = 0 Then
                ' A charging power of exactly 0 is labelled as going into the battery. Only values
                ' below 0 are shown as coming from it.
                If Batterieladeleistung < 0 Then RoundButton(ButtonBatt, "From Battery", "kW") Else RoundButton(ButtonBatt, "To Battery", "kW")
            Else
                If Batterieladeleistung < 0 Then RoundButton(ButtonBatt, "Von Batterie", "kW") Else RoundButton(ButtonBatt, "In Batterie", "kW")
            End If
            ' The sign is kept, so discharging shows as a negative number under the "From Battery"
            ' title.
            ButtonBatt.Text = FormatNumber(Batterieladeleistung, 3)
        Else
            If My.Settings.Language = 0 Then RoundButton(ButtonBatt, "Battery", "%") Else RoundButton(ButtonBatt, "Batterie", "%")
            ButtonBatt.Text = FormatNumber(Battery_SOC, 0)
        End If
    End Sub

    Public Sub ShowButton_Hauslast()
        If My.Settings.Language = 0 Then RoundButton(ButtonHauslast, "Houseload", "kW") Else RoundButton(ButtonHauslast, "Hauslast", "kW")
        ' With ShowRealHouseLoad the balcony DC power is added to the inverter's house load.
        ' Example: 0.800 + 0.300 shows 1.100 kW.
        If My.Settings.ShowRealHouseLoad Then ButtonHauslast.Text = FormatNumber(Inverter_Hauslast + Balcony_DCPower, 3) Else ButtonHauslast.Text = FormatNumber(Inverter_Hauslast, 3)
    End Sub

    ''' <summary>
    ''' Negative grid power is drawn from the grid (red), zero or more is fed in (green), as in the
    ''' power bars; the value keeps its sign.
    ''' </summary>
    Public Sub ShowButton_Grid()
        If Inverter_Grid < 0 Then
            ButtonGrid.BackColor = Color.OrangeRed
            If My.Settings.Language = 0 Then RoundButton(ButtonGrid, "From Grid", "kW") Else RoundButton(ButtonGrid, "Vom Netz", "kW")
        Else
            ButtonGrid.BackColor = Color.MediumSeaGreen
            If My.Settings.Language = 0 Then RoundButton(ButtonGrid, "To Grid", "kW") Else RoundButton(ButtonGrid, "Ins Netz", "kW")
        End If
        ButtonGrid.Text = FormatNumber(Inverter_Grid, 3)
    End Sub

    Public Sub ShowButton_Today()
        ' The two yield tiles share ZeigeErtrag but each has its own mode setting, so they can
        ' show different figures side by side.
        ZeigeErtrag(ButtonToday, My.Settings.ButtonVerhalten_YIELDS)
    End Sub

    Public Sub ShowButton_Today2()
        ZeigeErtrag(ButtonToday2, My.Settings.ButtonVerhalten_YIELDS2)
    End Sub

    ''' <summary>
    ''' Modus 0 is today's yield, 1 the total yield, 2 its CO² equivalent (475 g per kWh, as in the
    ''' kiosk).
    ''' </summary>
    Private Sub ZeigeErtrag(Kachel As Button, Modus As Integer)
        ' Any mode other than 0 or 1 falls through to the CO² view.
        Select Case Modus
            Case 0
                If My.Settings.Language = 0 Then RoundButton(Kachel, "Yield Today", "kWh") Else RoundButton(Kachel, "Ertrag Heute", "kWh")
                Kachel.Text = FormatNumber(Yield_Today, 2)
            Case 1
                If My.Settings.Language = 0 Then RoundButton(Kachel, "Total yield", "MWh") Else RoundButton(Kachel, "Gesamtertrag", "MWh")
                ' Yield_Total is divided by 1000 for the MWh display, so 12345 shows as 12.35.
                Kachel.Text = FormatNumber(Yield_Total / 1000, 2)
            Case Else
                If My.Settings.Language = 0 Then RoundButton(Kachel, "CO² equivalent", "t") Else RoundButton(Kachel, "CO² Equivalent", "t")
                ' Example: a Yield_Total of 20000 gives 20000 / 1000 × 475 / 1000 = 9.50 t.
                Kachel.Text = FormatNumber(Yield_Total / 1000 * 475 / 1000, 2)
        End Select
    End Sub

    ''' <summary>
    ''' The button takes the colour of the override's panel button (surplus blue, off gray, on
    ''' green); the panel shows current, phases and charging power.
    ''' </summary>
    Public Sub ShowButton_GOE()
        ' An override value other than 0, 1 or 2 leaves the button's previous colour unchanged.
        Select Case My.Settings.GOE_MANUAL_SWITCH_OVERRIDE
            Case 0
                ButtonGOE.BackColor = Color.DodgerBlue
            Case 1
                ButtonGOE.BackColor = Color.Gray
            Case 2
                ButtonGOE.BackColor = Color.MediumSeaGreen
        End Select
        RoundButton(ButtonGOE, "Wallbox", "kW")
        ButtonGOE.Text = FormatNumber(GOE_DATAFROMGOE_CHARGINGPOWER, 1)
        Label_GoeKilowatt.Text = FormatNumber(GOE_DATAFROMGOE_CHARGINGPOWER, 1) & " kW"
        ' The amperes shown come from the GOE_Ampere setting. Only the kW figure is the charging
        ' power reported in GOE_DATAFROMGOE_CHARGINGPOWER.
        Label_Goe_Amps.Text = My.Settings.GOE_Ampere.ToString & " Ampere"
        ' Any phase setting other than 1 is shown as three phases. The word for it is taken from
        ' Label_Phases.Text.
        If My.Settings.GOE_Phases = 1 Then Label_Goe_Phases.Text = "1 Phase" Else Label_Goe_Phases.Text = "3 " & Label_Phases.Text
    End Sub

    ''' <summary>
    ''' InfosMitteRechts picks the view in the middle right: 0 flow graphic, 1 power bars, 2 surplus
    ''' table. All three sit where the designer put the surplus table.
    ''' </summary>
    Public Sub ZeigeMitteRechts()
        ' The panels are moved before any is shown, so switching views never leaves one of them at
        ' its designer position.
        Panel_Grafik.Location = Panel_Sureplus.Location
        Panel_Leistungsbalken.Location = Panel_Sureplus.Location
        ' A setting outside 0 to 2 hides all three panels and refreshes none of them.
        Panel_Grafik.Visible = (My.Settings.InfosMitteRechts = 0)
        Panel_Leistungsbalken.Visible = (My.Settings.InfosMitteRechts = 1)
        Panel_Sureplus.Visible = (My.Settings.InfosMitteRechts = 2)
        If Panel_Grafik.Visible Then ZeigeFlussGrafik()
        If Panel_Leistungsbalken.Visible Then ZeigeLeistungsbalken()
        If Panel_Sureplus.Visible Then ZeigeSurePlusPanel()
    End Sub

    ''' <summary>
    ''' Link quality of the first wireless interface in /proc/net/wireless (0 to 70) as 0 to 3
    ''' bars; without that file or interface, no signal.
    ''' </summary>
    Public Sub ShowWifiEmpfang()
        Dim Qualitaet As Double = 0
        If IO.File.Exists("/proc/net/wireless") Then
            Dim Zeilen() As String = IO.File.ReadAllLines("/proc/net/wireless")
            ' The first two lines of the file are headers, so index 2 is the first interface. Its
            ' third whitespace-separated field is the link quality. Val reads the leading number
            ' and stops at a trailing dot, so "54." gives 54.
            If Zeilen.Length > 2 Then Qualitaet = Val(Zeilen(2).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(2))
        End If
        ' Example: a quality of 54 shows three bars, 30 shows two, 10 shows one, and 0 or no data
        ' shows none.
        If Qualitaet > 46 Then
            PictureBox_Wifi.Image = My.Resources.wifi3
        ElseIf Qualitaet > 23 Then
            PictureBox_Wifi.Image = My.Resources.wifi2
        ElseIf Qualitaet > 0 Then
            PictureBox_Wifi.Image = My.Resources.wifi1
        Else
            PictureBox_Wifi.Image = My.Resources.wifi0
        End If
    End Sub

    ''' <summary>
    ''' With UseKiosk = 1 and a second screen, the kiosk fills the first screen that is not the
    ''' primary one.
    ''' </summary>
    Public Sub StarteKiosk()
        If UseKiosk = 1 And Screen.AllScreens.Count > 1 Then
            ' The loop does not stop at the first match. With several secondary screens, the kiosk
            ' ends with the bounds of the last one in AllScreens.
            For Each Bildschirm As Screen In Screen.AllScreens
                If Bildschirm.Primary = False Then FRM_Kiosk.Bounds = Bildschirm.Bounds
            Next
            FRM_Kiosk.Show()
        End If
    End Sub

    ''' <summary>
    ''' Vertical gradient from BackColor down to a darker shade, then Text in ForeColor: centred
    ''' (_SF), or at the bottom (_SF1) when TextAlign is BottomCenter.
    ''' </summary>
    Public Sub FarbVerlauf(Knopf As Button, e As PaintEventArgs)
        ' Each colour channel is scaled to 70 percent, with CInt rounding half to even. DodgerBlue
        ' (30, 144, 255) becomes (21, 101, 178). FromArgb with three values gives an opaque
        ' colour.
        Dim Dunkel As Color = Color.FromArgb(CInt(Knopf.BackColor.R * 0.7), CInt(Knopf.BackColor.G * 0.7), CInt(Knopf.BackColor.B * 0.7))
        e.Graphics.FillRectangle(New System.Drawing.Drawing2D.LinearGradientBrush(Knopf.ClientRectangle, Knopf.BackColor, Dunkel, Drawing2D.LinearGradientMode.Vertical), Knopf.ClientRectangle)
        If Knopf.TextAlign = ContentAlignment.BottomCenter Then
            e.Graphics.DrawString(Knopf.Text, Knopf.Font, New SolidBrush(Knopf.ForeColor), Knopf.ClientRectangle, _SF1)
        Else
            e.Graphics.DrawString(Knopf.Text, Knopf.Font, New SolidBrush(Knopf.ForeColor), Knopf.ClientRectangle, _SF)
        End If
    End Sub

    ''' <summary>
    ''' Horizontal gradient from BackColor to a darker shade, for bars and lines; black stays black.
    ''' </summary>
    Public Sub FarbVerlaufPanel(Flaeche As Panel, e As PaintEventArgs)
        ' The panel uses a stronger darkening than the buttons, to 60 percent: (255, 165, 0)
        ' becomes (153, 99, 0).
        Dim Dunkel As Color = Color.FromArgb(CInt(Flaeche.BackColor.R * 0.6), CInt(Flaeche.BackColor.G * 0.6), CInt(Flaeche.BackColor.B * 0.6))
        e.Graphics.FillRectangle(New System.Drawing.Drawing2D.LinearGradientBrush(Flaeche.ClientRectangle, Flaeche.BackColor, Dunkel, Drawing2D.LinearGradientMode.Horizontal), Flaeche.ClientRectangle)
    End Sub

    ''' <summary>
    ''' Every second: the clock, the flow arrows and the Modbus progress. An arrow moves 10 pixels
    ''' in its direction and starts again at its place in Tag after 20; the TOU arrows run the whole
    ''' line and start again at Tag.
    ''' </summary>
    Private Sub Timer_Aktualisierung_Tick(sender As Object, e As EventArgs) Handles Timer_Aktualisierung.Tick
        Label_Time.Text = Now.ToString("HH:mm")
        ' Tag holds each arrow's start position and must convert to an integer. Starting at a Tag
        ' of 100, an arrow steps 100, 110, 120. At 130 the check against Tag + 20 sends it back to
        ' 100, so it cycles over three positions.
        For Each Pfeil As PictureBox In {Pfeil_DC_HOUSE, Pfeil_DC_GRID, Pfeil_BATT_HOUSE, Pfeil_HOUSE_GRID, Pfeil_GOE, Pfeil_Balcony}
            Pfeil.Left += 10
            If Pfeil.Left > CInt(Pfeil.Tag) + 20 Then Pfeil.Left = CInt(Pfeil.Tag)
        Next
        For Each Pfeil As PictureBox In {Pfeil_DC_BATT, Pfeil_GRID_HOUSE}
            ' These arrows point the other way: from a Tag of 100 they step 100, 90, 80 and jump
            ' back when they pass 80.
            Pfeil.Left -= 10
            If Pfeil.Left < CInt(Pfeil.Tag) - 20 Then Pfeil.Left = CInt(Pfeil.Tag)
        Next
        For Each Pfeil As PictureBox In {Pfeil_TOU, Pfeil1_TOU, Pfeil2_TOU}
            Pfeil.Left -= 10
            ' The TOU arrows run left until they pass the left end of Linie_TOU, then jump back to
            ' their Tag position.
            If Pfeil.Left < Linie_TOU.Left Then Pfeil.Left = CInt(Pfeil.Tag)
        Next
        ' Panel_MBProgress is 100 pixels wide, one per percent.
        If Panel_MBProgress.Visible Then
            Panel_MBProgress.Width = ModbusProgressInProzent
            Label_MBUSPercent.Text = ModbusProgressInProzent.ToString & "%"
        End If
    End Sub

    Private Sub Hauptform_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Values and clock run from the moment the window is up.
        Timer_Werte.Enabled = True
        ' Timer_Werte is enabled first, then Timer_Aktualisierung, both in the same handler.
        Timer_Aktualisierung.Enabled = True
    End Sub

End Class
