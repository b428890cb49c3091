''' <summary>
''' Edits the go-e wallbox settings: controls are filled from My.Settings on Load, written back to
''' My.Settings by the buttons, and made permanent only by the save handler, which calls
''' My.Settings.Save and then restarts the application. My.Settings is the shared state throughout:
''' the mode index is written only by Button_Use, and ZeigeGoeModus reads it from there, not from
''' the combo box, to decide which of five mode panels to show. On Load, SetSprache runs first, then
''' the mode panel is shown, then the remaining controls are filled. The test button puts the
''' connection values into My.Settings without saving them and queries the wallbox through
''' GetWallboxStatus.
''' </summary>
Public Class FRM_Goe

    ''' <summary>
    ''' Language 0 gives English texts and any other value gives German; both branches set the same
    ''' controls, so a new label must be added to both.
    ''' </summary>
    Private Sub SetSprache()
        If My.Settings.Language = 0 Then
            Label_Titel.Text = "Settings"
            LabelGeneral.Text = "GO-E General Settings"
            LabelCT.Text = "Allowed Charging Times"
            LabelMod.Text = "Surplus Mode:"
            Label_TempText1.Text = "Local GO-E IP-address:"
            LabelMaxCurr.Text = "Maximum charging Current:"
            CheckBox_NureinePhase.Text = "Limit to 1 Phase"
            CheckBoxFRC.Text = "Use Flag FRC=2"
            Labelfrom.Text = "Permitted from"
            LabelTo.Text = "Permitted to"
            ButtonTESTANDSAVE.Text = "Save & Restart"
            LabelHR1.Text = "House Reserve:"
            LabelSOCabove.Text = "Switch on, if Battery SOC is above:"
            LabelSOCBelow.Text = "Switch off, if Battery SOC is below:"
            ' Each of these four mode descriptions, and the price text below, sits on one of the
            ' mode panels that ZeigeGoeModus shows one at a time.
            LabelDC.Text = "In this Mode, the Charging Power is set depending on the DC Power. A fixed House Consumption (House Reserve) can be set."
            LabelTime.Text = "In this Mode, the go-e Wallbox charges within the Times set under 'Allowed Charging Times' with the Charging Current set in the Main Menu Widget."
            LabelBatt.Text = "In this Mode, the go-e Wallbox switches on or off depending on the House Battery SOC. The Charging Power can be changed continuously using the Widget."
            LabelGrid.Text = "In this Mode, the Charging Power is adjusted depending on the Power that is fed into the Grid."
            Label_price.Text = "As soon as the price falls below a certain threshold (ranking 1-7), the wallbox is activated with full power. Ranking 1 = lowest price. Ranking 7 = still below average price."
            Label_Price1.Text = "Charge if hourly price ranking is under:"
            Label_Price2.Text = "Only charge if the hourly price is less than:"
            Label_Price3.Text = "cents"
            Label_Price4.Text = "Charging with maximum possible phases and"
            CheckBox_GOE_LOADIFBATTFULL.Text = "only if the battery is full"
            Button_Awattar.Text = "Hourly Prices"
        Else
            Label_Titel.Text = "Einstellungen"
            LabelGeneral.Text = "GO-E Grundeinstellungen"
            LabelCT.Text = "Erlaubte Ladezeiten"
            LabelMod.Text = "Überschussmodus:"
            Label_TempText1.Text = "Lokale GO-E IP-Adresse:"
            LabelMaxCurr.Text = "Höchster Ladestrom:"
            CheckBox_NureinePhase.Text = "Verwende nur 1 Phase"
            CheckBoxFRC.Text = "Verwende flag FRC=2"
            Labelfrom.Text = "Erlaubt von"
            LabelTo.Text = "Erlaubt bis"
            ButtonTESTANDSAVE.Text = "Speichern & Neustart"
            LabelHR1.Text = "Hausreserve:"
            LabelSOCabove.Text = "Einschalten, wenn  Batterie-SOC über:"
            LabelSOCBelow.Text = "Ausschalten, wenn Batterie-SOC unter:"
            LabelDC.Text = "In diesem Modus wird die Ladeleistung abhängig von der DC Leistung eingestellt. Es kann eine Hausreserve eingestellt werden."
            LabelTime.Text = "In diesem Modus lädt die go-e Wallbox innerhalb der unter 'Erlaubte Ladezeiten' eingestellten Zeiten mit dem im Hauptmenü-Widget eingestellten Ladestrom."
            LabelBatt.Text = "In diesem Modus schaltet sich die go-e Wallbox abhängig vom Ladezustand der Hausbatterie ein oder aus. Über das Widget kann die Ladeleistung stufenlos verändert werden."
            LabelGrid.Text = "In diesem Modus wird die Ladeleistung abhängig von der ins Netz eingespeisten Leistung angepasst."
            Label_price.Text = "Wenn der Preis unter die vordefinierte Schwelle fällt (Ranking 1-7), dann die Wallbox mit maximaler Leistung aktivieren. Ranking: 1 = niedrigster Preis / 7 = noch unter Durchschnitt."
            Label_Price1.Text = "Laden wenn Preis-Ranking unter:"
            Label_Price2.Text = "Nur laden, wenn der Stundenpreis unter:"
            Label_Price3.Text = "Cents liegt."
            Label_Price4.Text = "Laden mit maximal möglichen Phasen und "
            CheckBox_GOE_LOADIFBATTFULL.Text = "nur wenn Batterie voll"
            Button_Awattar.Text = "Stündliche Preise"
        End If

    End Sub
    ''' <summary>
    ''' Copies every editable control into My.Settings, persists it and restarts. The mode index is
    ''' not read from ComboBoxGOEMode here, so the stored mode is whatever Button_Use last wrote, or
    ''' the value loaded at start.
    ''' </summary>
    Private Sub ButtonTESTANDSAVE_Click(sender As Object, e As EventArgs) Handles ButtonTESTANDSAVE.Click
        TouchBeep()
        ' The IP text is stored exactly as typed, with no format check.
        My.Settings.GOE_IP = TextBoxGOEIP.Text
        My.Settings.GOE_FROMSOC = NumericUpDownSOCFROM.Value
        My.Settings.GOE_TOSOC = NumericUpDownSOCTO.Value
        My.Settings.GOE_TIMEFROM = ComboBox_TimeFrom.Text
        My.Settings.GOE_TIMETO = ComboBox_TimeTo.Text
        My.Settings.GOE_LIMITTO1Phase = CheckBox_NureinePhase.Checked
        My.Settings.GOE_FRC = CheckBoxFRC.Checked
        My.Settings.GOE_HAUSRESERVE = NumericUpDown_Hausreserve.Value
        My.Settings.GOE_LOADIFBATTFULL = CheckBox_GOE_LOADIFBATTFULL.Checked
        My.Settings.FullChargeLater = CheckBox_FullChargeLater.Checked
        My.Settings.EPEXRankingGOESchwelle = NumericUpDown_Price.Value
        My.Settings.EPEXRankingGOEMinPrice = NumericUpDown_Price1.Value
        My.Settings.GOE_PriceAmpere = NumericUpDown_PriceAmpere.Value

        ' Index 0 maps to 16 A and any other index, including -1 for no selection, maps to 32 A;
        ' Load reverses this mapping.
        If ComboBox_MaxCurrent.SelectedIndex = 0 Then
            My.Settings.GOE_MAXAMPERE = 16
        Else
            My.Settings.GOE_MAXAMPERE = 32
        End If
        ButtonTESTANDSAVE.Text = "restart.. 3"

        Cursor = Cursors.WaitCursor
        ' The shared StopModbus flag is raised before the settings are saved and the application
        ' restarts.
        StopModbus = True

        'Save All Values
        My.Settings.Save()
        ' The countdown texts are visible while Warte pauses about one second per step, so "3",
        ' "2", "1" are shown before Application.Restart starts a new instance, which loads the
        ' saved values.
        ButtonTESTANDSAVE.Text = "restart .. 2"
        Warte(1)
        ButtonTESTANDSAVE.Text = "restart .. 1"
        Warte(1)
        Application.Restart()
    End Sub

    ''' <summary>
    ''' Closing through the back picture or the title does not call My.Settings.Save, so edits made
    ''' on this form are not written to disk on this path.
    ''' </summary>
    Private Sub PictureBox_Back_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox_Back.MouseDown, Label_Titel.MouseDown
        Me.Close()
    End Sub

    ''' <summary>
    ''' SetSprache runs before anything else so that all texts are set, and the mode index is
    ''' applied before the other fields.
    ''' </summary>
    Private Sub FRM_Goe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' *** Sprache setzen
        SetSprache()

        ' Position initialisieren
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top

        ' Round Controls
        Hauptform.RoundTextBoxen(TextBoxGOEIP)
        Hauptform.RoundTextBoxen(ComboBox_MaxCurrent)
        Hauptform.RoundTextBoxen(ComboBoxGOEMode)
        Hauptform.RoundTextBoxen(ComboBox_TimeFrom)
        Hauptform.RoundTextBoxen(ComboBox_TimeTo)
        Hauptform.RoundTextBoxen(NumericUpDown_Hausreserve)
        Hauptform.RoundTextBoxen(NumericUpDownSOCFROM)
        Hauptform.RoundTextBoxen(NumericUpDownSOCTO)
        Hauptform.RoundTextBoxen(NumericUpDown_Price)
        Hauptform.RoundTextBoxen(NumericUpDown_Price1)
        Hauptform.RoundTextBoxen(NumericUpDown_PriceAmpere)
        Hauptform.RoundButton(Button_Awattar, " ", " ")
        Hauptform.RoundButton(Button_Use, " ", " ")
        Hauptform.RoundButton(ButtonTESTANDSAVE, " ", " ")
        Hauptform.RoundButton(ButtonTEST, " ", " ")

        ' SelectedIndex must be -1 or a valid item index, otherwise WinForms throws
        ' ArgumentOutOfRangeException; ZeigeGoeModus then reads the same value back from
        ' My.Settings.
        ComboBoxGOEMode.SelectedIndex = My.Settings.GOE_DATASOURCE
        ZeigeGoeModus()

        TextBoxGOEIP.Text = My.Settings.GOE_IP
        ' NumericUpDown.Value throws if the stored setting lies outside the control's Minimum and
        ' Maximum, so stored values must stay within those ranges.
        NumericUpDownSOCFROM.Value = My.Settings.GOE_FROMSOC
        NumericUpDownSOCTO.Value = My.Settings.GOE_TOSOC
        ComboBox_TimeFrom.Text = My.Settings.GOE_TIMEFROM
        ComboBox_TimeTo.Text = My.Settings.GOE_TIMETO
        CheckBox_FullChargeLater.Checked = My.Settings.FullChargeLater
        CheckBox_GOE_LOADIFBATTFULL.Checked = My.Settings.GOE_LOADIFBATTFULL
        CheckBox_NureinePhase.Checked = My.Settings.GOE_LIMITTO1Phase
        CheckBoxFRC.Checked = My.Settings.GOE_FRC

        NumericUpDown_Price.Value = My.Settings.EPEXRankingGOESchwelle
        NumericUpDown_Price1.Value = My.Settings.EPEXRankingGOEMinPrice
        NumericUpDown_PriceAmpere.Value = My.Settings.GOE_PriceAmpere

        NumericUpDown_Hausreserve.Value = My.Settings.GOE_HAUSRESERVE

        ' Only 16 selects the first entry, and every other stored value shows as 32 A. A stored
        ' 20, for example, appears as index 1 and is written back as 32 on the next save.
        Select Case My.Settings.GOE_MAXAMPERE
            Case 16
                ComboBox_MaxCurrent.SelectedIndex = 0
            Case Else
                ComboBox_MaxCurrent.SelectedIndex = 1
        End Select

        ' Prüfen, ob email definiert wurde!
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " + My.Settings.ScreenShotEmail

        End If

    End Sub

    ''' <summary>
    ''' Writes the selected mode into My.Settings and refreshes the panels at once; it reaches disk
    ''' only through the save handler.
    ''' </summary>
    Private Sub Button_Use_Click(sender As Object, e As EventArgs) Handles Button_Use.Click
        TouchBeep()
        My.Settings.GOE_DATASOURCE = ComboBoxGOEMode.SelectedIndex
        ZeigeGoeModus()

    End Sub

    ''' <summary>
    ''' Hides all five mode panels and the hourly-price button, then shows the panel that matches
    ''' GOE_DATASOURCE. Values 1 to 5 show battery SOC, DC power, smartmeter, time span and price. A
    ''' value of 0 or outside 1 to 5 leaves every panel hidden.
    ''' </summary>
    Private Sub ZeigeGoeModus()
        Panel_BatterySOC.Visible = False
        Panel_DCPower.Visible = False
        Panel_Smartmeter.Visible = False
        Panel_CH_Time.Visible = False
        Panel_Price.Visible = False
        Button_Awattar.Visible = False

        ' Every panel is moved to the same point (49, 365), so they overlap in one area and only
        ' the visible one is seen.
        If My.Settings.GOE_DATASOURCE = 1 Then
            ' Battery SOC
            Panel_BatterySOC.Left = 49
            Panel_BatterySOC.Top = 365
            Panel_BatterySOC.Visible = True
        End If
        If My.Settings.GOE_DATASOURCE = 2 Then
            ' DC PoWer
            Panel_DCPower.Left = 49
            Panel_DCPower.Top = 365
            Panel_DCPower.Visible = True
        End If
        If My.Settings.GOE_DATASOURCE = 3 Then
            ' Smartmeter
            Panel_Smartmeter.Left = 49
            Panel_Smartmeter.Top = 365
            Panel_Smartmeter.Visible = True
        End If
        If My.Settings.GOE_DATASOURCE = 4 Then
            ' TeimSapn
            Panel_CH_Time.Left = 49
            Panel_CH_Time.Top = 365
            Panel_CH_Time.Visible = True
        End If
        If My.Settings.GOE_DATASOURCE = 5 Then
            ' Price // EPEX
            Panel_Price.Left = 49
            Panel_Price.Top = 365
            Panel_Price.Visible = True
            ' The hourly-price button appears only in the price mode (5).
            Button_Awattar.Visible = True
        End If
    End Sub
    Private Sub Panel_Back_Click(sender As Object, e As EventArgs) Handles Panel_Back.Click
        TouchBeep()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Copies the connection and control values into My.Settings without saving, so that
    ''' GetWallboxStatus works with the current inputs. The price fields are not copied here.
    ''' </summary>
    Private Sub ButtonTEST_Click(sender As Object, e As EventArgs) Handles ButtonTEST.Click
        TouchBeep()
        My.Settings.GOE_IP = TextBoxGOEIP.Text
        My.Settings.GOE_FROMSOC = NumericUpDownSOCFROM.Value
        My.Settings.GOE_TOSOC = NumericUpDownSOCTO.Value
        My.Settings.GOE_TIMEFROM = ComboBox_TimeFrom.Text
        My.Settings.GOE_TIMETO = ComboBox_TimeTo.Text
        My.Settings.GOE_LIMITTO1Phase = CheckBox_NureinePhase.Checked
        My.Settings.GOE_FRC = CheckBoxFRC.Checked
        My.Settings.GOE_HAUSRESERVE = NumericUpDown_Hausreserve.Value

        ' Same mapping as in the save handler: index 0 gives 16 A, anything else gives 32 A.
        If ComboBox_MaxCurrent.SelectedIndex = 0 Then
            My.Settings.GOE_MAXAMPERE = 16
        Else
            My.Settings.GOE_MAXAMPERE = 32
        End If

        Dim L As String = GetWallboxStatus()

        ' A reply containing "amp" counts as found. The message calls GetWallboxStatus again, so
        ' the text shown comes from a second query, not from L.
        If L.Contains("amp") Then
            MsgboxOwn("Go-e Wallbox successfully queried:" + vbCrLf + vbCrLf + GetWallboxStatus(), "GO-E returns", "OK", My.Resources.GARBENIX_IMAGE_Car, False)

        Else
            MsgboxOwn("Go-e Wallbox not found:" + vbCrLf + vbCrLf + GetWallboxStatus(), "GO-E returns", "OK", My.Resources.GARBENIX_IMAGE_Car, False)
        End If

    End Sub
    ''' <summary>
    ''' On release, all four buttons get back their normal colours, whichever one was pressed: green
    ''' for three of them and blue for the price button.
    ''' </summary>
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonTESTANDSAVE.MouseUp, ButtonTEST.MouseUp, Button_Use.MouseUp, Button_Awattar.MouseUp
        ButtonTESTANDSAVE.BackColor = Color.MediumSeaGreen
        ButtonTEST.BackColor = Color.MediumSeaGreen
        Button_Use.BackColor = Color.MediumSeaGreen
        Button_Awattar.BackColor = Color.DodgerBlue
    End Sub
    ''' <summary>
    ''' Only the pressed button is darkened; ButtonLoslassen restores it on MouseUp.
    ''' </summary>
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonTESTANDSAVE.MouseDown, ButtonTEST.MouseDown, Button_Use.MouseDown, Button_Awattar.MouseDown
        DirectCast(sender, Button).BackColor = Color.DarkSlateGray
    End Sub

    ''' <summary>
    ''' Background drawing of all four buttons is done by Hauptform.FarbVerlauf with the button and
    ''' its paint arguments.
    ''' </summary>
    Private Sub ButtonTESTANDSAVE_Paint(sender As Object, e As PaintEventArgs) Handles ButtonTESTANDSAVE.Paint, ButtonTEST.Paint, Button_Use.Paint, Button_Awattar.Paint
        Dim Button As Button = DirectCast(sender, Button)
        Hauptform.FarbVerlauf(Button, e)
    End Sub

    Private Sub ComboBoxGOEMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxGOEMode.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' ComboBoxGOEMode.GotFocus is also handled by ComboBox_GotFocus. Both set DroppedDown to True,
    ''' so the order in which they run makes no difference.
    ''' </summary>
    Private Sub ComboBoxGOEMode_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxGOEMode.GotFocus
        ComboBoxGOEMode.DroppedDown = True
    End Sub

    Private Sub ComboBox_TimeFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_TimeFrom.SelectedIndexChanged

    End Sub

    Private Sub ComboBox_TimeFrom_GotFocus(sender As Object, e As EventArgs) Handles ComboBox_TimeFrom.GotFocus
        ComboBox_TimeFrom.DroppedDown = True
    End Sub

    Private Sub ComboBox_TimeTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_TimeTo.SelectedIndexChanged

    End Sub

    Private Sub ComboBox_TimeTo_GotFocus(sender As Object, e As EventArgs) Handles ComboBox_TimeTo.GotFocus
        ComboBox_TimeTo.DroppedDown = True
    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        Screenshot(Me)
    End Sub

    ''' <summary>
    ''' Opens the list on mouse release as well as on focus, so a click on a combo box that already
    ''' has focus still opens it.
    ''' </summary>
    Private Sub ComboBox_MouseUp(sender As Object, e As MouseEventArgs) Handles ComboBox_MaxCurrent.MouseUp, ComboBox_TimeTo.MouseUp, ComboBox_TimeFrom.MouseUp, ComboBoxGOEMode.MouseUp
        DirectCast(sender, ComboBox).DroppedDown = True

    End Sub
    Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBox_MaxCurrent.GotFocus, ComboBox_TimeFrom.GotFocus, ComboBox_TimeTo.GotFocus, ComboBoxGOEMode.GotFocus
        DirectCast(sender, ComboBox).DroppedDown = True
    End Sub

    Private Sub Panel_Back_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Back.Paint

    End Sub

    Private Sub Label_Titel_Click(sender As Object, e As EventArgs) Handles Label_Titel.Click

    End Sub

    Private Sub PictureBox_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click

    End Sub

    ''' <summary>
    ''' Writes the price threshold, the minimum price and the time window into My.Settings before
    ''' the modal FRM_Awattar opens, so My.Settings matches the controls while that dialog is shown.
    ''' ShowDialog blocks until it is closed.
    ''' </summary>
    Private Sub Button_Awattar_Click(sender As Object, e As EventArgs) Handles Button_Awattar.Click
        My.Settings.EPEXRankingGOESchwelle = NumericUpDown_Price.Value
        My.Settings.EPEXRankingGOEMinPrice = NumericUpDown_Price1.Value
        My.Settings.GOE_TIMEFROM = ComboBox_TimeFrom.Text
        My.Settings.GOE_TIMETO = ComboBox_TimeTo.Text
        TouchBeep()
        FRM_Awattar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Limits the price charging current to the stored GOE_MAXAMPERE, not to the current combo
    ''' selection. With 16 stored, an entry of 25 becomes 16. If the combo was switched to 16 but
    ''' not yet saved, the limit is still the old value, for example 32.
    ''' </summary>
    Private Sub NumericUpDown_PriceAmpere_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_PriceAmpere.LostFocus
        If NumericUpDown_PriceAmpere.Value > My.Settings.GOE_MAXAMPERE Then
            NumericUpDown_PriceAmpere.Value = My.Settings.GOE_MAXAMPERE
        End If
    End Sub
End Class
