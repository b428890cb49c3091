''' <summary>
''' Edits five surplus switching rules kept in the shared Sureplus array at indexes 1 to 5, one rule
''' at a time, chosen by clicking one of five logic tiles. ZeigeSurePlusInForm copies the selected
''' rule into the controls and repairs stored times and price ranking on the way.
''' HoleSurePlusAusForm copies the controls back, and both Button_Use and ButtonTEST then persist
''' all rules with SpeichereSurePlus. ButtonTEST also runs BerechneUndSchalteUeberschuss on the
''' edited rule and reports the switch state it produced. ZeigeSurePlusMode shows the one settings
''' panel that matches the rule's mode, and a timer keeps the tile colours in step with the rules
''' while the form is open.
''' </summary>
Public Class FRM_Sureplus
    ''' <summary>
    ''' One-based index of the rule being shown and edited. Every read and write in this form goes
    ''' through it, so it must stay within 1 to 5; Load resets it to 1 and a tile click sets it from
    ''' that tile's Tag.
    ''' </summary>
    Dim AktuellerSurePlusIndexInBearbeitung As Integer = 1


    ''' <summary>
    ''' Language setting 0 selects English and any other value selects German. Label_LogicNumber set
    ''' here is replaced by ZeigeSurePlusMode as soon as Load shows rule 1.
    ''' </summary>
    Private Sub SetSprache()
        If My.Settings.Language = 0 Then
            '''' ENGLISH
            Label_Titel.Text = "Surplus"
            ' The captions follow the handlers rather than the control names: ButtonTESTANDSAVE
            ' only closes the form, while ButtonTEST reads, tests and saves the rule.
            ButtonTESTANDSAVE.Text = "Close"
            ButtonTEST.Text = "Test & Save"
            LabelClickTo.Text = "Click to select"
            LabelActLog.Text = "Active Logics:"
            Label_LogicNumber.Text = "Edit Logic 1"
            LabelType.Text = "Device Type:"
            Label_IP.Text = "Device IP-Address:"
            LabelChannel.Text = "Channel"
            LabelMode.Text = "Surplus Mode:"
            LabelAllow.Text = "Allowed switching-on Times"
            LabelFrom.Text = "Permitted from"
            LabelTo.Text = "Permitted to"
            LabelMinimum.Text = "Minimum Runtime to" & vbNewLine & "prevent Device Damage:"
            LabelMinutes.Text = "Minutes"
            LabelBattAbove.Text = "Switch on, if Battery SOC is above:"
            LabelBattBelow.Text = "Switch off, if Battery SOC is below:"
            LabelBattMode.Text = "In this Mode, the Devices switch on as soon as the specified Battery Level has been reached and switch off again as soon as the specified Battery Level has been fallen below again."
            Label_TimeMode.Text = "In this Mode, the Devices switch on during the permitted Time Period and switch off again outside the permitted Time Period."
            LabelGridMode.Text = "In this Mode, the Devices switch on as soon as the specified Energy is available as Grid feed-in (only if the Battery is full)."
            LabelHausReserveGrid.Text = "Energy required for the Device:"
            LabelDCMode.Text = "In this Mode, the Devices switch on as soon as the specified Energy is available via DC Power."
            LabelHausreserveDC.Text = "Energy required for the Device:"
            Label_Price.Text = "As soon as the price falls below a certain threshold (ranking 1-7), the wallbox is activated with full power. Ranking 1 = lowest price. Ranking 7 = still below average price."
            Label_Price2.Text = "Charge if hourly price ranking is under:"
        Else
            '''' DEUTSCH
            Label_Titel.Text = "Überschuss-Steuerung"
            ButtonTESTANDSAVE.Text = "Schließen"
            ButtonTEST.Text = "Testen & Speichern"
            LabelClickTo.Text = "Logik anklicken"
            LabelActLog.Text = "Active Logik:"
            Label_LogicNumber.Text = "Ändere Logic 1"
            LabelType.Text = "Gerätetype:"
            Label_IP.Text = "Geräte IP-Adresse:"
            LabelChannel.Text = "Kanal"
            LabelMode.Text = "Überschussmodus:"
            LabelAllow.Text = "Erlaubte Einschaltzeiten"
            LabelFrom.Text = "Erlaubt von"
            LabelTo.Text = "Erlaubt bis"
            LabelMinimum.Text = "Laufzeit um Geräte-" & vbNewLine & "schäden zu verhindern:"
            LabelMinutes.Text = "Minuten"
            LabelBattAbove.Text = "Einschalten, wenn  Batterie-SOC über:"
            LabelBattBelow.Text = "Ausschalten, wenn Batterie-SOC unter:"
            LabelBattMode.Text = "In diesem Modus schalten sich die Geräte ein, sobald der vorgegebene Akkustand erreicht ist und schalten sich wieder aus, sobald der vorgegebene Akkustand wieder unterschritten wird."
            Label_TimeMode.Text = "In this mode, the devices switch on during the permitted time period and switch off again outside the permitted time period."
            LabelGridMode.Text = "In diesem Modus schalten sich die Geräte während der erlaubten Zeitspanne ein und außerhalb der erlaubten Zeitspanne wieder aus."
            LabelHausReserveGrid.Text = "Benötigte Energie für das Gerät:"
            LabelDCMode.Text = "In diesem Modus schalten sich die Geräte ein, sobald die vorgegebene Energie über DC Leistung zur Verfügung steht."
            LabelHausreserveDC.Text = "Benötigte Energie für das Gerät:"
            Label_Price.Text = "Wenn der Preis unter die vordefinierte Schwelle fällt (Ranking 1-7), dann die Wallbox mit maximaler Leistung aktivieren. Ranking: 1 = niedrigster Preis / 7 = noch unter Durchschnitt."
            Label_Price2.Text = "Laden wenn Preis-Ranking unter:"
        End If
    End Sub

    ''' <summary>
    ''' Back arrow, title and back panel all close at once. Nothing here reads the controls into
    ''' Sureplus, so edits not yet applied with Button_Use or ButtonTEST are not kept.
    ''' </summary>
    Private Sub Panel_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Label_Titel.Click, Panel_Back.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all ten tile panels and labels, and the sender's Tag gives the rule
    ''' number. Each label therefore needs the same Tag as its panel. Edits made to the previous
    ''' rule that were not applied are overwritten by ZeigeSurePlusInForm.
    ''' </summary>
    Private Sub PanelLogic1_Click(sender As Object, e As EventArgs) Handles PanelLogic1.Click, Label_Logic1.Click, PanelLogic2.Click, Label_Logic2.Click, PanelLogic3.Click, Label_Logic3.Click, PanelLogic4.Click, Label_Logic4.Click, PanelLogic5.Click, Label_Logic5.Click
        TouchBeep()
        AktuellerSurePlusIndexInBearbeitung = CInt(CType(sender, Control).Tag)
        ZeigeSurePlusInForm()
        TextBox_Name.Focus()
    End Sub

    ''' <summary>
    ''' Closes without calling HoleSurePlusAusForm, so control values that were not applied are not
    ''' copied back.
    ''' </summary>
    Private Sub ButtonTESTANDSAVE_Click(sender As Object, e As EventArgs) Handles ButtonTESTANDSAVE.Click
        TouchBeep()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills every control from the current rule. Empty or malformed times and an out-of-range
    ''' price ranking are replaced in the rule itself, not only in the controls, so the repaired
    ''' values are saved the next time the rule is stored.
    ''' </summary>
    Sub ZeigeSurePlusInForm()
        TextBox_Name.Text = Sureplus(AktuellerSurePlusIndexInBearbeitung).Name
        ' Setting SelectedIndex to a value outside the item list throws. A stored DeviceType must
        ' therefore be -1 or a valid item index.
        ComboBoxDEVTYPE.SelectedIndex = Sureplus(AktuellerSurePlusIndexInBearbeitung).DeviceType
        TextBoxSwitchIP.Text = Sureplus(AktuellerSurePlusIndexInBearbeitung).IP
        ' The channel is written as text, so a number that is not among the list items still shows
        ' as typed.
        ComboBoxDEVCHANNEL.Text = Sureplus(AktuellerSurePlusIndexInBearbeitung).Kanal.ToString

        ' A rule that has never been edited has no times yet, so it opens as the whole day from
        ' 00:00 to 23:59.
        If IsNothing(Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom) Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom = "00:00"
        End If
        If IsNothing(Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo) Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo = "23:59"
        End If
        ' Only the length is checked: 7:30 has four characters and becomes 00:00, but any
        ' five-character text is kept as it is.
        If Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom.Length <> 5 Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom = "00:00"
        End If
        If Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo.Length <> 5 Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo = "23:59"
        End If
        ComboBox_TimeFrom.Text = Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom
        ComboBox_TimeTo.Text = Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo

        ' NumericUpDown.Value throws if the stored number lies outside the control's Minimum and
        ' Maximum. This applies to all five numeric fields filled here.
        NumericUpDown_MinumumRuntime.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).MinimumRuntime

        NumericUpDownSOCFROM.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).BattConditionOn
        NumericUpDownSOCTO.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).BattConditionOff

        NumericUpDown_EnergyGrid.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).EnergyRequiredGrid

        NumericUpDown_EnergyDC.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).EnergyRequiredDC

        ' Rankings outside 2 to 8 are forced to 2 before display. For example, a new rule with 0
        ' shows 2, and a stored 9 also becomes 2.
        If Sureplus(AktuellerSurePlusIndexInBearbeitung).PriceRanking < 2 Or Sureplus(AktuellerSurePlusIndexInBearbeitung).PriceRanking > 8 Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).PriceRanking = 2
        End If
        NumericUpDown_Price.Value = Sureplus(AktuellerSurePlusIndexInBearbeitung).PriceRanking

        ' Tiles are refreshed first, then ZeigeSurePlusMode sets the mode combo box and shows the
        ' matching panel.
        AktualisiereLogicBalken()
        ZeigeSurePlusMode()
    End Sub

    ''' <summary>
    ''' The form opens over the main form's top-left corner, with its inputs and buttons styled
    ''' through Hauptform helpers. It then shows rule 1.
    ''' </summary>
    Private Sub FRM_Sureplus_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetSprache()
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        Hauptform.RoundTextBoxen(TextBox_Name)
        Hauptform.RoundTextBoxen(ComboBoxDEVTYPE)
        Hauptform.RoundTextBoxen(TextBoxSwitchIP)
        Hauptform.RoundTextBoxen(ComboBoxDEVCHANNEL)
        Hauptform.RoundTextBoxen(ComboBoxSurePlusMode)
        Hauptform.RoundTextBoxen(ComboBox_TimeFrom)
        Hauptform.RoundTextBoxen(ComboBox_TimeTo)
        Hauptform.RoundTextBoxen(NumericUpDown_MinumumRuntime)
        Hauptform.RoundTextBoxen(NumericUpDownSOCFROM)
        Hauptform.RoundTextBoxen(NumericUpDownSOCTO)
        Hauptform.RoundTextBoxen(NumericUpDown_EnergyGrid)
        Hauptform.RoundTextBoxen(NumericUpDown_EnergyDC)
        Hauptform.RoundButton(Button_Use, " ", " ")
        Hauptform.RoundButton(ButtonTEST, " ", " ")
        Hauptform.RoundButton(ButtonTESTANDSAVE, " ", " ")
        AktuellerSurePlusIndexInBearbeitung = 1
        ZeigeSurePlusInForm()
        ' The timer starts only after the first rule is on screen, so its ticks always find the
        ' tiles already coloured.
        Timer_Schaltstatus.Enabled = True

        ' Without a configured address the screenshot menu item stays visible but disabled, and
        ' its text says where the address is missing.
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " + My.Settings.ScreenShotEmail
        End If
    End Sub

    ''' <summary>
    ''' Applies the form to the current rule and saves it without testing. It neither resets
    ''' IstEingeschaltet nor runs the switch logic.
    ''' </summary>
    Private Sub Button_Use_Click(sender As Object, e As EventArgs) Handles Button_Use.Click
        TouchBeep()
        Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = ComboBoxSurePlusMode.SelectedIndex

        HoleSurePlusAusForm()

        SpeichereSurePlus()

        ' The display is rebuilt from the stored rule, so the tile and panel show what was
        ' actually saved.
        AktualisiereLogicBalken()
        ZeigeSurePlusMode()
        TextBox_Name.Focus()
    End Sub

    ''' <summary>
    ''' Mode mapping used here: 1 battery SOC, 2 DC power, 3 smart meter (grid feed-in), 4 time
    ''' window, 5 price ranking. All five panels are hidden first and at most one is shown, so mode
    ''' 0 or any other value shows none.
    ''' </summary>
    Sub ZeigeSurePlusMode()
        ' The mode index must be an item of the combo box, or the assignment throws. The combo
        ' box's SelectedIndexChanged handler is empty, so this assignment has no side effects.
        ComboBoxSurePlusMode.SelectedIndex = Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode
        ' This caption is always English, whatever language SetSprache chose.
        Label_LogicNumber.Text = "Edit Logic " + (AktuellerSurePlusIndexInBearbeitung).ToString

        Panel_BatterySOC.Visible = False
        Panel_DCPower.Visible = False
        Panel_Smartmeter.Visible = False
        Panel_CH_Time.Visible = False
        Panel_Price.Visible = False

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = 1 Then
            ' Every panel is moved to the same spot at 16,435, so they share one slot on the form
            ' no matter where they were placed at design time.
            Panel_BatterySOC.Left = 16
            Panel_BatterySOC.Top = 435
            Panel_BatterySOC.Visible = True
        End If

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = 2 Then
            Panel_DCPower.Left = 16
            Panel_DCPower.Top = 435
            Panel_DCPower.Visible = True
        End If

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = 3 Then
            Panel_Smartmeter.Left = 16
            Panel_Smartmeter.Top = 435
            Panel_Smartmeter.Visible = True
        End If

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = 4 Then
            Panel_CH_Time.Left = 16
            Panel_CH_Time.Top = 435
            Panel_CH_Time.Visible = True
        End If

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = 5 Then
            Panel_Price.Left = 16
            Panel_Price.Top = 435
            Panel_Price.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The colour is set in two passes. The first pass makes a tile orange when both mode and
    ''' device type are above 0, and grey otherwise. The second pass turns any tile green when its
    ''' rule is switched on, even if that rule is no longer configured. For example, mode 2 with
    ''' type 0 that is off shows grey OFF, while the same rule switched on shows green ON.
    ''' </summary>
    Sub AktualisiereLogicBalken()
        If Sureplus(1).SurePlusMode > 0 And Sureplus(1).DeviceType > 0 Then
            PanelLogic1.BackColor = Color.Orange
        Else
            PanelLogic1.BackColor = Color.DimGray
        End If

        If Sureplus(2).SurePlusMode > 0 And Sureplus(2).DeviceType > 0 Then
            PanelLogic2.BackColor = Color.Orange
        Else
            PanelLogic2.BackColor = Color.DimGray
        End If

        If Sureplus(3).SurePlusMode > 0 And Sureplus(3).DeviceType > 0 Then
            PanelLogic3.BackColor = Color.Orange
        Else
            PanelLogic3.BackColor = Color.DimGray
        End If

        If Sureplus(4).SurePlusMode > 0 And Sureplus(4).DeviceType > 0 Then
            PanelLogic4.BackColor = Color.Orange
        Else
            PanelLogic4.BackColor = Color.DimGray
        End If

        If Sureplus(5).SurePlusMode > 0 And Sureplus(5).DeviceType > 0 Then
            PanelLogic5.BackColor = Color.Orange
        Else
            PanelLogic5.BackColor = Color.DimGray
        End If

        ' The tile labels get only ON or OFF, so a rule's name never appears on its tile.
        If Sureplus(1).IstEingeschaltet = True Then
            PanelLogic1.BackColor = Color.MediumSeaGreen
            Label_Logic1.Text = "ON"
        Else
            Label_Logic1.Text = "OFF"
        End If
        If Sureplus(2).IstEingeschaltet = True Then
            PanelLogic2.BackColor = Color.MediumSeaGreen
            Label_Logic2.Text = "ON"
        Else
            Label_Logic2.Text = "OFF"
        End If
        If Sureplus(3).IstEingeschaltet = True Then
            PanelLogic3.BackColor = Color.MediumSeaGreen
            Label_Logic3.Text = "ON"
        Else
            Label_Logic3.Text = "OFF"
        End If
        If Sureplus(4).IstEingeschaltet = True Then
            PanelLogic4.BackColor = Color.MediumSeaGreen
            Label_Logic4.Text = "ON"
        Else
            Label_Logic4.Text = "OFF"
        End If
        If Sureplus(5).IstEingeschaltet = True Then
            PanelLogic5.BackColor = Color.MediumSeaGreen
            Label_Logic5.Text = "ON"
        Else
            Label_Logic5.Text = "OFF"
        End If

    End Sub

    ''' <summary>
    ''' Copies every control into the current rule, in the reverse direction of ZeigeSurePlusInForm.
    ''' Apart from the channel parse, nothing is validated: times are stored as typed and only
    ''' repaired the next time the rule is displayed.
    ''' </summary>
    Sub HoleSurePlusAusForm()
        Sureplus(AktuellerSurePlusIndexInBearbeitung).SurePlusMode = ComboBoxSurePlusMode.SelectedIndex

        Sureplus(AktuellerSurePlusIndexInBearbeitung).Name = TextBox_Name.Text
        Sureplus(AktuellerSurePlusIndexInBearbeitung).DeviceType = ComboBoxDEVTYPE.SelectedIndex

        Sureplus(AktuellerSurePlusIndexInBearbeitung).IP = TextBoxSwitchIP.Text

        ' Text that is not numeric keeps the stored channel. The combo box also accepts typed text,
        ' not just the items 0..3.
        Dim kanal As Integer
        If Integer.TryParse(ComboBoxDEVCHANNEL.Text, kanal) Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).Kanal = kanal
        End If

        Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedFrom = ComboBox_TimeFrom.Text
        Sureplus(AktuellerSurePlusIndexInBearbeitung).AllowedTo = ComboBox_TimeTo.Text


        Sureplus(AktuellerSurePlusIndexInBearbeitung).MinimumRuntime = NumericUpDown_MinumumRuntime.Value

        Sureplus(AktuellerSurePlusIndexInBearbeitung).BattConditionOn = NumericUpDownSOCFROM.Value
        Sureplus(AktuellerSurePlusIndexInBearbeitung).BattConditionOff = NumericUpDownSOCTO.Value

        Sureplus(AktuellerSurePlusIndexInBearbeitung).EnergyRequiredGrid = NumericUpDown_EnergyGrid.Value

        Sureplus(AktuellerSurePlusIndexInBearbeitung).EnergyRequiredDC = NumericUpDown_EnergyDC.Value

        Sureplus(AktuellerSurePlusIndexInBearbeitung).PriceRanking = NumericUpDown_Price.Value
    End Sub

    ''' <summary>
    ''' Both early exits leave the rule and the saved data untouched. Only a complete run reaches
    ''' HoleSurePlusAusForm and SpeichereSurePlus.
    ''' </summary>
    Private Sub ButtonTEST_Click(sender As Object, e As EventArgs) Handles ButtonTEST.Click
        TouchBeep()

        If TextBoxSwitchIP.Text = "" Then
            MsgboxOwn("Please enter device IP in the format xxx.xxx.xxx.xxx", "Missing data", "OK", My.Resources.ShellyIcon_1_2_PM, False)
            Exit Sub
        End If

        ' The device type is recognised by the display text of the combo item. Renaming that item
        ' would silently disable this check and the layout switch in
        ' ComboBoxDEVTYPE_SelectedIndexChanged. The comparison uses ToUpper, so a URL starting
        ' with https passes as well as http.
        If ComboBoxDEVTYPE.Text = "HTTP-URL (Alexa):" Then
            If TextBoxSwitchIP.Text.ToUpper.StartsWith("HTTP") = False Then
                MsgboxOwn("Please enter URL in the format httpx://xxxxx", "Missing data", "OK", My.Resources.ShellyIcon_1_2_PM, False)
                Exit Sub
            End If
        End If

        ' DoEvents processes pending window messages, so the disabled button is repainted before
        ' the switching call blocks the UI thread.
        ButtonTEST.Enabled = False
        Windows.Forms.Application.DoEvents()

        ' This uses the mode chosen in the combo box, because the form is read into the rule only
        ' afterwards.
        ' Battery mode keeps its last switch state, since its on and off thresholds differ and the
        ' result depends on it. Every other mode is worked out again from OFF.
        If ComboBoxSurePlusMode.SelectedIndex <> 1 Then
            Sureplus(AktuellerSurePlusIndexInBearbeitung).IstEingeschaltet = False

        End If

        HoleSurePlusAusForm()
        ' The counter is cleared so that after the run it counts only errors from this test. Any
        ' value above 0 shows the error message instead of the switch state.
        Sureplus(AktuellerSurePlusIndexInBearbeitung).ConnectionErrors = 0
        BerechneUndSchalteUeberschuss()

        ' Tiles are refreshed before the message box opens, so the tile already shows the new ON
        ' or OFF state while the box is on screen.
        AktualisiereLogicBalken()

        If Sureplus(AktuellerSurePlusIndexInBearbeitung).ConnectionErrors > 0 Then
            MsgboxOwn("Communication ERROR!", "Switch status", "OK", My.Resources.ShellyIcon_1_2_PM, False)
        Else
            If Sureplus(AktuellerSurePlusIndexInBearbeitung).IstEingeschaltet Then
                MsgboxOwn("This surplus logic turns the device ON.", "Switch status: ON", "OK", My.Resources.ShellyIcon_1_2_PM, False)
            Else
                MsgboxOwn("This surplus logic turns the device OFF.", "Switch status: OFF", "OK", My.Resources.ShellyIcon_1_2_PM, False)
            End If
        End If
        ButtonTEST.Enabled = True
        ' This colour must match the one ButtonLoslassen restores for this button.
        ButtonTEST.BackColor = Color.MediumSeaGreen

        ' Saving comes after the test, so both the form values and the switch state the test
        ' produced are stored.
        SpeichereSurePlus()
    End Sub

    Private Sub PanelLogic1_Paint(sender As Object, e As PaintEventArgs) Handles PanelLogic1.Paint
    End Sub

    Private Sub FRM_Sureplus_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping the timer ends the tile refreshes once the form is closing.
        Timer_Schaltstatus.Enabled = False
    End Sub

    ''' <summary>
    ''' While the form is open, switch states changed by other code appear on the tiles on every
    ''' tick.
    ''' </summary>
    Private Sub Timer_Schaltstatus_Tick(sender As Object, e As EventArgs) Handles Timer_Schaltstatus.Tick
        AktualisiereLogicBalken()
    End Sub

    ''' <summary>
    ''' The worker starts only when data source setting 3 is chosen. The IsBusy check matters
    ''' because RunWorkerAsync throws if the worker is already running, for example when the form is
    ''' shown again.
    ''' </summary>
    Private Sub FRM_Sureplus_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If BGW_Sureplus.IsBusy = False And My.Settings.Datenquelle = 3 Then
            BGW_Sureplus.RunWorkerAsync()
        End If
    End Sub

    Private Sub ComboBoxDEVCHANNEL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDEVCHANNEL.SelectedIndexChanged
    End Sub

    Private Sub ComboBoxDEVCHANNEL_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxDEVCHANNEL.GotFocus
        ' Focusing the channel box opens its list straight away.
        ComboBoxDEVCHANNEL.DroppedDown = True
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

    Private Sub ComboBoxSurePlusMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSurePlusMode.SelectedIndexChanged
    End Sub

    Private Sub ComboBoxSurePlusMode_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxSurePlusMode.GotFocus
        ComboBoxSurePlusMode.DroppedDown = True
    End Sub

    ''' <summary>
    ''' All three buttons are drawn by Hauptform.FarbVerlauf, so their BackColor changes show up
    ''' through this paint handler.
    ''' </summary>
    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonTEST.Paint, ButtonTESTANDSAVE.Paint, Button_Use.Paint, ButtonTESTANDSAVE.Paint
        Dim btn As Button = DirectCast(sender, Button)
        Hauptform.FarbVerlauf(btn, e)
    End Sub
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonTEST.MouseDown, ButtonTESTANDSAVE.MouseDown, Button_Use.MouseDown, ButtonTESTANDSAVE.MouseDown
        Dim btn As Button = DirectCast(sender, Button)
        ' Only the pressed button darkens; ButtonLoslassen undoes this on release.
        btn.BackColor = Color.DarkSlateGray
    End Sub
    ''' <summary>
    ''' On release all three buttons get their fixed colours back, whichever one was pressed.
    ''' </summary>
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonTEST.MouseUp, ButtonTESTANDSAVE.MouseUp, Button_Use.MouseUp, ButtonTESTANDSAVE.MouseUp
        ButtonTEST.BackColor = Color.MediumSeaGreen
        ButtonTESTANDSAVE.BackColor = Color.Orange

        Button_Use.BackColor = Color.MediumSeaGreen
    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        ' The menu item is disabled in Load when no mail address is set, so this only runs when an
        ' address exists.
        Screenshot(Me)
    End Sub

    ''' <summary>
    ''' Opening the list on mouse-up also covers a click in a combo box that already has focus,
    ''' where GotFocus would not fire again.
    ''' </summary>
    Private Sub ComboBox_MouseUp(sender As Object, e As MouseEventArgs) Handles ComboBoxDEVCHANNEL.MouseUp, ComboBox_TimeTo.MouseUp, ComboBox_TimeFrom.MouseUp, ComboBoxSurePlusMode.MouseUp, ComboBoxDEVTYPE.MouseUp
        Dim s As ComboBox = DirectCast(sender, ComboBox)
        s.DroppedDown = True
    End Sub

    Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxDEVCHANNEL.GotFocus, ComboBox_TimeTo.GotFocus, ComboBox_TimeFrom.GotFocus, ComboBoxSurePlusMode.GotFocus, ComboBoxDEVTYPE.GotFocus
        Dim s As ComboBox = DirectCast(sender, ComboBox)
        s.DroppedDown = True
    End Sub

    ''' <summary>
    ''' This also fires when ZeigeSurePlusInForm sets the device type, so loading a rule adjusts the
    ''' layout too. The URL type hides the channel and widens the address box to 720. Every other
    ''' type restores width 207 and the language-specific address label.
    ''' </summary>
    Private Sub ComboBoxDEVTYPE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDEVTYPE.SelectedIndexChanged
        If ComboBoxDEVTYPE.Text = "HTTP-URL (Alexa):" Then
            Label_IP.Text = "HTTP-URL (Alexa):"
            LabelChannel.Visible = False
            ComboBoxDEVCHANNEL.Visible = False
            TextBoxSwitchIP.Width = 720
            Hauptform.RoundTextBoxen(TextBoxSwitchIP)
        Else
            If My.Settings.Language = 0 Then
                Label_IP.Text = "Device IP-Address:"
            Else
                Label_IP.Text = "Geräte IP-Adresse:"
            End If
            TextBoxSwitchIP.Width = 207
            Hauptform.RoundTextBoxen(TextBoxSwitchIP)
            LabelChannel.Visible = True
            ComboBoxDEVCHANNEL.Visible = True
        End If
    End Sub
End Class
