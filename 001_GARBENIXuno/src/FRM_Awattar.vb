' Shows and configures hourly electricity prices: the form loads prices for the chosen source into
' the shared EPEX array, ranks them, and draws one or two days as coloured bars on a bitmap that
' becomes the background of Panel_SpotGrafik. EPEXTag selects the day shown, and every redraw goes
' through ZeichneSpotGrafik, so handlers first change EPEXTag or a setting and then redraw. The
' battery rules exist twice, as compact controls and as the larger Panel_TOU controls. The large
' controls are copied into the compact ones, and the back handler writes the compact ones to
' My.Settings before saving and closing. Changing the price source deletes the cached price files,
' clears EPEX and fetches the prices again.
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class FRM_Awattar
  ''' <summary>
  ''' Holds the bitmap the panel currently shows, so that the next redraw can dispose it before it
  ''' draws a new one.
  ''' </summary>
  Dim ZeichenFlaeche As Bitmap
  ''' <summary>
  ''' Only its date is used: DayOfYear * 24 gives the first EPEX index of the day drawn. Load and
  ''' the Today button set it to Now, and the arrow buttons move it by one day.
  ''' </summary>
  Dim EPEXTag As DateTime


  ''' <summary>
  ''' Dashed gray pen for the hour gridlines between the solid day boundaries; the fonts below label
  ''' the graph.
  ''' </summary>
  Public PenDarkGray As New Pen(Color.FromArgb(86, 86, 86)) With {.DashStyle = Drawing2D.DashStyle.Dash}
  Public Schriftart16 As New Font("Microsoft YaHei UI", 16)
  Public Schriftart12 As New Font("Microsoft YaHei UI", 12)

  Public Schriftart10 As New Font("Microsoft YaHei UI", 10)
  Public Schriftart8 As New Font("Microsoft YaHei UI", 8)

  ''' <summary>
  ''' If the TOU panel is open, its values are first copied to the small controls, because only the
  ''' small controls are written to the settings here. The min price span is not read here; its
  ''' buttons and ButtonSAVE store it directly.
  ''' </summary>
  Private Sub Panel_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Label_Titel.Click, Panel_Back.Click
    Call TouchBeep()
    If (Panel_TOU.Visible = True) Then ButtonSAVE_Click(sender, e)
    My.Settings.EPEXBatteryMaxSOC = NumericUpDown_MaxSOC.Value
    My.Settings.EPEXRankingBATTSchwelle = NumericUpDownRanking.Value
    My.Settings.EPEXBattery = CheckBox_AkkuLaden.Checked
    My.Settings.EPEXBatteryPreisSchwelle = NumericUpDown_Price.Value
    ' Save also persists the other values this form assigned to My.Settings only in memory, such
    ' as EPEXBattery, EPEXRankingMinPriceSpan, EPEXShowOneDay and the source.
    My.Settings.Save()
    Me.Close()

  End Sub
  ''' <summary>
  ''' Language 0 selects English and any other value selects German; only control texts change.
  ''' </summary>
  Private Sub SetSprache()
    If My.Settings.Language = 0 Then
      Label_TibberDemo.Text = "Demo values - enter your Tibber token in uno_config.txt!"
      Label_Titel.Text = "Hourly Price Configuration"
      Label_Datasource.Text = "Hourly Price Source:"
      CheckBox_AkkuLaden.Text = "Battery Mode 'TOU' if:"
      Label_ChargeMaximum.Text = "Charge Battery to Maximum:"
      Button_EPEXAbrufen.Text = "Refresh hourly Prices"
      Button_RecoveryLuna.Text = "Recover LUNA2000 MSC Working Mode"
      ButtonToday.Text = "Today"
      Label_Provider.Text = "Supported Energy-Provider:"
      Label_PriceUnder.Text = "Price under:"
      Label_Ranking.Text = "Ranking under:"
      CheckBox_touactivebig.Text = "Battery Mode 'TOU' if:"
      Label_bigchargeto.Text = "Charge Battery to max:"
      Label_bigpriceunder.Text = "Price under:"
      Label_bigrankingunder.Text = "Ranking under:"
      LabelBigPricespan.Text = "min Price Range:"
      ButtonSAVE.Text = "Close price configuration"
    Else
      Label_TibberDemo.Text = "Demo Werte - gib Deinen Tibber Token in der uno_config.text ein!"
      Label_Titel.Text = "Stündliche Preise Konfiguration"
      Label_Datasource.Text = "Quelle für stündliche Preise:"
      CheckBox_AkkuLaden.Text = "Batteriemodus 'TOU' wenn:"
      Label_ChargeMaximum.Text = "Lade Batterie bis max:"
      Button_EPEXAbrufen.Text = "Aktualisiere stündliche Preise"
      Button_RecoveryLuna.Text = "LUNA Standard Modus MSC wiederherstellen"
      ButtonToday.Text = "Heute"
      Label_Provider.Text = "Unterstützte Energieanbieter:"
      Label_PriceUnder.Text = "Preis unter:"
      Label_Ranking.Text = "Ranking unter:"
      CheckBox_touactivebig.Text = "Batteriemodus 'TOU' wenn:"
      Label_bigchargeto.Text = "Lade Batterie bis max:"
      Label_bigpriceunder.Text = "Preis unter:"
      Label_bigrankingunder.Text = "Ranking unter:"
      LabelBigPricespan.Text = "Min. Preisspanne:"
      ButtonSAVE.Text = "Schließe Preis Konfiguration"
    End If

  End Sub
  Private Sub FRM_Awattar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Places the form exactly over the main form.
    Me.Left = Hauptform.Left
    Me.Top = Hauptform.Top
    Call SetSprache()
    ' Runs before the checkbox is read from the settings, so on a system without a battery the
    ' checkbox loads unchecked; the change is saved only when the form is closed through the back
    ' handler.
    If My.Settings.BatteryAvailable = False Then My.Settings.EPEXBattery = False

    ' With working mode 0 the compact battery controls are disabled, and TOU_Click and the
    ' MouseDown handler also exit on 0, so Panel_TOU cannot be opened either.
    If ModbusBatteryWorkingMode = 0 Then
      CheckBox_AkkuLaden.Enabled = False
      NumericUpDownRanking.Enabled = False
      NumericUpDown_MaxSOC.Enabled = False
      NumericUpDown_Price.Enabled = False
    Else
      CheckBox_AkkuLaden.Enabled = True
      NumericUpDownRanking.Enabled = True
      NumericUpDown_MaxSOC.Enabled = True
      NumericUpDown_Price.Enabled = True
    End If

    ' The battery block is shown only for Datenquelle 1; for any other value its controls are
    ' hidden and the checkbox is cleared.
    If My.Settings.Datenquelle <> 1 Then
      PictureBox_Battery.Visible = False
      CheckBox_AkkuLaden.Visible = False
      CheckBox_AkkuLaden.Checked = False
      NumericUpDownRanking.Visible = False
      Button_RecoveryLuna.Visible = False
      Label_Ranking.Visible = False
      NumericUpDownRanking.Visible = False
      Label_ChargeMaximum.Visible = False
      NumericUpDown_MaxSOC.Visible = False
      Label_Percent.Visible = False
      Label_PriceUnder.Visible = False
      NumericUpDown_Price.Visible = False
      Label_Cent.Visible = False
    Else
      PictureBox_Battery.Visible = True
      CheckBox_AkkuLaden.Visible = True
      NumericUpDownRanking.Visible = True
      Button_RecoveryLuna.Visible = True
      Label_Ranking.Visible = True
      NumericUpDownRanking.Visible = True
      Label_ChargeMaximum.Visible = True
      NumericUpDown_MaxSOC.Visible = True
      Label_Percent.Visible = True
      Label_PriceUnder.Visible = True
      NumericUpDown_Price.Visible = True
      Label_Cent.Visible = True
    End If

    EPEXTag = Now

    ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so loading neither
    ' deletes cached files nor refetches; the Select below loads the prices. Assigning a
    ' NumericUpDown a Value outside its Minimum..Maximum throws ArgumentOutOfRangeException, so
    ' each stored setting must fit its control's range.
    ComboBoxEpexSource.SelectedIndex = My.Settings.EPEXLand
    CheckBox_AkkuLaden.Checked = My.Settings.EPEXBattery
    NumericUpDownRanking.Value = My.Settings.EPEXRankingBATTSchwelle
    NumericUpDown_MaxSOC.Value = My.Settings.EPEXBatteryMaxSOC
    NumericUpDown_Price.Value = My.Settings.EPEXBatteryPreisSchwelle
    CheckBox_touactivebig.Checked = My.Settings.EPEXBattery
    NumericUpDown_rankingbig.Value = My.Settings.EPEXRankingBATTSchwelle
    NumericUpDown_battbig.Value = My.Settings.EPEXBatteryMaxSOC
    NumericUpDown_pricebig.Value = My.Settings.EPEXBatteryPreisSchwelle
    NumericUpDown_pricespan.Value = My.Settings.EPEXRankingMinPriceSpan
    Hauptform.RoundButton(Button_Spanup, " ", " ")
    Hauptform.RoundButton(Button_Spandown, " ", " ")
    Hauptform.RoundButton(Button_BATTup, " ", " ")
    Hauptform.RoundButton(Button_BATTdown, " ", " ")
    Hauptform.RoundButton(Button_PRICEup, " ", " ")
    Hauptform.RoundButton(Button_PRICEdown, " ", " ")
    Hauptform.RoundButton(Button_Rankingup, " ", " ")
    Hauptform.RoundButton(Button_Rankingdown, " ", " ")
    Hauptform.RoundButton(ButtonSAVE, " ", " ")
    Hauptform.RoundTextBoxen(NumericUpDown_battbig)
    Hauptform.RoundTextBoxen(NumericUpDown_pricebig)
    Hauptform.RoundTextBoxen(NumericUpDown_rankingbig)
    Hauptform.RoundTextBoxen(NumericUpDown_pricespan)

    Hauptform.RoundButton(Button_EPEXAbrufen, " ", " ")
    Hauptform.RoundTextBoxen(ComboBoxEpexSource)
    Hauptform.RoundButton(ButtonLinks, " ", " ")
    Hauptform.RoundButton(ButtonToday, " ", " ")
    Hauptform.RoundButton(ButtonRechts, " ", " ")
    Hauptform.RoundButton(Button_RecoveryLuna, " ", " ")
    ' Sources 0, 1 and 3 read through Get_EPex_now and 2 reads from Tibber. Any other index loads
    ' nothing, and the graph draws whatever EPEX already holds.
    Select Case (My.Settings.EPEXLand)
      Case 0, 1, 3 ' AT/DE/smartEnergy

        Call Get_EPex_now()
        Call BerechneEPEXRanking()
      Case 2 ' Tibber

        ' Fetches today and then tomorrow, ranking after each one. An empty body counts as
        ' failure: it is logged and the other day is still tried. The steps match HoleTibber,
        ' except that the demo label is not updated.
        Dim body As String = HoleTibberJSON("today")
        If body <> "" Then
          VerarbeiteTibberPreise(body)
          BerechneEPEXRanking()
        Else
          ErrorLog("ERROR getting Tibber Prices")
        End If
        body = HoleTibberJSON("tomorrow")
        If body <> "" Then
          VerarbeiteTibberPreise(body)
          BerechneEPEXRanking()
        Else
          ErrorLog("ERROR getting Tibber Prices")
        End If
    End Select

    Call ZeigeLabelMarken()
    Call ZeichneSpotGrafik()
    ' An empty address disables the screenshot menu item and says so in its text.
    If (My.Settings.ScreenShotEmail = "") Then
      SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
      SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
    Else
      SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.Settings.ScreenShotEmail
    End If

  End Sub

  ''' <summary>
  ''' Reuses the source-change handler with the current selection, so a refresh also deletes the
  ''' cached files, clears EPEX and reloads everything.
  ''' </summary>
  Private Sub Button_EPEXAbrufen_Click(sender As Object, e As EventArgs) Handles Button_EPEXAbrufen.Click   'Hole aktuelle Spot-Preise aus dem Internet
    Call ComboBoxEpexSource_SelectionChangeCommitted(sender, e)
  End Sub

  ''' <summary>
  ''' Redraws the price graph for EPEXTag: it finds the price range, draws the axes and hour grid,
  ''' then draws one bar per hour, coloured by ranking and marked with icons for the car window, the
  ''' battery rule, flame hours and negative prices.
  ''' </summary>
  Public Sub ZeichneSpotGrafik()
    ' After the loop, minpreis holds the highest price of the 51 hours scanned and maxpreis the
    ' lowest nonzero one. The heute pair covers only the first 24 of those hours. Zero prices are
    ' skipped for the lowest value, so empty slots do not pull it down to zero.
    Dim minpreis As Double = 0
    Dim maxpreis As Double = 2000
    Dim minpreisheute As Double = 0
    Dim maxpreisheute As Double = 2000
    ' For example, 2 February has DayOfYear 33, so the scan runs from index 792 to 842, covering
    ' the 48 hours drawn plus three more.
    Dim startindex As Integer = EPEXTag.DayOfYear * 24
    Dim endindex As Integer = startindex + 50
    Dim testindex As Integer = 0
    Dim Dieses As String
    For i = startindex To endindex
      If EPEX(i).marketprice > minpreis Then minpreis = EPEX(i).marketprice
      If EPEX(i).marketprice < maxpreis And EPEX(i).marketprice <> 0 Then maxpreis = EPEX(i).marketprice
      If testindex < 24 Then
        If EPEX(i).marketprice > minpreisheute Then minpreisheute = EPEX(i).marketprice
        If EPEX(i).marketprice < maxpreisheute And EPEX(i).marketprice <> 0 Then maxpreisheute = EPEX(i).marketprice
      End If
      testindex += 1
    Next
    If My.Settings.Language = 0 Then
      If EPEXTag.ToString("dd.MM.yyyy") = Now.ToString("dd.MM.yyyy") Then
        Dieses = "today"
      Else
        Dieses = EPEXTag.ToString("dd.MM.yyyy")
      End If
      ' The label shows today's lowest, then highest, then their difference; with prices from 5 to
      ' 30 ct it reads 5.000 - 30.000 ct. and Difference 25.000 ct.
      Label_Werte.Text = "Price Range " & Dieses & ": " & FormatNumber(maxpreisheute, 3) & " - " & FormatNumber(minpreisheute, 3) & " ct.  (Difference: " & FormatNumber(minpreisheute - maxpreisheute, 3) & " ct.)"
    Else
      If EPEXTag.ToString("dd.MM.yyyy") = Now.ToString("dd.MM.yyyy") Then
        Dieses = "heute"
      Else
        Dieses = EPEXTag.ToString("dd.MM.yyyy")
      End If
      Label_Werte.Text = "Preisspanne " & Dieses & ": " & FormatNumber(maxpreisheute, 3) & " - " & FormatNumber(minpreisheute, 3) & " ct.  (Differenz: " & FormatNumber(minpreisheute - maxpreisheute, 3) & " ct.)"

    End If
    ' The old bitmap is released before a new one is created at the panel's current size, so
    ' repeated redraws do not pile up GDI handles.
    If ZeichenFlaeche IsNot Nothing Then ZeichenFlaeche.Dispose()

    ZeichenFlaeche = New Bitmap(Panel_SpotGrafik.Width, Panel_SpotGrafik.Height)
    Dim BorderX = 50
    ' testindex is reused as the EPEX index of the current hour, which places the down arrow on
    ' the bar for now.
    testindex = (Now.DayOfYear * 24) + Now.Hour

    Using myGraphics As Graphics = Graphics.FromImage(ZeichenFlaeche)
      myGraphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
      myGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

      myGraphics.Clear(Color.Black)
      Dim sf As New StringFormat With {.FormatFlags = StringFormatFlags.DirectionVertical}
      ' The top axis label is the highest price rounded to an integer, because bars are scaled so
      ' that this price reaches the top.
      myGraphics.DrawString(CInt(minpreis).ToString, Schriftart16, Brushes.White, 0, 30)
      myGraphics.DrawString("cent / kWh", Schriftart10, Brushes.White, 8, 160, sf)
      myGraphics.DrawString("0", Schriftart16, Brushes.White, 5, Panel_SpotGrafik.Height - 48)
      Dim Skalierung = 24.0
      Dim index As Integer
      ' Two-day mode uses 24 px per hour for 48 hours; hours from 24 onward are labelled again
      ' from 00.
      If My.Settings.EPEXShowOneDay = False Then
        For i = 0 To 48
          If i > 23 Then
            index = i - 24
          Else
            index = i
          End If
          If i < 48 Then
            myGraphics.DrawString(Format(index, "00"), Schriftart10, Brushes.White, BorderX + 2 + CInt(i * Skalierung), Panel_SpotGrafik.Height - 25)
          End If

          ' Solid white lines mark the start of each day and the end of the second day; every
          ' other hour gets a dashed line.
          If i = 0 Or i = 48 Or i = 24 Then
            myGraphics.DrawLine(Pens.White, BorderX + CInt(i * Skalierung), 0, BorderX + CInt(i * Skalierung), Panel_SpotGrafik.Height - 8)
          Else

            myGraphics.DrawLine(PenDarkGray, BorderX + CInt(i * Skalierung), 40, BorderX + CInt(i * Skalierung), Panel_SpotGrafik.Height - 28)
          End If
        Next

        myGraphics.DrawString(EPEXTag.ToString("dddd, dd. MMMM"), Schriftart16, Brushes.White, 70, 0)
        myGraphics.DrawString(EPEXTag.AddDays(1).ToString("dddd, dd. MMMM"), Schriftart16, Brushes.White, 650, 0)

      Else
        ' One-day mode uses 48 px per hour. The loop runs to 24, so it draws the closing line and
        ' a final label 00.
        Skalierung = 48
        For i = 0 To 24
          If i > 23 Then
            index = i - 24
          Else
            index = i
          End If
          If i < 48 Then
            myGraphics.DrawString(Format(index, "00"), Schriftart10, Brushes.White, BorderX + 12 + CInt(i * Skalierung), Panel_SpotGrafik.Height - 25)
          End If

          If i = 0 Or i = 48 Or i = 24 Then
            myGraphics.DrawLine(Pens.White, BorderX + CInt(i * Skalierung), 0, BorderX + CInt(i * Skalierung), Panel_SpotGrafik.Height - 8)
          Else

            myGraphics.DrawLine(PenDarkGray, BorderX + CInt(i * Skalierung), 40, BorderX + CInt(i * Skalierung), Panel_SpotGrafik.Height - 28)
          End If
        Next
        myGraphics.DrawString(EPEXTag.ToString("dddd, dd. MMMM"), Schriftart16, Brushes.White, 70, 0)
      End If


      startindex = EPEXTag.DayOfYear * 24
      Dim skalier As Integer
      Dim preishoehe As Double
      ' nullpunkt is the pixel height of 100 % of the highest price. Bars stand on y = nullpunkt +
      ' 50, which is 30 px above the bottom of the panel.
      Dim nullpunkt As Integer = Panel_SpotGrafik.Height - 30 - 50
      Dim skaliere As Double = nullpunkt / 100
      Dim DerPen As New Pen(Color.Orange, 2)
      Dim Farbe As Color = Color.Orange ' First color.
      Dim RunterVerlaufen As Boolean
      Dim Akkubbilder As Boolean
      ' balkenbreite is the last loop index (48 or 23) and balkenzwischenraum is the bar width: 22
      ' of 24 px in two-day mode, 46 of 48 px in one-day mode.
      Dim balkenbreite = 48
      Dim balkenzwischenraum = 22
      Dim extra_rand_um_blitz = 0
      Dim schriftart As New Font("Microsoft YaHei UI", 10)
      Dim abstandBalkenStromstaerkeW As Integer = 0
      Dim abstandBalkenpreis As Integer = 0
      If My.Settings.EPEXShowOneDay = True Then
        balkenbreite = 23
        balkenzwischenraum = 46
        extra_rand_um_blitz = 12
        schriftart.Dispose()
        schriftart = New Font("Microsoft YaHei UI", 16)
        abstandBalkenStromstaerkeW = 6
        abstandBalkenpreis = 20
      End If
      ' If no price in the window is above zero, the highest price would be 0 and the division
      ' below would fail, so it is replaced by a tiny positive value.
      If minpreis = 0 Then
        minpreis = 0.00000001 'Keine Division durch Null
      End If
      For i = 0 To balkenbreite
        RunterVerlaufen = False
        Akkubbilder = False
        ' The bar height is the price as a percentage of the highest price. Example: highest 30,
        ' price 15 gives 50 %; with a panel 380 px high, nullpunkt is 300, skaliere is 3, and the
        ' bar is 150 px tall.
        preishoehe = 100 / minpreis * EPEX(startindex + i).marketprice
        preishoehe = preishoehe + 0.00000001
        skalier = skaliere * preishoehe
        ' Negative prices give a negative height, which is clamped to 0; such hours show the spark
        ' icon instead.
        If skalier < 0 Then skalier = 0

        ' The arrow is drawn before the price check, so it also marks the current hour when that
        ' hour has no price.
        If testindex = startindex + i Then myGraphics.DrawImage(My.Resources.Pfeil_unten, New Rectangle(BorderX + 2 + extra_rand_um_blitz + CInt(i * Skalierung), 25, 20, 20))
        ' Bars are drawn only for the 48 visible hours, and a price of exactly zero is treated as
        ' no data, so no bar is drawn for it.
        If i < 48 And EPEX(startindex + i).marketprice <> 0 Then
          Farbe = Color.Orange ' First color.
          ' Colours by ranking: 1–3 yellow, 4 lawn green, 5 yellow green, 6 green, 7 dark green,
          ' 8–9 red, 100 orange red, anything else orange.
          If EPEX(startindex + i).ranking = 100 Then Farbe = Color.OrangeRed
          If EPEX(startindex + i).ranking = 1 Then Farbe = Color.Yellow
          If EPEX(startindex + i).ranking = 2 Then Farbe = Color.Yellow
          If EPEX(startindex + i).ranking = 3 Then Farbe = Color.Yellow
          If EPEX(startindex + i).ranking = 4 Then Farbe = Color.LawnGreen
          If EPEX(startindex + i).ranking = 5 Then Farbe = Color.YellowGreen

          If EPEX(startindex + i).ranking = 6 Then Farbe = Color.Green
          If EPEX(startindex + i).ranking = 7 Then Farbe = Color.DarkGreen
          If EPEX(startindex + i).ranking = 8 Then Farbe = Color.Red
          If EPEX(startindex + i).ranking = 9 Then Farbe = Color.Red
          ' With GOE_DATASOURCE 5, the car icon marks hours below the ranking threshold, not above
          ' the optional maximum price, and inside the daily charging window.
          If My.Settings.GOE_DATASOURCE = 5 Then
            Dim MaxPrice_ueberschritten As Boolean = False

            If My.Settings.EPEXRankingGOEMinPrice > 0 And EPEX(startindex + i).marketprice > My.Settings.EPEXRankingGOEMinPrice Then
              MaxPrice_ueberschritten = True
            End If
            If EPEX(startindex + i).ranking < My.Settings.EPEXRankingGOESchwelle And EPEX(startindex + i).ranking <> 0 And MaxPrice_ueberschritten = False And EPEX(startindex + i).marketprice <> 0 Then
              ' The window is built on today's date, or on tomorrow's for i > 23, based on Now and
              ' not on EPEXTag. For a window from 01:00 to 05:59, the hours starting at 00:00
              ' through 04:00 pass the test below and 05:00 does not.
              Dim startzeit As DateTime = DateTime.Parse(Now.ToString("dd.MM.yyyy ") & My.Settings.GOE_TIMEFROM & ":00")
              Dim endzeit As DateTime = DateTime.Parse(Now.ToString("dd.MM.yyyy ") & My.Settings.GOE_TIMETO & ":59")
              If i > 23 Then startzeit = DateTime.Parse(Now.AddDays(1).ToString("dd.MM.yyyy ") & My.Settings.GOE_TIMEFROM & ":00")
              If i > 23 Then endzeit = DateTime.Parse(Now.AddDays(1).ToString("dd.MM.yyyy ") & My.Settings.GOE_TIMETO & ":59")
              If EPEX(startindex + i).start_timestamp.AddHours(1) < startzeit Or EPEX(startindex + i).start_timestamp.AddMinutes(119) > endzeit Then
                RunterVerlaufen = False
              Else
                RunterVerlaufen = True

              End If
            End If
          End If

          ' The battery icon needs a ranking below EPEXRankingBATTSchwelle and, when a price
          ' threshold is set, a price below it. The highest price must also exceed this price by
          ' at least the min price span. Example: highest 30, price 12, span 20 gives 18 < 20, so
          ' no icon.
          If My.Settings.EPEXBattery = True Then

            If EPEX(startindex + i).ranking < My.Settings.EPEXRankingBATTSchwelle Then Akkubbilder = True
            If My.Settings.EPEXBatteryPreisSchwelle <> 0 Then
              ' The comparisons are evaluated left to right, so this reads (price < threshold) =
              ' False and clears the icon when the price is not below the threshold.
              If EPEX(startindex + i).marketprice < My.Settings.EPEXBatteryPreisSchwelle = False Then Akkubbilder = False
            End If
            If My.Settings.EPEXRankingMinPriceSpan > (minpreis - EPEX(startindex + i).marketprice) Then Akkubbilder = False


          End If

          ' The brush rectangle is one pixel taller than the bar, so it is never empty when
          ' skalier is 0; LinearGradientBrush rejects a zero-height rectangle.
          Using myBrush As New LinearGradientBrush(New Rectangle(BorderX + 1 + CInt(i * Skalierung), nullpunkt + 50 - skalier, balkenzwischenraum, skalier + 1), Farbe, Color.DarkSlateGray, LinearGradientMode.Vertical)
            myGraphics.FillRectangle(myBrush, BorderX + 1 + CInt(i * Skalierung), nullpunkt + 50 - skalier, balkenzwischenraum, skalier)
            If EPEX(startindex + i).ranking < 100 Then
              ' The ranking number sits inside bars taller than 20 px; for lower bars it is drawn
              ' near the top of the graph.
              If skalier > 20 Then
                myGraphics.DrawString(FormatNumber(EPEX(startindex + i).ranking, 0), schriftart, Brushes.White, BorderX + 6 + abstandBalkenStromstaerkeW + CInt(i * Skalierung), nullpunkt + 50 - skalier + 5)
              Else
                myGraphics.DrawString(FormatNumber(EPEX(startindex + i).ranking, 0), schriftart, Brushes.White, BorderX + 6 + abstandBalkenStromstaerkeW + CInt(i * Skalierung), 50)

              End If
            End If

            Dim preisnegativ As Boolean
            If EPEX(startindex + i).marketprice < 0 Then
              preisnegativ = True
            Else
              preisnegativ = False
            End If
            ' The price is written vertically, lower in the graph when the bar is taller than 100
            ' px. FormatNumber with -1 uses the regional default number of decimals.
            If skalier > 100 Then
              myGraphics.DrawString(FormatNumber(EPEX(startindex + i).marketprice, -1), schriftart, Brushes.White, BorderX + 2 + abstandBalkenStromstaerkeW + CInt(i * Skalierung), 300 - abstandBalkenpreis, sf)

            Else
              myGraphics.DrawString(FormatNumber(EPEX(startindex + i).marketprice, -1), schriftart, Brushes.White, BorderX + 2 + abstandBalkenStromstaerkeW + CInt(i * Skalierung), 200 - abstandBalkenpreis, sf)

            End If
            If EPEX(startindex + i).ranking = 8 Or EPEX(startindex + i).ranking = 9 Then
              myGraphics.DrawImage(My.Resources.flame, New Rectangle(BorderX + 4 + extra_rand_um_blitz + CInt(i * Skalierung), nullpunkt + 53 - skalier - 28, 16, 22))
            End If
            If RunterVerlaufen = True Then
              myGraphics.DrawImage(My.Resources.GARBENIX_IMAGE_Car, New Rectangle(BorderX + 4 + extra_rand_um_blitz + CInt(i * Skalierung), nullpunkt + 62 - skalier - 28, 16, 10))


            End If
            If Akkubbilder = True Then
              myGraphics.DrawImage(My.Resources.akku100, New Rectangle(BorderX + 4 + extra_rand_um_blitz + CInt(i * Skalierung), nullpunkt + 40, 16, 8))

            End If
            If preisnegativ = True Then
              myGraphics.DrawImage(My.Resources.spark, New Rectangle(BorderX + 5 + extra_rand_um_blitz + CInt(i * Skalierung), 30, 11, 16))

            End If


          End Using
        End If

      Next

      ' The string format, pen and local font are disposed here, while the shared fonts and the
      ' bitmap stay alive for later use.
      sf.Dispose()
      DerPen.Dispose()
      schriftart.Dispose()
    End Using
    ' The panel keeps showing this bitmap until the next redraw disposes it.
    Panel_SpotGrafik.BackgroundImage = ZeichenFlaeche
  End Sub
  ''' <summary>
  ''' Changes the pen passed in and returns that same instance, so the caller's pen becomes 2 px
  ''' wide with round caps in the given colour.
  ''' </summary>
  Public Shared Function Round2Pencil(DerPen As Pen, DieFarbe As Color) As Pen
    DerPen.Color = DieFarbe
    DerPen.Width = 2
    DerPen.StartCap = Drawing2D.LineCap.Round
    DerPen.EndCap = Drawing2D.LineCap.Round
    Return DerPen
  End Function


  Private Sub ComboBoxEpexSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEpexSource.SelectedIndexChanged
  End Sub


  Private Sub ComboBoxEpexSource_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBoxEpexSource.SelectionChangeCommitted
    Call TouchBeep()
    Me.Cursor = Cursors.WaitCursor
    ' DoEvents lets the wait cursor appear before the downloads below block the UI thread.
    Application.DoEvents()
    ' The choice is saved at once, because the fetch routines and ZeigeLabelMarken read EPEXLand
    ' from the settings.
    My.Settings.EPEXLand = ComboBoxEpexSource.SelectedIndex
    My.Settings.Save()

    'Alle Spotpreise löschen
    Dim pfad As String = "c:\BOPVuno\EPEX.json"
    If File.Exists(pfad) Then File.Delete(pfad)
    pfad = Path.Combine("c:\BOPVuno\EPEX" & Year(Now).ToString & ".json")
    If File.Exists(pfad) Then File.Delete(pfad)
    ' ReDim without Preserve replaces EPEX with an empty array. Its 9001 slots cover the highest
    ' index the graph reads, 366 * 24 + 50 = 8834.
    ReDim EPEX(9000)
    Label_TibberDemo.Visible = False

    Select Case My.Settings.EPEXLand
      Case 0, 1, 3 ' AT/DE/smartEnergy
        ' Sources 0, 1 and 3 read the current prices when the year file exists and otherwise fetch
        ' the whole year; ranking runs after either path.
        pfad = Path.Combine("c:\BOPVuno\EPEX" & Year(Now).ToString & ".json")
        If File.Exists(pfad) Then
          Call Get_EPex_now()
        Else
          Call Get_EPEX_Year()
        End If
        Call BerechneEPEXRanking()
      Case 2 ' Tibber

        Call HoleTibber()
    End Select
    ' The graph is redrawn after the fetch so that it shows the new prices, or empty bars if every
    ' fetch failed.
    Call ZeichneSpotGrafik()
    Call ZeigeLabelMarken()
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub CheckBox_AkkuLaden_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_AkkuLaden.CheckedChanged
  End Sub

  ''' <summary>
  ''' The warning appears only when the box is being checked. The value is mirrored to the panel
  ''' checkbox and assigned to the setting, which is persisted when the form is closed.
  ''' </summary>
  Private Sub CheckBox_AkkuLaden_Click(sender As Object, e As EventArgs) Handles CheckBox_AkkuLaden.Click
    Call TouchBeep()
    If CheckBox_AkkuLaden.Checked = True Then
      If My.Settings.Language = 0 Then
        MsgboxOwn("Only enable this feature if you have full access to the battery modes in Fusion Solar and have configured TOU in FusionSolar." + vbCrLf + vbCrLf + "Otherwise, you won't be able to get the battery back to normal operation without the help of your electrician!", "DANGER!!! DANGER!!! DANGER!!!", "OK", My.Resources.akku75, False)
      Else
        MsgboxOwn("Aktiviere diese Funktion nur dann, wenn Du Vollzugriff auf den Batteriemodus im Fusion Solar hast und der Modus TOU konfiguriert ist." + vbCrLf + vbCrLf + "Andernfalls kannst Du die Batterie nicht ohne Hilfe Deines Solarteurs wieder auf Normalbetrieb stellen!", "DANGER!!! DANGER!!! DANGER!!!", "OK", My.Resources.akku75, False)

      End If
    End If
    My.Settings.EPEXBattery = CheckBox_AkkuLaden.Checked
    CheckBox_touactivebig.Checked = CheckBox_AkkuLaden.Checked
  End Sub

  Private Sub Panel_Back_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Back.Paint
  End Sub
  Private Sub ButtonToday_Click(sender As Object, e As EventArgs) Handles ButtonToday.Click
    Call TouchBeep()
    ' Today and the two arrows only move EPEXTag and redraw; nothing is fetched, so days without
    ' loaded prices draw no bars.
    EPEXTag = Now
    Call ZeichneSpotGrafik()
  End Sub
  Private Sub ButtonRechts_Click(sender As Object, e As EventArgs) Handles ButtonRechts.Click
    Call TouchBeep()
    EPEXTag = EPEXTag.AddDays(1)
    Call ZeichneSpotGrafik()
  End Sub
  Private Sub ButtonLinks_Click(sender As Object, e As EventArgs) Handles ButtonLinks.Click
    Call TouchBeep()
    EPEXTag = EPEXTag.AddDays(-1)
    Call ZeichneSpotGrafik()
  End Sub
  Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonToday.Paint, Button_EPEXAbrufen.Paint, Button_RecoveryLuna.Paint
    Dim mybutton As Button = CType(sender, Button)
    ' The shared gradient painting comes from the main form.
    Hauptform.FarbVerlauf(mybutton, e)
  End Sub
  Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonToday.MouseDown, Button_EPEXAbrufen.MouseDown, ButtonRechts.MouseDown, ButtonLinks.MouseDown, Button_RecoveryLuna.MouseDown
    Dim mybutton As Button = CType(sender, Button)
    ' A pressed button turns dark slate gray until MouseUp restores the fixed colours.
    mybutton.BackColor = Color.DarkSlateGray
  End Sub
  Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonToday.MouseUp, Button_EPEXAbrufen.MouseUp, ButtonRechts.MouseUp, ButtonLinks.MouseUp, Button_RecoveryLuna.MouseUp
    ' The colours are reset by button name and not by sender, so each listed button gets its own
    ' standard colour back.
    Button_EPEXAbrufen.BackColor = Color.DodgerBlue
    ButtonToday.BackColor = Color.Orange
    Button_RecoveryLuna.BackColor = Color.OrangeRed

  End Sub

  Private Sub Button_RecoveryLuna_Click(sender As Object, e As EventArgs) Handles Button_RecoveryLuna.Click
    Call TouchBeep()
    ' Both checkboxes are cleared and the setting is saved at once, so the change persists even if
    ' the form is not closed through the back handler.
    CheckBox_AkkuLaden.Checked = False ' Switch off the battery control feature to avoid the battery mode from being automatically changed next time!
    CheckBox_touactivebig.Checked = False

    My.Settings.EPEXBattery = False
    My.Settings.Save()
    ' Sets the shared flag; this form does not read it again.
    BatterieModusEinmaligAusschalten = True
    MsgboxOwn("The battery control function is deactivated and the battery mode returns to 'Remote Maximum Self Consumption'. " + vbCrLf + vbCrLf + "The switching can take up to 2 minutes after returning to the main screen.", "Battery mode recovery", "OK", My.Resources.akku75, False)

  End Sub

  Private Sub NumericUpDownRanking_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownRanking.ValueChanged

  End Sub

  Private Sub ComboBox_MouseUp(sender As Object, e As MouseEventArgs) Handles ComboBoxEpexSource.MouseUp
    Dim myCombobox As ComboBox = CType(sender, ComboBox)

    ' Opening the list on MouseUp and on focus lets a single touch show the choices.
    myCombobox.DroppedDown = True
  End Sub

  Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxEpexSource.GotFocus
    Dim myCombobox As ComboBox = CType(sender, ComboBox)

    myCombobox.DroppedDown = True

  End Sub

  Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
    ' The current form is passed so that Screenshot captures this window.
    Screenshot(Me)
  End Sub
  ''' <summary>
  ''' Loads Tibber prices for today and tomorrow, ranking after each successful day and logging each
  ''' failure without stopping.
  ''' </summary>
  Public Sub HoleTibber()
    Dim body As String = HoleTibberJSON("today")
    If body <> "" Then
      VerarbeiteTibberPreise(body)
      BerechneEPEXRanking()
    Else
      ErrorLog("ERROR getting Tibber Prices")

    End If
    body = HoleTibberJSON("tomorrow")
    If body <> "" Then
      VerarbeiteTibberPreise(body)
      BerechneEPEXRanking()
    Else
      ErrorLog("ERROR getting Tibber Prices")
    End If
    ' The demo notice is updated only while the form is visible; it appears when the source is
    ' Tibber and no token is set.
    If Me.Visible = True Then
      If (My.Settings.TibberToken = "" And My.Settings.EPEXLand = 2) Then
        Label_TibberDemo.Visible = True
      Else
        Label_TibberDemo.Visible = False

      End If
    End If


  End Sub

  Private Sub NumericUpDown_MaxSOC_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_MaxSOC.ValueChanged

  End Sub
  ''' <summary>
  ''' Shows the providers covered by the chosen source; an index outside 0–3 leaves the label text
  ''' unchanged.
  ''' </summary>
  Public Sub ZeigeLabelMarken()
    Select Case My.Settings.EPEXLand
      Case 0
        Label_Marken.Text = "aWATTar, smartEnergy, Spotty (Nettopreise ohne Gebühren und Steuern)"
      Case 1
        Label_Marken.Text = "aWATTar, smartEnergy, Spotty (Nettopreise ohne Gebühren und Steuern)"
      Case 2
        Label_Marken.Text = "Tibber (Preisgestaltung laut Tibber Tarifblatt)"
      Case 3
        Label_Marken.Text = "smartEnergy (inkl. 20% MWST und 1.44ct Gebühr)"


    End Select
  End Sub

  Private Sub Panel_SpotGrafik_Click(sender As Object, e As EventArgs) Handles Panel_SpotGrafik.Click
    Call TouchBeep()
    ' A tap on the graph switches between one-day and two-day view; the choice is saved along with
    ' the other settings when the form is closed.
    My.Settings.EPEXShowOneDay = Not My.Settings.EPEXShowOneDay
    Call ZeichneSpotGrafik()
  End Sub

  ''' <summary>
  ''' A click on any of the compact battery rules opens the large TOU panel at 32,173, unless working
  ''' mode 0 locks them. The MouseDown handler below does the same for most of these controls.
  ''' </summary>
  Private Sub TOU_Click(sender As Object, e As EventArgs) Handles PictureBox_Battery.Click, Label_Ranking.Click, NumericUpDown_MaxSOC.Click, NumericUpDownRanking.Click, Label_PriceUnder.Click, Label_ChargeMaximum.Click, Label_Cent.Click, Label1.Click, NumericUpDown_Price.Click
    If ModbusBatteryWorkingMode = 0 Then Exit Sub
    Call TouchBeep()
    Panel_TOU.Left = 32
    Panel_TOU.Top = 173
    Panel_TOU.Visible = True


  End Sub

  ''' <summary>
  ''' Copies the panel values to the small controls, which the back handler saves, and stores the
  ''' min price span. The settings
  ''' already hold these values from the buttons and LostFocus handlers.
  ''' </summary>
  Private Sub ButtonSAVE_Click(sender As Object, e As EventArgs) Handles ButtonSAVE.Click
    Call TouchBeep()
    Panel_TOU.Visible = False
    NumericUpDown_MaxSOC.Value = NumericUpDown_battbig.Value
    NumericUpDown_Price.Value = NumericUpDown_pricebig.Value
    NumericUpDownRanking.Value = NumericUpDown_rankingbig.Value


    My.Settings.EPEXRankingMinPriceSpan = NumericUpDown_pricespan.Value
    EPEXTag = Now ' Immer wieder Heute anzeigen nach change of settings.

    Call ZeichneSpotGrafik()
  End Sub

  Private Sub Button_BATTup_Click(sender As Object, e As EventArgs) Handles Button_BATTup.Click
    Call TouchBeep()
    ' Each step is bounded by the control's Minimum and Maximum. The value is mirrored to the
    ' compact control and written to the setting at once, so ButtonSAVE and the back handler see
    ' the same value.
    If NumericUpDown_battbig.Value < NumericUpDown_battbig.Maximum Then NumericUpDown_battbig.Value += 1
    NumericUpDown_MaxSOC.Value = NumericUpDown_battbig.Value
    My.Settings.EPEXBatteryMaxSOC = NumericUpDown_MaxSOC.Value
  End Sub

  Private Sub Button_BATTdown_Click(sender As Object, e As EventArgs) Handles Button_BATTdown.Click
    Call TouchBeep()

    If NumericUpDown_battbig.Value > NumericUpDown_battbig.Minimum Then NumericUpDown_battbig.Value -= 1
    NumericUpDown_MaxSOC.Value = NumericUpDown_battbig.Value
    My.Settings.EPEXBatteryMaxSOC = NumericUpDown_MaxSOC.Value
  End Sub

  Private Sub Button_PRICEup_Click(sender As Object, e As EventArgs) Handles Button_PRICEup.Click
    Call TouchBeep()

    If NumericUpDown_pricebig.Value < NumericUpDown_pricebig.Maximum Then NumericUpDown_pricebig.Value += 1
    NumericUpDown_Price.Value = NumericUpDown_pricebig.Value
    My.Settings.EPEXBatteryPreisSchwelle = NumericUpDown_Price.Value
  End Sub

  Private Sub Button_PRICEdown_Click(sender As Object, e As EventArgs) Handles Button_PRICEdown.Click
    Call TouchBeep()
    If NumericUpDown_pricebig.Value > NumericUpDown_pricebig.Minimum Then NumericUpDown_pricebig.Value -= 1
    NumericUpDown_Price.Value = NumericUpDown_pricebig.Value
    My.Settings.EPEXBatteryPreisSchwelle = NumericUpDown_Price.Value
  End Sub

  Private Sub Button_Rankingup_Click(sender As Object, e As EventArgs) Handles Button_Rankingup.Click
    Call TouchBeep()
    If NumericUpDown_rankingbig.Value < NumericUpDown_rankingbig.Maximum Then NumericUpDown_rankingbig.Value += 1
    NumericUpDownRanking.Value = NumericUpDown_rankingbig.Value
    My.Settings.EPEXRankingBATTSchwelle = NumericUpDownRanking.Value

  End Sub

  Private Sub Button_Rankingdown_Click(sender As Object, e As EventArgs) Handles Button_Rankingdown.Click
    Call TouchBeep()
    If NumericUpDown_rankingbig.Value > NumericUpDown_rankingbig.Minimum Then NumericUpDown_rankingbig.Value -= 1
    NumericUpDownRanking.Value = NumericUpDown_rankingbig.Value
    My.Settings.EPEXRankingBATTSchwelle = NumericUpDownRanking.Value

  End Sub

  Private Sub CheckBox_touactivebig_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_touactivebig.CheckedChanged

  End Sub

  Private Sub CheckBox_touactivebig_Click(sender As Object, e As EventArgs) Handles CheckBox_touactivebig.Click
    ' The compact checkbox is mirrored first. Setting Checked from code does not raise its Click
    ' event, so its warning is not shown twice.
    CheckBox_AkkuLaden.Checked = CheckBox_touactivebig.Checked
    Call TouchBeep()
    If CheckBox_AkkuLaden.Checked = True Then
      If My.Settings.Language = 0 Then
        MsgboxOwn("Only enable this feature if you have full access to the battery modes in Fusion Solar and have configured TOU in FusionSolar." + vbCrLf + vbCrLf + "Otherwise, you won't be able to get the battery back to normal operation without the help of your electrician!", "DANGER!!! DANGER!!! DANGER!!!", "OK", My.Resources.akku75, False)
      Else
        MsgboxOwn("Aktiviere diese Funktion nur dann, wenn Du Vollzugriff auf den Batteriemodus im Fusion Solar hast und der Modus TOU konfiguriert ist." + vbCrLf + vbCrLf + "Andernfalls kannst Du die Batterie nicht ohne Hilfe Deines Solarteurs wieder auf Normalbetrieb stellen!", "DANGER!!! DANGER!!! DANGER!!!", "OK", My.Resources.akku75, False)

      End If
    End If
    My.Settings.EPEXBattery = CheckBox_AkkuLaden.Checked

  End Sub

  ''' <summary>
  ''' Typed values are carried over when the field loses focus, because typing does not go through
  ''' the up and down buttons.
  ''' </summary>
  Private Sub NumericUpDown_pricebig_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_pricebig.LostFocus
    NumericUpDown_Price.Value = NumericUpDown_pricebig.Value
    My.Settings.EPEXBatteryPreisSchwelle = NumericUpDown_Price.Value
  End Sub

  Private Sub NumericUpDown_battbig_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_battbig.LostFocus
    NumericUpDown_MaxSOC.Value = NumericUpDown_battbig.Value
    My.Settings.EPEXBatteryMaxSOC = NumericUpDown_MaxSOC.Value

  End Sub

  Private Sub NumericUpDown_rankingbig_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_rankingbig.LostFocus
    NumericUpDownRanking.Value = NumericUpDown_rankingbig.Value
    My.Settings.EPEXRankingBATTSchwelle = NumericUpDownRanking.Value
  End Sub

  Private Sub CheckBox_AkkuLaden_MouseDown(sender As Object, e As MouseEventArgs) Handles CheckBox_AkkuLaden.MouseDown, PictureBox_Battery.MouseDown, NumericUpDownRanking.MouseDown, NumericUpDown_MaxSOC.MouseDown, Label_Ranking.MouseDown, Label_ChargeMaximum.MouseDown, Label_PriceUnder.MouseDown, NumericUpDown_Price.MouseDown, Label_Cent.MouseDown, Label1.MouseDown
    If ModbusBatteryWorkingMode = 0 Then Exit Sub
    Call TouchBeep()
    Panel_TOU.Left = 32
    Panel_TOU.Top = 173
    Panel_TOU.Visible = True

  End Sub

  Private Sub ButtonSAVE_Paint(sender As Object, e As PaintEventArgs) Handles ButtonSAVE.Paint
    Dim mybutton As Button = CType(sender, Button)
    Hauptform.FarbVerlauf(mybutton, e)

  End Sub

  ''' <summary>
  ''' The span has no compact control; the setting is written directly on every step and stored
  ''' again by ButtonSAVE.
  ''' </summary>
  Private Sub Button_Spanup_Click(sender As Object, e As EventArgs) Handles Button_Spanup.Click
    Call TouchBeep()

    If NumericUpDown_pricespan.Value < NumericUpDown_pricespan.Maximum Then NumericUpDown_pricespan.Value += 1
    My.Settings.EPEXRankingMinPriceSpan = NumericUpDown_pricespan.Value

  End Sub

  Private Sub Button_Spandown_Click(sender As Object, e As EventArgs) Handles Button_Spandown.Click
    Call TouchBeep()
    If NumericUpDown_pricespan.Value > NumericUpDown_pricespan.Minimum Then NumericUpDown_pricespan.Value -= 1
    My.Settings.EPEXRankingMinPriceSpan = NumericUpDown_pricespan.Value
  End Sub

End Class
