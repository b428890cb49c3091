' Shows live photovoltaic, house load, grid and battery readings on a form as English or German
' labels, a power ring drawn into Panel_Grafik, stacked load bars and a status line. The readings
' come from shared values such as Inverter_DCPower, Inverter_Grid, Battery_SOC and Yield_Total.
' AktualisiereKiosk turns them into text and graphics and runs from Panel_Grafik's Paint event, so
' any Refresh of that panel runs it again. It skips a redraw while PV power, active power, grid
' power and SOC all equal the copies kept in the LastKiosk fields. That is why the menu handlers
' add a tiny amount to Inverter_Grid before refreshing. The context menu handlers store the colour
' scheme, display toggles and the ring maximum in My.Settings, and SetFarbschema recolours the
' form from the stored colour name.
Partial Class FRM_Kiosk
    ''' <summary>
    ''' Values from the last completed update, compared in AktualisiereKiosk to detect unchanged
    ''' readings; all four are Double because the As clause covers the whole list.
    ''' </summary>
    Public LastKiosk_RealTime_mppt_power, LastKiosk_RealTime_active_power, LastKiosk_PowerSensor_active_power, LastKiosk_Battery_SOC As Double
    ''' <summary>
    ''' Language 0 selects English captions and any other value selects German; only the caption
    ''' labels are set here, while value texts are set on each update.
    ''' </summary>
    Private Sub SetSprache()
        If My.Settings.Language = 0 Then
            Me.Label_Ertragheute.Text = "Yield Today"
            Me.Label_ErtragMonat.Text = "PV Power"
            Me.Label_Gesamtertrag.Text = "Total yield"
            Me.Label_GespartesCO2.Text = "CO" + "²"c + " equivalent"
            Me.Label_Batteriestand.Text = "Battery level"
        Else
            Me.Label_Ertragheute.Text = "Ertrag Heute"
            Me.Label_ErtragMonat.Text = "PV Leistung"
            Me.Label_Gesamtertrag.Text = "Gesamtertrag"
            Me.Label_GespartesCO2.Text = "CO" + "²"c + " Equivalent"
            Me.Label_Batteriestand.Text = "Batteriestand"
        End If
    End Sub
    ''' <summary>
    ''' Language, colours and menu check marks come from My.Settings. The panels are then positioned
    ''' from the client size, so the layout depends on the size the form has when it loads.
    ''' </summary>
    Private Sub FRM_Kiosk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetSprache()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Application.UseWaitCursor = False
        SetFarbschema()
        ShowHouseLoadAsBarsToolStripMenuItem.Checked = My.Settings.ZeigeHausVerbrauchBalken
        ShowHouseLoadAsCircleToolStripMenuItem.Checked = My.Settings.ZeigeHausVerbrauchKreis
        ShowBatterySymbolToolStripMenuItem.Checked = My.Settings.KioskShowBattery
        Me.Panel_Top.Width = Me.ClientSize.Width + 100
        ' Splits the width left after two 800-pixel blocks into three equal gaps. With a client
        ' width of 1920 the gap is about 106.7, so Panel_Grafik starts near 107 and Panel_Daten at
        ' 107*2+800 = 1014.
        Me.Panel_Grafik.Left = (Me.ClientSize.Width - 1600) / 3
        Me.Panel_Daten.Left = CInt((Me.ClientSize.Width - 1600) / 3) * 2 + 800
        ' Centres an 800-pixel block in the height below Panel_Top, then lifts it 20 pixels. With
        ' a height of 1080 and a top panel of 100: (1080-100-800)/2 + 100 - 20 = 170.
        Me.Panel_Grafik.Top = CInt((Me.ClientSize.Height - Me.Panel_Top.Height - 800) / 2) + Me.Panel_Top.Height - 20
        Me.Panel_Daten.Top = Me.Panel_Grafik.Top

        Me.Label_Status.Left = 0
        Me.Label_Status.Width = Me.ClientSize.Width
        Me.Label_Status.Top = Me.ClientSize.Height - 50
        Me.PictureBox_UnoLogo.Top = Me.Label_Status.Top - 50
        Me.PictureBox_UnoLogo.Left = (Me.Width - Me.PictureBox_UnoLogo.Width) / 2

        Me.Label_PlantTitel.Text = My.Settings.GARBENIXTitle
        Me.Panel_HB.Left = Me.Panel_Grafik.Left + Me.Panel_Grafik.Width + 2
        Me.Panel_HB.Top = Me.Panel_Grafik.Top
    End Sub
    ''' <summary>
    ''' A click on either panel only forces a repaint, and the repaint runs AktualisiereKiosk
    ''' through the Paint handler.
    ''' </summary>
    Private Sub Panel_Grafik_Click(sender As Object, e As EventArgs) Handles Panel_Grafik.Click, Panel_Daten.Click
        Me.Panel_Grafik.Refresh()
    End Sub
    Private Sub Panel_Grafik_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Grafik.Paint
        AktualisiereKiosk()
    End Sub
    ''' <summary>
    ''' Gathers the current readings, exits early when nothing relevant changed, then fills the
    ''' value labels and status line and sets the battery display. It then draws the PV ring (with
    ''' house load when enabled) and shows house load bars. The width checks between stages stop the
    ''' work for a form whose width is zero.
    ''' </summary>
    Public Sub AktualisiereKiosk()
        If Me.Width = 0 Then Exit Sub
        Dim aktDcLeistung As Double
        Dim aktHaLeistung As Double
        ' With ShowRealHouseLoad the balcony PV power is added to both the PV figure and the house
        ' load figure; otherwise only the inverter values are used.
        If My.Settings.ShowRealHouseLoad Then
            aktDcLeistung = Inverter_DCPower + Balcony_DCPower
            aktHaLeistung = Inverter_Hauslast + Balcony_DCPower
        Else
            aktDcLeistung = Inverter_DCPower
            aktHaLeistung = Inverter_Hauslast
        End If
        ' Raises the ring's maximum automatically when the current PV power exceeds it, but only
        ' for readings below 1000, so the ring scale follows the largest plausible value seen.
        If aktDcLeistung > My.Settings.MaxDCPower And aktDcLeistung < 1000 Then
            My.Settings.MaxDCPower = aktDcLeistung
        End If
        ' Yields and house load are not part of this check, so a change in them alone does not
        ' redraw the display.
        If LastKiosk_RealTime_mppt_power = aktDcLeistung And LastKiosk_RealTime_active_power = Inverter_ActivePower And LastKiosk_PowerSensor_active_power = Inverter_Grid And LastKiosk_Battery_SOC = Battery_SOC Then Exit Sub
        LastKiosk_RealTime_mppt_power = aktDcLeistung
        LastKiosk_RealTime_active_power = Inverter_ActivePower
        LastKiosk_PowerSensor_active_power = Inverter_Grid
        LastKiosk_Battery_SOC = Battery_SOC
        Application.UseWaitCursor = False
        Me.Label_ErtragHeuteWert.Text = FormatNumber(Yield_Today, 2) + " kWh"
        ' A configured balcony name replaces the second caption and the value shows balcony power.
        ' Values above 999 are shown in kW; otherwise the value is multiplied by 1000 and shown in
        ' W, so 0.35 becomes "350 W".
        If My.Settings.BalconyName1 <> "" Then
            Me.Label_ErtragMonat.Text = My.Settings.BalconyName1
            If Balcony_DCPower > 999 Then
                Me.Label_ErtragMonatWert.Text = FormatNumber(Balcony_DCPower, 3) + " kW"
            Else
                Me.Label_ErtragMonatWert.Text = FormatNumber(Balcony_DCPower * 1000, 0) + " W"
            End If
        Else
            ' Restores the caption because an earlier update with a balcony name may have
            ' overwritten it.
            If My.Settings.Language = 0 Then Me.Label_ErtragMonat.Text = "PV Power" Else Me.Label_ErtragMonat.Text = "PV Leistung"
            Me.Label_ErtragMonatWert.Text = FormatNumber(aktDcLeistung, 3) + " kW"
        End If

        Me.Label_GesamtertragWert.Text = FormatNumber(Yield_Total / 1000, 2) & " MWh"
        ' Yield_Total is treated as kWh here. 20000 gives 20 MWh and 20*475/1000 = 9.5 tons.
        Dim gespartesCO2 As Double = Yield_Total / 1000 * 475 / 1000
        Dim hinweis_germanHelper As String = ""
        If My.Settings.Language = 0 Then
            Me.Label_GespartesCO2Wert.Text = FormatNumber(gespartesCO2, 2) & " tons CO" + "²"c
        Else
            Me.Label_GespartesCO2Wert.Text = FormatNumber(gespartesCO2, 2) & " Tonnen CO" + "²"c
        End If
        If Me.Width = 0 Then Exit Sub
        Me.Label_Status.Text = ""
        If My.Settings.Language = 0 Then
            ' A charge power of exactly zero is reported as charging.
            If Batterieladeleistung < 0 Then
                Me.Label_Status.Text += "Battery is discharging" + " | "
            Else
                Me.Label_Status.Text += "Battery is charging" + " | "
            End If
            If My.Settings.SmartmeterAvailable Then
                ' A negative Inverter_Grid means drawing from the grid; the number is printed with
                ' its sign, for example "-1.234 kW".
                If Inverter_Grid < 0 Then
                    Me.Label_Status.Text += "House load" + ": " + FormatNumber(aktHaLeistung, 3) + " kW | " + "from grid" + ": " + FormatNumber(Inverter_Grid, 3) + " kW" + " | "
                Else
                    Me.Label_Status.Text += "House load" + ": " + FormatNumber(aktHaLeistung, 3) + " kW | " + "to grid" + ": " + FormatNumber(Inverter_Grid, 3) + " kW" + " | "
                End If
            End If
            Me.Label_Status.Text += " Last update: " + Now.ToString("dd.MM.yyyy HH:mm") + "  |"
            Me.Label_Status.Text += " ©" + Year(Now).ToString + " www.pv-display.example"
        Else
            If Batterieladeleistung < 0 Then
                Me.Label_Status.Text += "Batterie wird entladen" + " | "
            Else
                Me.Label_Status.Text += "Batterie wird geladen" + " | "
            End If
            If My.Settings.SmartmeterAvailable Then
                If Inverter_Grid < 0 Then
                    Me.Label_Status.Text += "Hauslast" + ": " + FormatNumber(aktHaLeistung, 3) + " kW | " + "vom Netz" + ": " + FormatNumber(Inverter_Grid, 3) + " kW" + " | "
                Else
                    Me.Label_Status.Text += "Hauslast" + ": " + FormatNumber(aktHaLeistung, 3) + " kW | " + "ins Netz" + ": " + FormatNumber(Inverter_Grid, 3) + " kW" + " | "
                End If
            End If
            Me.Label_Status.Text += " Letzte Aktualisierung: " + Now.ToString("dd.MM.yyyy HH:mm") + "  |"
            Me.Label_Status.Text += " ©" + Year(Now).ToString + " www.pv-display.example"
        End If
        If Me.Width = 0 Then Exit Sub
        ' Processes pending window messages so the new label texts can paint before the graphics
        ' are drawn; other queued events can also run at this point.
        Application.DoEvents()

        If My.Settings.BatteryAvailable Then
            ' CInt rounds the SOC for display, so 67.5 shows as "68 %".
            Me.Label_BatteriestandWert.Text = CInt(Battery_SOC).ToString() + " %"
            Me.Label_Batteriestand.Visible = True
            Me.Label_BatteriestandWert.Visible = True
            Me.Panel_Daten.Top = Me.Panel_Grafik.Top

            If My.Settings.KioskShowBattery Then
                ' The inner battery bar is 1.26 pixels per percent: 100 % gives 126 pixels and 50
                ' % gives 63.
                Me.Panel_NW_Battery_Insisde.Width = Battery_SOC * 1.26
                Me.Panel_BatteriePaint1.Visible = True
            Else
                Me.Panel_BatteriePaint1.Visible = False
            End If
        Else
            Me.Panel_BatteriePaint1.Visible = False
            Me.Label_Batteriestand.Visible = False
            Me.Label_BatteriestandWert.Visible = False
            ' Without a battery the battery row is hidden and the data panel moves 50 pixels
            ' lower.
            Me.Panel_Daten.Top = Me.Panel_Grafik.Top + 50

        End If


        ' Scales PV power to a percentage of MaxDCPower, rounded to Integer. With a maximum of 10
        ' and 5.5 kW the value is 55, which adds one extra sun (above 40) for two suns in total.
        ' The clamp to 100 comes after the icon choice, so readings above the maximum still get
        ' three suns.
        Dim arcValue As Integer = 100 / My.Settings.MaxDCPower * aktDcLeistung
        Dim pvIcon As String = "☼"
        ' Exactly zero PV power switches the icon to a moon; arcValue is then 0, so no suns are
        ' added.
        If aktDcLeistung = 0 Then pvIcon = " ☽ "
        If arcValue > 40 Then pvIcon += "☼"
        If arcValue > 70 Then pvIcon += "☼"
        If arcValue > 100 Then arcValue = 100

        If My.Settings.SmartmeterAvailable And My.Settings.ZeigeHausVerbrauchKreis Then
            Me.Label_Hausverbrauch.Visible = True
            Me.Panel_Hausverbrauch.Visible = True
            Me.Label_PVErtrag.Visible = True
            Me.Panel_PVErtrag.Visible = True
            ' House load uses the same MaxDCPower scale as the PV ring, so both arcs are
            ' comparable; it is capped at 100 but not floored at 0.
            Dim hausverbrauch As Integer = 100 / My.Settings.MaxDCPower * aktHaLeistung
            If hausverbrauch > 100 Then hausverbrauch = 100
            If My.Settings.Language = 0 Then
                Me.Label_Hausverbrauch.Text = "House " + FormatNumber(aktHaLeistung, 3) + " kW"
            Else
                Me.Label_Hausverbrauch.Text = "Haus " + FormatNumber(aktHaLeistung, 3) + " kW"
            End If
            Me.Label_PVErtrag.Text = "PV " + FormatNumber(aktDcLeistung, 3) + " kW"
            If Me.Width = 0 Then Exit Sub
            Try
                ' Each drawing path first calls the routine with zero PV and blank texts, then
                ' with the real values and labels. The empty Catch lets the rest of the update run
                ' if drawing throws.
                BODrawDoubleProgress(Me.Panel_Grafik, 0, hausverbrauch, System.Drawing.Color.Azure, Panel_Grafik.ForeColor, 150, "         ", "         ")
                BODrawDoubleProgress(Me.Panel_Grafik, arcValue, hausverbrauch, System.Drawing.Color.Azure, Panel_Grafik.ForeColor, 150, FormatNumber(aktDcLeistung, 3) + " kW", pvIcon)
            Catch : End Try
        Else
            Me.Label_Hausverbrauch.Visible = False
            Me.Panel_Hausverbrauch.Visible = False
            Me.Label_PVErtrag.Visible = False
            Me.Panel_PVErtrag.Visible = False
            If Me.Width = 0 Then Exit Sub
            Try
                BODrawProgress(Me.Panel_Grafik, 0, System.Drawing.Color.Azure, Panel_Grafik.ForeColor, 150, 0, "         ", "         ")
                BODrawProgress(Me.Panel_Grafik, arcValue, System.Drawing.Color.Azure, Panel_Grafik.ForeColor, 150, 0, FormatNumber(aktDcLeistung, 3) + " kW", pvIcon)
            Catch : End Try
        End If
        If Me.Width = 0 Then Exit Sub
        ' All eleven bars are hidden first so that bars disappear again when the load drops.
        Me.Panel_V05.Visible = False
        Me.Panel_V1.Visible = False
        Me.Panel_V15.Visible = False
        Me.Panel_V2.Visible = False
        Me.Panel_V25.Visible = False
        Me.Panel_V3.Visible = False
        Me.Panel_V35.Visible = False
        Me.Panel_V4.Visible = False
        Me.Panel_V45.Visible = False
        Me.Panel_V5.Visible = False
        Me.Panel_V55.Visible = False

        If My.Settings.SmartmeterAvailable And My.Settings.ZeigeHausVerbrauchBalken Then
            ' The first bar always shows, and each further bar needs 0.5 kW more, starting above
            ' 0.7 kW. A load of 2.0 kW shows V05, V1, V15 and V2, while V25 needs more than 2.2.
            Me.Panel_V05.Visible = True
            If aktHaLeistung > 0.7 Then Me.Panel_V1.Visible = True
            If aktHaLeistung > 1.2 Then Me.Panel_V15.Visible = True
            If aktHaLeistung > 1.7 Then Me.Panel_V2.Visible = True
            If aktHaLeistung > 2.2 Then Me.Panel_V25.Visible = True
            If aktHaLeistung > 2.7 Then Me.Panel_V3.Visible = True
            If aktHaLeistung > 3.2 Then Me.Panel_V35.Visible = True
            If aktHaLeistung > 3.7 Then Me.Panel_V4.Visible = True
            If aktHaLeistung > 4.2 Then Me.Panel_V45.Visible = True
            If aktHaLeistung > 4.7 Then Me.Panel_V5.Visible = True
            If aktHaLeistung > 5.2 Then Me.Panel_V55.Visible = True
            Me.Panel_HB.Visible = True
        Else
            Me.Panel_HB.Visible = False
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each colour menu item stores a colour name, saves the settings and applies the scheme at
    ''' once.
    ''' </summary>
    Private Sub OrangeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OrangeToolStripMenuItem1.Click
        My.Settings.KioskFarbschema = "Orange"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub GreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GreenToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "GreenYellow"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub YellowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YellowToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "Yellow"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub GrayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrayToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "Lightgray"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    ''' <summary>
    ''' Every coloured element reads the same stored name through Color.FromName; a name that is not
    ''' a known colour gives a colour with all components zero.
    ''' </summary>
    Private Sub SetFarbschema()
        Me.Panel_Top.BackColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_Ertragheute.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_ErtragMonat.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_Gesamtertrag.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_GespartesCO2.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_Batteriestand.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_Status.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Label_PVErtrag.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Panel_PVErtrag.BackColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Panel_Grafik.ForeColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        Me.Panel_NW_Battery_Insisde.BackColor = System.Drawing.Color.FromName(My.Settings.KioskFarbschema)
        ' The tiny change to the grid value defeats the unchanged-readings check in
        ' AktualisiereKiosk, so the following Refresh really redraws with the new colours.
        Inverter_Grid += 0.00001
        Me.Panel_Grafik.Refresh()
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    Private Sub OrangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrangeToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "DeepSkyBlue"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub PinkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PinkToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "Pink"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub AdfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdfToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "White"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub AdsfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdsfToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "YellowGreen"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub AsdfToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AsdfToolStripMenuItem1.Click
        My.Settings.KioskFarbschema = "Violet"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    Private Sub AsdfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsdfToolStripMenuItem.Click
        My.Settings.KioskFarbschema = "Aquamarine"
        My.Settings.Save()
        SetFarbschema()
    End Sub

    ''' <summary>
    ''' Each toggle flips its check mark, nudges Inverter_Grid so the next update is not skipped,
    ''' saves the new state and redraws.
    ''' </summary>
    Private Sub ShowHouseLoadAsBarsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowHouseLoadAsBarsToolStripMenuItem.Click
        If ShowHouseLoadAsBarsToolStripMenuItem.Checked Then
            ShowHouseLoadAsBarsToolStripMenuItem.Checked = False
        Else
            ShowHouseLoadAsBarsToolStripMenuItem.Checked = True
        End If
        Inverter_Grid += 0.00001
        My.Settings.ZeigeHausVerbrauchBalken = ShowHouseLoadAsBarsToolStripMenuItem.Checked
        My.Settings.Save()
        Me.Panel_Grafik.Refresh()
    End Sub

    Private Sub ShowHouseLoadAsCircleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowHouseLoadAsCircleToolStripMenuItem.Click
        If ShowHouseLoadAsCircleToolStripMenuItem.Checked Then
            ShowHouseLoadAsCircleToolStripMenuItem.Checked = False
        Else
            ShowHouseLoadAsCircleToolStripMenuItem.Checked = True
        End If
        Inverter_Grid += 0.00001
        My.Settings.ZeigeHausVerbrauchKreis = ShowHouseLoadAsCircleToolStripMenuItem.Checked
        My.Settings.Save()
        Me.Panel_Grafik.Refresh()
    End Sub

    Private Sub Panel_Top_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Top.Paint

    End Sub

    Private Sub ShowBatterySymbolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowBatterySymbolToolStripMenuItem.Click
        If ShowBatterySymbolToolStripMenuItem.Checked Then
            ShowBatterySymbolToolStripMenuItem.Checked = False
        Else
            ShowBatterySymbolToolStripMenuItem.Checked = True
        End If
        Inverter_Grid += 0.00001
        My.Settings.KioskShowBattery = ShowBatterySymbolToolStripMenuItem.Checked
        My.Settings.Save()
        ' Calls the update directly instead of refreshing the panel; the battery settings are
        ' applied without a Paint event.
        AktualisiereKiosk()
    End Sub

    Private Sub SetMaxDCPowerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetMaxDCPowerToolStripMenuItem.Click
        ' A blank answer falls back to 20 and a non-numeric answer leaves the maximum unchanged.
        ' Numeric input is clamped to 1..200, so "350" stores 200 and "0.5" stores 1.
        Dim okInput As String = InputBoxOwn("Please set maximum DC power for the power circle:", "Set Max DC Power", My.Settings.MaxDCPower.ToString)
        If Trim(okInput) = "" Then okInput = "20"
        If Not IsNumeric(okInput) Then Exit Sub
        Dim tv As Double = CDbl(okInput)
        If tv < 1 Then tv = 1
        If tv > 200 Then tv = 200
        My.Settings.MaxDCPower = tv
    End Sub
End Class
