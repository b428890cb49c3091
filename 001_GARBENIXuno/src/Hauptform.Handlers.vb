' Event handlers for the main touch screen, plus the routine that draws the energy-flow diagram.
' Timers end the trial run, start background logging and apply the language once. Paint handlers
' draw the tiles and panels through FarbVerlauf and FarbVerlaufPanel. Taps step tile and
' middle-right views through values kept in My.Settings, open other screens, or drive the wallbox
' panel. Shared form fields link handler pairs: BackupColor carries a button's colour from
' MouseDown to MouseUp, and ptMouseDownPos carries the drag start from MouseDown to MouseMove.
' ZeigeFlussGrafik hides every flow line and arrow first, then shows only those that match the
' signs of the current power values.
Partial Public Class Hauptform
    Inherits System.Windows.Forms.Form

    'Mem: screen Move:

    'Wird vom Windows Form-Designer benötigt.

#Region "Timers"
    ''' <summary>
    ''' While not in window mode, each tick hides the cursor. Once IstDemo is set, the three timers
    ''' are stopped so no refresh runs behind the message. The text is English for Language 0 and
    ''' German otherwise. After Warte(10), End stops the process at once, so Hauptform_FormClosing
    ''' does not get to save the window position.
    ''' </summary>
    Private Sub Timer_Demo_Tick(sender As Object, e As EventArgs) Handles Timer_Demo.Tick
        If My.Settings.FensterModus = False Then Cursor.Hide()
        If IstDemo = True Then
            Timer_Demo.Enabled = False
            Timer_Aktualisierung.Enabled = False
            Timer_Werte.Enabled = False
            If My.Settings.Language = 0 Then MsgboxOwn("10 minute trial version is over.", "Trial version", "OK", My.Resources.GARBENIX_IMAGE_Solar, True) Else MsgboxOwn("Die 10-Minuten Testversion ist zu Ende.", "Testversion", "OK", My.Resources.GARBENIX_IMAGE_Solar, True)
            Warte(10)
            End
        End If
    End Sub

    Private Sub Timer_Logging_Tick(sender As Object, e As EventArgs) Handles Timer_Logging.Tick
        ' RunWorkerAsync throws InvalidOperationException while the worker is still busy, so a
        ' slow logging run simply makes this tick skip its turn.
        If BGW_Logging.IsBusy Then Exit Sub
        BGW_Logging.RunWorkerAsync()
    End Sub
#End Region

#Region "TouchButtons"
    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        ' Passes the whole form to Screenshot, not only the control that was clicked.
        Screenshot(Me)
    End Sub

    Private Sub ContextMenuStrip_Screenshots_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_Screenshots.Opening
    End Sub

    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonStatus.Paint, ButtonREPORTS.Paint, ButtonSMARTHOME.Paint, ButtonSettings.Paint, Button_Goe_Auto.Paint, Button_Goe_off.Paint, Button_Goe_on.Paint
        ' Every standard button is painted only by FarbVerlauf, which receives the button and this
        ' paint event's Graphics.
        FarbVerlauf(DirectCast(sender, Button), e)
    End Sub

    ''' <summary>
    ''' The smaller tiles: value from FarbVerlauf, title (Tag) top left and unit (Name) top right.
    ''' </summary>
    Private Sub ButtonKachel_Paint(sender As Object, e As PaintEventArgs) Handles ButtonBatt.Paint, ButtonHauslast.Paint, ButtonGrid.Paint, ButtonToday.Paint, ButtonToday2.Paint, ButtonGOE.Paint
        ' Draws the text over the FarbVerlauf background. Tag must be set on every tile, or
        ' Tag.ToString throws NullReferenceException.
        Dim Kachel As Button = DirectCast(sender, Button)
        FarbVerlauf(Kachel, e)
        e.Graphics.DrawString(Kachel.Tag.ToString, New Font(Kachel.Font.Name, 18, FontStyle.Regular), Brushes.White, New Point(20, 20))
        ' The unit is right-aligned in a 40-pixel-high box that ends 20 pixels before the right
        ' edge. For a tile 300 pixels wide, the box spans x 0 to 280, so the unit mirrors the
        ' title's 20-pixel inset.
        e.Graphics.DrawString(Kachel.Name, New Font(Kachel.Font.Name, 18, FontStyle.Regular), Brushes.White, New Rectangle(0, 20, Kachel.Width - 20, 40), New StringFormat With {.Alignment = StringAlignment.Far})
    End Sub

    ''' <summary>
    ''' The colour before the press is kept, so tiles and the wallbox button get back the colour
    ''' they had at run time.
    ''' </summary>
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonStatus.MouseDown, ButtonREPORTS.MouseDown, ButtonSMARTHOME.MouseDown, ButtonSettings.MouseDown, ButtonGOE.MouseDown, ButtonDC.MouseDown, ButtonBatt.MouseDown, ButtonHauslast.MouseDown, ButtonGrid.MouseDown, ButtonToday.MouseDown, ButtonToday2.MouseDown
        ' BackupColor is one field shared by all these buttons. This works because WinForms sends
        ' MouseUp to the control that received MouseDown, so the colour goes back to the same
        ' button.
        Dim Knopf As Button = DirectCast(sender, Button)
        BackupColor = Knopf.BackColor
        Knopf.BackColor = Color.DarkSlateGray
    End Sub
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonStatus.MouseUp, ButtonREPORTS.MouseUp, ButtonSMARTHOME.MouseUp, ButtonSettings.MouseUp, ButtonGOE.MouseUp, ButtonDC.MouseUp, ButtonBatt.MouseUp, ButtonHauslast.MouseUp, ButtonGrid.MouseUp, ButtonToday.MouseUp, ButtonToday2.MouseUp
        ' Restores the colour saved at MouseDown, so a colour set at run time survives the press.
        DirectCast(sender, Button).BackColor = BackupColor
    End Sub

    Private Sub Flaechen_Paint(sender As Object, e As PaintEventArgs) Handles Panel_EFPB_DC.Paint, Panel_EFPB_Houseload.Paint, Panel_EFPB_Balcony.Paint, Panel_EFPB_Grid.Paint, Panel_EFPB_Battery.Paint, Panel_Leistungsbalken.Paint, Panel_MBProgress.Paint, Panel_Goe.Paint,
        Linie_BATT_HOUSE.Paint, Linie_DC_BAT_1.Paint, Linie_DC_BAT_3.Paint, Linie_DC_GRID_1.Paint, Linie_DC_HOUSE_1.Paint, Linie_GRID_HOUSE.Paint, Linie_HOUSE_GRID.Paint
        ' Every control listed here, the Linie_ lines included, must be a Panel, or DirectCast
        ' throws InvalidCastException.
        FarbVerlaufPanel(DirectCast(sender, Panel), e)
    End Sub
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' My.Settings.Save writes the position, and any other changed settings, so the window opens in
    ''' the same place next time.
    ''' </summary>
    Private Sub Hauptform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.FensterLeft = Me.Left
        My.Settings.FensterTop = Me.Top
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Dragging works only in window mode and with the left button. The window moves by the
    ''' distance the pointer has travelled since MouseDown. For example, a press at (100,50) and a
    ''' pointer now at (110,45) shift the window by (+10,-5).
    ''' </summary>
    Private Sub Hauptform_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_Output.MouseMove, Label_Time.MouseMove, Label_Titel.MouseMove, PictureBox_UnoLogo.MouseMove, MyBase.MouseMove
        If My.Settings.FensterModus = False Then Exit Sub
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Location = e.Location - ptMouseDownPos + Location
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds a rounded outline from the control's current Width and Height and sets it as its
    ''' Region, so drawing and clicks outside the outline are cut off. The region does not follow
    ''' later resizes, so it must be set again after one.
    ''' </summary>
    Public Sub RoundTextBoxen(btn As Control)
        Dim RedColor, Greencolor, Bluecolor As Integer
        RedColor = btn.BackColor.R + 20
        Greencolor = btn.BackColor.G + 20
        Bluecolor = btn.BackColor.B + 20

        Dim myGraphicsPath As New System.Drawing.Drawing2D.GraphicsPath
        myGraphicsPath.StartFigure()
        ' Each corner is a 90-degree arc in a square box. Top-left, top-right and bottom-left use
        ' 20-pixel boxes (radius 10); bottom-right uses 25 pixels. Straight lines join the arcs,
        ' and CloseFigure closes the path.
        myGraphicsPath.AddArc(New Rectangle(0, 0, 20, 20), 180, 90)
        myGraphicsPath.AddLine(10, 0, btn.Width - 20, 0)
        myGraphicsPath.AddArc(New Rectangle(btn.Width - 20, 0, 20, 20), -90, 90)
        myGraphicsPath.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        myGraphicsPath.AddArc(New Rectangle(btn.Width - 25, btn.Height - 25, 25, 25), 0, 90)
        myGraphicsPath.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        myGraphicsPath.AddArc(New Rectangle(0, btn.Height - 20, 20, 20), 90, 90)
        myGraphicsPath.CloseFigure()
        btn.Region = New Region(myGraphicsPath)
    End Sub

#Region "Touch"

    ''' <summary>
    ''' The settings gear and the Settings button both open the settings form, modeless, on top of
    ''' this one.
    ''' </summary>
    Private Sub PictureBox_Modbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_Modbus.Click, ButtonSettings.Click
        TouchBeep()
        FRM_Settings.Show()
    End Sub

    ''' <summary>
    ''' The other screens open over this one and close themselves.
    ''' </summary>
    Private Sub ButtonStatus_Click(sender As Object, e As EventArgs) Handles ButtonStatus.Click, ButtonREPORTS.Click, ButtonSMARTHOME.Click
        ' Exactly one of the three checks matches, because sender is the single button that raised
        ' Click.
        TouchBeep()
        If sender Is ButtonStatus Then FRM_Status.Show()
        If sender Is ButtonREPORTS Then FRM_Reports.Show()
        If sender Is ButtonSMARTHOME Then FRM_Smarthome.Show()
    End Sub

    ''' <summary>
    ''' Each click shows the next view of the tile; the choice is kept in the settings. DC has four
    ''' views (ButtonDC_Paint), the battery two, the yields three (ZeigeErtrag).
    ''' </summary>
    Private Sub ButtonKachel_Click(sender As Object, e As EventArgs) Handles ButtonDC.Click, ButtonBatt.Click, ButtonToday.Click, ButtonToday2.Click
        ' Each setting steps and wraps with Mod. For example, DC view 3 becomes (3+1) Mod 4 = 0,
        ' the first view again. The choice is saved at once, and all four tiles are redrawn, not
        ' only the one touched.
        TouchBeep()
        If sender Is ButtonDC Then My.Settings.ButtonVerhalten_DCPower = (My.Settings.ButtonVerhalten_DCPower + 1) Mod 4
        If sender Is ButtonBatt Then My.Settings.ButtonVerhalten_BATT = (My.Settings.ButtonVerhalten_BATT + 1) Mod 2
        If sender Is ButtonToday Then My.Settings.ButtonVerhalten_YIELDS = (My.Settings.ButtonVerhalten_YIELDS + 1) Mod 3
        If sender Is ButtonToday2 Then My.Settings.ButtonVerhalten_YIELDS2 = (My.Settings.ButtonVerhalten_YIELDS2 + 1) Mod 3
        My.Settings.Save()
        ShowButton_DCPower()
        ShowButton_BATT()
        ShowButton_Today()
        ShowButton_Today2()
    End Sub

    ''' <summary>
    ''' A touch anywhere on the middle-right view shows the next one.
    ''' </summary>
    Private Sub Panel_MitteRechts_Click(sender As Object, e As EventArgs) Handles Panel_Grafik.Click, Panel_Leistungsbalken.Click, Panel_Sureplus.Click,
        LabelSPLabel1.Click, LabelSPLabel2.Click, LabelSPLabel3.Click, Label_SP.Click, Label_SP1.Click, Label_SP2.Click,
        Label_EFPB_DC.Click, Label_EFPB_Houseload.Click, Label_EFPB_Grid.Click, Label_EFPB_Battery.Click,
        Panel_EFPB_DC.Click, Panel_EFPB_Houseload.Click, Panel_EFPB_Balcony.Click, Panel_EFPB_Grid.Click, Panel_EFPB_Battery.Click,
        Label_FG_DC.Click, Label_FG_Haus.Click, Label_FG_Grid.Click, Label_FG_Batterie.Click, Label_FG_Goe.Click, Label_FG_BALCONY.Click, Label_SF_BattProzent.Click,
        Pfeil_DC_HOUSE.Click, Pfeil_DC_GRID.Click, Pfeil_DC_BATT.Click, Pfeil_BATT_HOUSE.Click, Pfeil_GRID_HOUSE.Click, Pfeil_HOUSE_GRID.Click, Pfeil_GOE.Click, Pfeil_Balcony.Click,
        PictureBoxSOLAR.Click, PictureBoxHOUSE.Click, PictureBoxGRID.Click, PictureBoxBALCONY.Click, PictureBox_Batt.Click, PictureBox_GOE.Click
        TouchBeep()
        ' Steps through the views 0, 1, 2 and wraps back to 0. The choice is saved before
        ' ZeigeMitteRechts draws it.
        My.Settings.InfosMitteRechts = (My.Settings.InfosMitteRechts + 1) Mod 3
        My.Settings.Save()
        ZeigeMitteRechts()
    End Sub

    ''' <summary>
    ''' ShowButton_GOE runs first so the panel opens with current values. The panel is then moved to
    ''' the top-left corner and brought above the other controls; Panel_Back_Click hides it again.
    ''' </summary>
    Private Sub ButtonGOE_Click(sender As Object, e As EventArgs) Handles ButtonGOE.Click
        TouchBeep()
        ShowButton_GOE()
        Panel_Goe.Location = New Point(0, 0)
        Panel_Goe.BringToFront()
        Panel_Goe.Visible = True
    End Sub

    Private Sub Panel_Back_Click(sender As Object, e As EventArgs) Handles Panel_Back.Click, PictureBox_Back.Click, Label_Main.Click
        TouchBeep()
        Panel_Goe.Visible = False
    End Sub

    Private Sub Button_Goe_Click(sender As Object, e As EventArgs) Handles Button_Goe_Auto.Click, Button_Goe_off.Click, Button_Goe_on.Click
        TouchBeep()
        ' The panel gives the same commands as the app, and they take the app's path.
        If sender Is Button_Goe_Auto Then BOPVAPPDATA = "GOEAUTO"
        If sender Is Button_Goe_off Then BOPVAPPDATA = "GOEOFF"
        If sender Is Button_Goe_on Then BOPVAPPDATA = "GOEON"
        ' The completion handler is called directly on the UI thread with Nothing as its event
        ' arguments, so it must not rely on e when BOPVAPPDATA comes from these buttons.
        BGW_BOPVAPP_RunWorkerCompleted(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Current from 6 A (the charger's least) to GOE_MAXAMPERE, 1 or 3 phases. While the wallbox is
    ''' switched on by hand, the new values go to it at once.
    ''' </summary>
    Private Sub PfeilGOE_Click(sender As Object, e As EventArgs) Handles PfeilGOEAmpUp.Click, PfeilGOEAmpUp.DoubleClick, PfeilGOEAmpDown.Click, PfeilGOEAmpDown.DoubleClick,
        PfeilGOEPhasesUp.Click, PfeilGOEPhasesUp.DoubleClick, PfeilGOEPhasesDown.Click, PfeilGOEPhasesDown.DoubleClick
        TouchBeep()
        ' Current stays between 6 and GOE_MAXAMPERE. Up at the maximum and Down at 6 change
        ' nothing. DoubleClick is handled as well, so a quick second tap still counts as a step.
        If sender Is PfeilGOEAmpUp And My.Settings.GOE_Ampere < My.Settings.GOE_MAXAMPERE Then My.Settings.GOE_Ampere += 1
        If sender Is PfeilGOEAmpDown And My.Settings.GOE_Ampere > 6 Then My.Settings.GOE_Ampere -= 1
        ' Phases are set outright to 3 or 1, not toggled. There is no Save here, so these values
        ' reach disk at the next My.Settings.Save, such as the one in Hauptform_FormClosing.
        If sender Is PfeilGOEPhasesUp Then My.Settings.GOE_Phases = 3
        If sender Is PfeilGOEPhasesDown Then My.Settings.GOE_Phases = 1
        ' Only when GOE_MANUAL_SWITCH_OVERRIDE is 2 are current and phases sent straight to the
        ' wallbox.
        If My.Settings.GOE_MANUAL_SWITCH_OVERRIDE = 2 Then WallboxStart(My.Settings.GOE_Ampere, My.Settings.GOE_Phases)
        ShowButton_GOE()
    End Sub

    Private Sub Hauptform_MouseDown(sender As Object, e As MouseEventArgs) Handles Label_Output.MouseDown, Label_Time.MouseDown, Label_Titel.MouseDown, PictureBox_UnoLogo.MouseDown, Me.MouseDown
        ' Start of a drag for Hauptform_MouseMove.
        ptMouseDownPos = e.Location
    End Sub

    Private Sub Timer_SpracheNachSettings_Tick(sender As Object, e As EventArgs) Handles Timer_SpracheNachSettings.Tick
        ' The timer disables itself after one SetSprache, so each time it is enabled the language
        ' is applied once.
        SetSprache()
        Timer_SpracheNachSettings.Enabled = False
    End Sub
#End Region


#Region "Menüs"

    Private Sub ToolStripMenuItem_Hourly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Hourly.Click
        TouchBeep()
        ' Brightness is raised to MaxLCDBrightness before the modal dialog. ShowDialog blocks this
        ' handler until the dialog closes.
        MDL_MonitorBrightness.SetLCDBrightness(My.Settings.MaxLCDBrightness)

        FRM_Awattar.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Labels show kW with three decimals, in the regional number format. The signs set the arrows:
    ''' Batterieladeleistung above 0 charges and below 0 discharges to the house; Inverter_Grid
    ''' above 0 feeds into the grid and below 0 draws from it; Inverter_Hauslast below 0 flows from
    ''' the house to the grid.
    ''' </summary>
    Public Sub ZeigeFlussGrafik()
        If My.Settings.BatteryAvailable = True Then
            ' FormatNumber rounds to three decimals; for example, 1.2345 shows as 1.235 kW, or
            ' 1,235 kW under German settings.
            Label_FG_Batterie.Text = FormatNumber(Batterieladeleistung, 3) & " kW"
        Else
            Label_FG_Batterie.Text = "n/a"
        End If
        Label_FG_DC.Text = FormatNumber(Inverter_DCPower, 3) & " kW"
        If My.Settings.ShowRealHouseLoad = True Then
            ' With ShowRealHouseLoad, balcony power is added to the inverter's house load. For
            ' example, 0.8 + 0.3 shows 1.100 kW.
            Label_FG_Haus.Text = FormatNumber(Inverter_Hauslast + Balcony_DCPower, 3) & " kW"
        Else
            Label_FG_Haus.Text = FormatNumber(Inverter_Hauslast, 3) & " kW"
        End If
        If My.Settings.SmartmeterAvailable = True Then
            Label_FG_Grid.Text = FormatNumber(Inverter_Grid, 3) & " kW"
        Else
            Label_FG_Grid.Text = "n/a"
        End If

        ' Every flow element is hidden first, so an arrow from the previous update cannot stay on
        ' when its case no longer holds.
        Pfeil_TOU.Visible = False
        Pfeil1_TOU.Visible = False
        Pfeil2_TOU.Visible = False
        Linie_TOU.Visible = False
        Linie_BATT_HOUSE.Visible = False
        Pfeil_BATT_HOUSE.Visible = False
        Linie_DC_BAT_1.Visible = False
        Linie_DC_BAT_2.Visible = False
        Linie_DC_BAT_3.Visible = False
        Pfeil_DC_BATT.Visible = False
        Linie_DC_GRID_1.Visible = False
        Linie_DC_GRID_2.Visible = False
        Pfeil_DC_GRID.Visible = False
        Linie_DC_HOUSE_1.Visible = False
        Linie_DC_HOUSE_2.Visible = False
        Pfeil_DC_HOUSE.Visible = False
        Linie_GRID_HOUSE.Visible = False
        Pfeil_GRID_HOUSE.Visible = False
        Pfeil_HOUSE_GRID.Visible = False
        Linie_HOUSE_GRID.Visible = False
        Pfeil_GOE.Visible = False
        Pfeil_Balcony.Visible = False
        ' Zero or negative balcony power hides the whole balcony branch, picture and label
        ' included.
        If Balcony_DCPower > 0 Then
            'Vom Balkon(Trina) zum Haus  
            PictureBoxBALCONY.Visible = True
            Pfeil_Balcony.Visible = True
            Linie_Balcony.Visible = True
            Label_FG_BALCONY.Visible = True
            Label_FG_BALCONY.Text = FormatNumber(Balcony_DCPower, 3) & " kW"
        Else
            PictureBoxBALCONY.Visible = False
            Pfeil_Balcony.Visible = False
            Linie_Balcony.Visible = False
            Label_FG_BALCONY.Visible = False
        End If


        ' The wallbox branch shows when either source reports car state 2, and the label uses
        ' GOE_DATAFROMGOE_CHARGINGPOWER in both cases.
        If GOE_DATAFROMGOE_CAR = 2 Or GOE_DATAVONBOPV_CAR = 2 Then
            PictureBox_GOE.Visible = True
            Pfeil_GOE.Visible = True
            Linie_GOE_1.Visible = True
            Linie_GOE_2.Visible = True
            Label_FG_Goe.Visible = True
            Label_FG_Goe.Text = FormatNumber(GOE_DATAFROMGOE_CHARGINGPOWER, 3) & " kW"
        Else
            PictureBox_GOE.Visible = False
            Pfeil_GOE.Visible = False
            Linie_GOE_1.Visible = False
            Linie_GOE_2.Visible = False
            Label_FG_Goe.Visible = False
        End If

        ' Any positive DC power always shows the inverter-to-house arrow. The inverter-to-grid
        ' arrow is added only when Inverter_Grid is also positive. For example, DC 3.0 and grid
        ' 1.2 show both.
        If Inverter_DCPower > 0 Then
            If Inverter_Grid > 0 Then
                'Vom Inverter zum Netz
                Linie_DC_GRID_1.Visible = True
                Linie_DC_GRID_2.Visible = True
                Pfeil_DC_GRID.Visible = True
            End If
            'VomInverter zum Haus
            Linie_DC_HOUSE_1.Visible = True
            Linie_DC_HOUSE_2.Visible = True
            Pfeil_DC_HOUSE.Visible = True
        End If

        ' Charging with DC power shows the DC-to-battery path and keeps the battery-to-house path
        ' off. Charging with no DC power shows no battery arrow at all.
        If Batterieladeleistung > 0 Then
            If Inverter_DCPower > 0 Then
                Linie_DC_BAT_1.Visible = True
                Linie_DC_BAT_2.Visible = True
                Linie_DC_BAT_3.Visible = True
                Pfeil_DC_BATT.Visible = True
                Linie_BATT_HOUSE.Visible = False
                Pfeil_BATT_HOUSE.Visible = False
            Else
                Linie_DC_BAT_1.Visible = False
                Linie_DC_BAT_2.Visible = False
                Linie_DC_BAT_3.Visible = False
                Pfeil_DC_BATT.Visible = False
            End If
        End If
        ' Discharging shows battery-to-house. If the grid value is positive while DC power is
        ' exactly 0, the house-to-grid arrow is shown as well.
        If Batterieladeleistung < 0 Then
            'Von Batterie zum Haus
            Linie_BATT_HOUSE.Visible = True
            Pfeil_BATT_HOUSE.Visible = True
            Linie_DC_BAT_1.Visible = False
            Linie_DC_BAT_2.Visible = False
            Linie_DC_BAT_3.Visible = False
            Pfeil_DC_BATT.Visible = False
            If Inverter_Grid > 0 And Inverter_DCPower = 0 Then
                'Batt kann vom Netz geladen werden also, das Netz unterstützt die Batterie und auch das Haus
                Pfeil_HOUSE_GRID.Visible = True
                Linie_HOUSE_GRID.Visible = True
            End If

        End If
        ' These last two checks are independent of each other, so both grid arrows can be visible
        ' at once.
        If Inverter_Grid < 0 Then
            'Vom Netz zum Haus
            Linie_GRID_HOUSE.Visible = True
            Pfeil_GRID_HOUSE.Visible = True
        End If
        If Inverter_Hauslast < 0 Then
            'Vom Haus zum Netz
            Linie_HOUSE_GRID.Visible = True
            Pfeil_HOUSE_GRID.Visible = True
        End If
        ' The charge level shows with no decimals; for example, 57.6 shows as 58%.
        Label_SF_BattProzent.Text = FormatNumber(Battery_SOC, 0) & "%"
        ' The four TOU elements appear only for battery working modes 9 and 6.
        If ModbusBatteryWorkingMode = 9 Or ModbusBatteryWorkingMode = 6 Then
            Pfeil_TOU.Visible = True
            Pfeil1_TOU.Visible = True
            Pfeil2_TOU.Visible = True
            Linie_TOU.Visible = True
        End If
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose sits in Finally, so the base form is still disposed even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
