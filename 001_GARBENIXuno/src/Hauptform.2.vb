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
    ''' Paints the DC power tile: title from Tag, corner value, an image, then a list or bar chart
    ''' chosen by ButtonVerhalten_DCPower.
    ''' </summary>
    Private Sub ButtonDC_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles ButtonDC.Paint
        Dim Seite As Integer
        Seite = My.Settings.ButtonVerhalten_DCPower
        ' A house-load tile (Tag "Hauslast" or "Houseload") never draws bars. For it, mode 2 falls
        ' back to the list of mode 1, while other tiles keep the setting as it is.
        If (ButtonDC.Tag = "Hauslast" Or ButtonDC.Tag = "Houseload") And My.Settings.ButtonVerhalten_DCPower = 2 Then Seite = 1

        ' In bar mode the corner value is blanked by clearing Name and Text, since Name is the
        ' text drawn in that corner.
        If Seite = 2 Then
            ButtonDC.Name = ""
            ButtonDC.Text = ""
        End If

        ' Any exception stops painting without a message, and whatever was drawn before it stays
        ' on the tile.
        Try
            Call FarbVerlauf(ButtonDC, e)

            e.Graphics.DrawString(ButtonDC.Tag.ToString, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(20, 20))

            ' The offset follows the length of Text, not of Name. Six characters sit 70 pixels
            ' from the right edge and anything else sits 110.
            If ButtonDC.Text.Length = 6 Then
                e.Graphics.DrawString(ButtonDC.Name, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(ButtonDC.Width - 70, 170))
            Else
                e.Graphics.DrawString(ButtonDC.Name, New Font(ButtonDC.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(ButtonDC.Width - 110, 170))
            End If

            If ButtonDC.Tag.ToString = "Houseload" Or ButtonDC.Tag.ToString = "Hauslast" Then
                e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_House, ButtonDC.Width - 70, 15, 46, 32)
            Else
                If Seite = 3 Then
                    e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_House, ButtonDC.Width - 90, 15, 70, 52)
                Else
                    e.Graphics.DrawImage(My.Resources.GARBENIX_IMAGE_Solar, ButtonDC.Width - 90, 15, 70, 52)
                End If
            End If

            ' Rand centres a 600-pixel-wide list, so Width 800 gives 100. A tile narrower than 600
            ' gives a negative margin, and the list starts left of the tile's edge.
            Dim Rand As Integer = (ButtonDC.Width - 600) / 2

            Dim OnlySMA As Boolean = False
            ' With data source 5 and no second or third inverter address, the first column shows
            ' SMA status, temperature and string powers on rows 226, 246 and 266. These replace
            ' the per-inverter kW rows.
            If Settings.Datenquelle = 5 And Settings.InverterIP2 = "" And Settings.InverterIP3 = "" Then
                OnlySMA = True
            End If

            ' Mode 0 draws only the title, image and corner value. Modes 1 and 3 draw the list and
            ' differ only in the large house image of mode 3. Mode 2 draws bars.
            Select Case Seite

                Case 0

                Case 1, 3

                    If OnlySMA = True Then
                        ' Status 307 or 0 shows the temperature. Any other status is written in
                        ' red, and codes not listed below appear as "Unknown Error".
                        If SMA_Status_Inverter = 307 Or SMA_Status_Inverter = 0 Then
                            e.Graphics.DrawString("Temperature:", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 60, 226))
                            e.Graphics.DrawString(FormatNumber(SMA_Inverter_Temperature(1), 1), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 180, 226))
                            e.Graphics.DrawString("°C", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 270, 226))
                        Else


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

                        ' Strings1 above 1 shows strings 1 and 2, and above 2 also strings 3 and
                        ' 4, all read from the first index of SMA_String.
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

                    ' Unlike the bar view, each list row is fixed to its index. An empty
                    ' InverterName1 leaves row 226 blank instead of moving the next name up.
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

                    ' The balcony column at Rand + 325 is drawn in every list mode, including when
                    ' OnlySMA is set.
                    If Settings.BalconyName1 <> "" Then
                        e.Graphics.DrawString(Settings.BalconyName1, New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 325, 226))
                        e.Graphics.DrawString(FormatNumber(Balcony1_DCPower, 3), New Font(ButtonDC.Font.Name, 10, FontStyle.Bold), Brushes.Black, New Point(Rand + 465, 226))
                        e.Graphics.DrawString("kW", New Font(ButtonDC.Font.Name, 10, FontStyle.Regular), Brushes.Black, New Point(Rand + 515, 226))
                        ' A charge of 0 or less is not shown, so an empty battery and a missing
                        ' reading look the same.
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

                Case 2


                    ' The maximum starts at 0, so a negative reading never becomes the scale
                    ' reference.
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
                    ' If every source is 0 or less, the maximum stays 0. The small substitute
                    ' avoids dividing by zero and leaves every bar at height 0.
                    If MaxDCPower = 0 Then MaxDCPower = 0.0001

                    Dim xxx As Integer = ButtonDC.Width - 30

                    Dim Pos As New Drawing.Point
                    Dim PosY As Integer = 0
                    ' Without a battery the bar area shrinks by 150 and PosY shifts it right by
                    ' 75, so it stays centred between the same margins.
                    If Settings.BatteryAvailable = False Then
                        PosY = 75
                        xxx = xxx - 150
                    End If
                    ' With no inverter or balcony name set, AnzahlWR is 0, the Integer conversion
                    ' of the division throws, and the empty Catch ends painting after the title
                    ' and image. Example: Width 930 with a battery gives xxx 900, and three
                    ' sources give columns of 300 and bars of 290 pixels.
                    Dim ZeilenBreite As Integer = xxx / AnzahlWR
                    Dim BalkenBreite As Integer = ZeilenBreite - 10
                    Dim BalkenHoeheMax As Integer = 150

                    Dim Pos1 As Drawing.Rectangle
                    Dim Pos2 As Drawing.Rectangle

                    Dim sf As New StringFormat With {
                        .Alignment = StringAlignment.Center,
                        .LineAlignment = StringAlignment.Center
                    }

                    ' The name font is an eighth of the bar width, capped at 26, and the row
                    ' height is a sixth, capped at 35. A 290-pixel bar gives 36 and 48, so both
                    ' caps apply. Without a battery both shrink by 4 more.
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

                    ' With more than three sources the kW values are drawn bold.
                    If AnzahlWR > 3 Then
                        FontHoeheFont = FontStyle.Bold
                    End If

                    ' Bars end at BalkenHoeheBalken + 150 and the name rows start at 226 +
                    ' BalkenHoeheBalken2. The pairs 66/0, 80/14 and 86/20 therefore always leave a
                    ' 10-pixel gap (216 to 226, 230 to 240, 236 to 246). Change both values
                    ' together to keep that gap.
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

                    Dim ZaehlerWR As Integer = 1
                    Dim BalkenHoehe As Integer
                    If Settings.InverterName1 <> "" Then
                        ' ZaehlerWR counts only configured sources, so columns are packed from the
                        ' left with no hole for an empty name. The order is inverter 1 to 3, then
                        ' balcony 1 to 3. Example: ZeilenBreite 300 and the third column give X =
                        ' 20 + 600 = 620, plus 75 without a battery.
                        Pos.X = 20 + ZeilenBreite * ZaehlerWR - ZeilenBreite + PosY
                        Pos1 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2, BalkenBreite + 10, FontHoehe2)
                        Pos2 = New Drawing.Rectangle(Pos.X - 5, 226 + BalkenHoeheBalken2 + FontHoehe2 + 6, BalkenBreite + 10, FontHoehe2)
                        ZaehlerWR = ZaehlerWR + 1
                        ' Each bar is relative to the largest source, so the largest always
                        ' reaches 150 pixels. Example: with MaxDCPower 4.0 and 2.0 kW the value is
                        ' 50 percent, and 1.5 * 50 gives a 75-pixel bar.
                        DCPerCent = (100 / MaxDCPower) * Inverter1_DCPower
                        ' The added amount stays far below one pixel after scaling by 1.5, so a
                        ' source at 0 still gets height 0 and no bar.
                        DCPerCent = DCPerCent + 0.00000001
                        ' Assigning to an Integer rounds to a whole pixel. A negative power gives
                        ' a negative height, which the next check skips.
                        BalkenHoehe = 1.5 * DCPerCent
                        ' The gradient brush needs a rectangle with non-zero height, so zero and
                        ' negative heights must not reach it. Name and value are still drawn
                        ' below.
                        If BalkenHoehe > 0 Then
                            ' The top edge is the common bottom line minus the height, so all bars
                            ' grow upward from one baseline. The brush rectangle starts one pixel
                            ' left of the filled area and is one pixel wider. Orange marks
                            ' inverters and yellow marks balcony plants.
                            lgBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(Pos.X - 1, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite + 1, BalkenHoehe), Color.Orange, Color.White, Drawing2D.LinearGradientMode.Horizontal)
                            e.Graphics.FillRectangle(lgBrush, Pos.X, BalkenHoeheBalken + 150 - BalkenHoehe, BalkenBreite, BalkenHoehe)
                        End If
                        e.Graphics.DrawString(Settings.InverterName1, New Font(ButtonDC.Font.Name, FontHoehe, FontStyle.Regular), Brushes.White, Pos1, sf)
                        ' The value font is 80 percent of the name font, rounded to a whole size.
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

    Public Sub ShowButton_DCPower()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_BATT()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_Hauslast()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_Grid()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_Today()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_Today2()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowButton_GOE()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ZeigeMitteRechts()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub ShowWifiEmpfang()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub StarteKiosk()
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub FarbVerlauf(Knopf As Button, e As PaintEventArgs)
        Throw New NotImplementedException("Hauptform")
    End Sub

    Public Sub FarbVerlaufPanel(Flaeche As Panel, e As PaintEventArgs)
        Throw New NotImplementedException("Hauptform")
    End Sub

    Private Sub Timer_Aktualisierung_Tick(sender As Object, e As EventArgs) Handles Timer_Aktualisierung.Tick
        Throw New NotImplementedException("Hauptform")
    End Sub

End Class
