' Edits the application's stored configuration in a window placed over the main form. On load it
' sets the control texts for the current language, fills the controls from My.Settings, and then
' lets AnzeigeAbhaengigVonDatenquelle and BatterieUndSmartmeterDatenZeigen decide which fields are
' shown. Both of those methods read My.Settings rather than the controls, so the data source,
' checkbox and language handlers first copy the control's value into My.Settings and then call
' them. SpeichereDatenAusForm copies every field into My.Settings in memory, and Save & Restart
' persists them with My.Settings.Save before restarting the application. Test buttons read the
' inverter or the balcony devices once with the current entries, and other buttons open the go-e,
' surplus, hourly price and Modbus preset forms.
Partial Public Class FRM_Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The back icon and the panel around it both close the window, and FormClosing then sees
    ''' UserClosing as the close reason.
    ''' </summary>
    Private Sub PictureBox_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Panel_Back.Click
        TouchBeep()
        Me.Close()
    End Sub

    Private Sub Label_Titel_Click(sender As Object, e As EventArgs) Handles Label_Titel.Click

    End Sub

    Private Sub ButtonAPPEXIT_Click(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub

    Private Sub FRM_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The texts are set before the fields are filled, so they follow the stored language; a
        ' later choice in the language combo box relabels the controls through
        ' ComboBox_Sprache_SelectionChangeCommitted.
        SetSprache()
        ' Places the settings window at the main form's top-left corner, so it covers the same
        ' screen area.
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        ' Each input control and button is passed to the main form's rounding helpers; a control
        ' added in the designer needs its own line here to look the same.
        Hauptform.RoundTextBoxen(ComboBoxDATASOURCE)
        Hauptform.RoundTextBoxen(ComboBox_Sprache)
        Hauptform.RoundTextBoxen(TextBoxINVIP1)
        Hauptform.RoundTextBoxen(TextBoxINVIP2)
        Hauptform.RoundTextBoxen(TextBoxINVIP3)
        Hauptform.RoundTextBoxen(Button_ModbusConfig)
        Hauptform.RoundTextBoxen(NumericUpDownMB1)
        Hauptform.RoundTextBoxen(NumericUpDownMB2)
        Hauptform.RoundTextBoxen(NumericUpDownMB3)
        Hauptform.RoundTextBoxen(NumericUpDownString1)
        Hauptform.RoundTextBoxen(NumericUpDownString2)
        Hauptform.RoundTextBoxen(NumericUpDownString3)
        Hauptform.RoundTextBoxen(TextBoxINVName1)
        Hauptform.RoundTextBoxen(TextBoxINVName2)
        Hauptform.RoundTextBoxen(TextBoxINVName3)
        Hauptform.RoundTextBoxen(NumericUpDownBATTCAPACITY)
        Hauptform.RoundTextBoxen(NumericUpDownSMPLUSBATTModbusID)
        Hauptform.RoundTextBoxen(TextBoxTITLE)
        Hauptform.RoundTextBoxen(TextBoxBALCONYIP1)
        Hauptform.RoundTextBoxen(TextBoxBALCONYIP2)
        Hauptform.RoundTextBoxen(TextBoxBALCONYIP3)
        Hauptform.RoundTextBoxen(ComboBoxBALCONYDevice1)
        Hauptform.RoundTextBoxen(ComboBoxBALCONYDevice2)
        Hauptform.RoundTextBoxen(ComboBoxBALCONYDevice3)
        Hauptform.RoundTextBoxen(TextBoxBALCONYNAME1)
        Hauptform.RoundTextBoxen(TextBoxBALCONYNAME2)
        Hauptform.RoundTextBoxen(TextBoxBALCONYNAME3)
        Hauptform.RoundButton(Button_Awattar, " ", " ")
        Hauptform.RoundButton(ButtonSUREPLUS, " ", " ")
        Hauptform.RoundButton(ButtonGOE, " ", " ")
        Hauptform.RoundButton(ButtonTESTINVERTER, " ", " ")
        Hauptform.RoundButton(ButtonTESTBALCONY, " ", " ")
        Hauptform.RoundButton(ButtonTESTANDSAVE, " ", " ")
        Hauptform.RoundButton(Button_Use, " ", " ")

        Hauptform.RoundButton(Button_P1, "", "")
        Hauptform.RoundButton(Button_P1Enable, "", "")
        Hauptform.RoundButton(Button_P1Disable, "", "")
        Hauptform.RoundTextBoxen(TextBox_P1IP)

        ' This runs while the form is not yet visible. Setting the data source combo box raises
        ' SelectedIndexChanged, but Button_Use_Click leaves at its Visible check, so it neither
        ' beeps nor rewrites the setting.
        BefuelleFormMitDaten()

        ' This label is only visible for Modbus sources, because AnzeigeAbhaengigVonDatenquelle
        ' switches its visibility.
        Label_ModbusPort.Text = "Modbus port: " & My.MySettings.Default.ModbusPort.ToString

        ' When no address is configured, the menu entry is disabled and names the config file
        ' instead of a recipient.
        If My.MySettings.Default.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.MySettings.Default.ScreenShotEmail
        End If

    End Sub

    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonTESTINVERTER.Paint, ButtonTESTBALCONY.Paint, Button_Awattar.Paint, ButtonGOE.Paint, ButtonSUREPLUS.Paint, ButtonTESTANDSAVE.Paint,
        Button_ModbusConfig.Paint, Button_Use.Paint
        Dim myButton As Button = DirectCast(sender, Button)
        ' The gradient is drawn by the main form's FarbVerlauf from the button and the paint
        ' arguments.
        Hauptform.FarbVerlauf(myButton, e)
    End Sub

    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonTESTINVERTER.MouseDown, ButtonTESTBALCONY.MouseDown, Button_Awattar.MouseDown, ButtonGOE.MouseDown, ButtonSUREPLUS.MouseDown, ButtonTESTANDSAVE.MouseDown,
        Button_ModbusConfig.MouseDown, Button_Use.MouseDown
        Dim myButton As Button = DirectCast(sender, Button)
        ' Only the pressed button is darkened; ButtonLoslassen restores its colour on release.
        myButton.BackColor = Color.DarkSlateGray

    End Sub

    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonTESTINVERTER.MouseUp, ButtonTESTBALCONY.MouseUp, Button_Awattar.MouseUp, ButtonGOE.MouseUp, ButtonSUREPLUS.MouseUp, ButtonTESTANDSAVE.MouseUp,
        Button_ModbusConfig.MouseUp, Button_Use.MouseUp
        ' Every listed button is reset to its fixed colour, not just the sender. A button added to
        ' the MouseDown list needs its colour set here too, or it stays dark after the first
        ' press.
        ButtonTESTANDSAVE.BackColor = Color.MediumSeaGreen
        ButtonSUREPLUS.BackColor = Color.OrangeRed
        ButtonGOE.BackColor = Color.Orange
        ButtonTESTINVERTER.BackColor = Color.MediumSeaGreen
        ButtonTESTBALCONY.BackColor = Color.MediumSeaGreen
        Button_Use.BackColor = Color.MediumSeaGreen

        Button_ModbusConfig.BackColor = Color.DodgerBlue
        Button_Awattar.BackColor = Color.DodgerBlue
    End Sub

    Private Sub ButtonTESTANDSAVE_Click(sender As Object, e As EventArgs) Handles ButtonTESTANDSAVE.Click
        TouchBeep()

        ' At least one of the three inverter names must be filled in. If all three are empty,
        ' nothing is saved and a message in the current language is shown.
        If TextBoxINVName1.Text = "" And TextBoxINVName2.Text = "" And TextBoxINVName3.Text = "" Then
            ' Language 0 means English and any other index means German, the same rule SetSprache
            ' uses.
            If My.Settings.Language = 0 Then
                MsgboxOwn("Please also enter the name for the inverters.", "Missing parameters", "OK", My.Resources.zahnrad_invertiert_gross, False)
            Else
                MsgboxOwn("Bitte auch den Namen für die Wechselrichter eingeben.", "Fehlende Parameter", "OK", My.Resources.zahnrad_invertiert_gross, False)
            End If

            Exit Sub
        End If

        ' The button text counts down from 3 while the data is copied, saved and two Warte(1)
        ' calls pass.
        ButtonTESTANDSAVE.Text = "restart.. 3"
        SpeichereDatenAusForm()
        Me.Cursor = Cursors.WaitCursor
        ' The settings must be persisted before Application.Restart, because the new process loads
        ' its configuration from the saved settings.
        My.Settings.Save()
        ButtonTESTANDSAVE.Text = "restart .. 2"
        Warte(1)
        ButtonTESTANDSAVE.Text = "restart .. 1"
        Warte(1)

        Application.Restart()
    End Sub

    Private Sub BefuelleFormMitDaten()
        ' The checkbox state is set here; AnzeigeAbhaengigVonDatenquelle only decides whether it
        ' is visible.
        CheckBoxRECORDSTRINGDATA.Checked = My.Settings.RecordStringData
        ' This also selects the stored data source in its combo box.
        AnzeigeAbhaengigVonDatenquelle()
        ' The stored Language index selects the combo entry directly, so index 0 must be the entry
        ' that SetSprache treats as English.
        ComboBox_Sprache.SelectedIndex = My.Settings.Language
        TextBoxINVIP1.Text = My.Settings.InverterIP1
        TextBoxINVIP2.Text = My.Settings.InverterIP2
        TextBoxINVIP3.Text = My.Settings.InverterIP3

        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside
        ' Minimum..Maximum, so the designer ranges must cover every stored ID, string count and
        ' capacity.
        NumericUpDownMB1.Value = My.Settings.ModbusID1
        NumericUpDownMB2.Value = My.Settings.ModbusID2
        NumericUpDownMB3.Value = My.Settings.ModbusID3

        NumericUpDownString1.Value = My.Settings.Strings1
        NumericUpDownString2.Value = My.Settings.Strings2
        NumericUpDownString3.Value = My.Settings.Strings3

        TextBoxINVName1.Text = My.Settings.InverterName1
        TextBoxINVName2.Text = My.Settings.InverterName2
        TextBoxINVName3.Text = My.Settings.InverterName3

        CheckBoxBATTERYAVAILABLE.Checked = My.Settings.BatteryAvailable
        CheckBoxSMARTMETERAVAILABLE.Checked = My.Settings.SmartmeterAvailable
        NumericUpDownBATTCAPACITY.Value = My.Settings.AkkuGroesseInKWH
        NumericUpDownSMPLUSBATTModbusID.Value = My.Settings.ModbusIDBattSM
        TextBox_P1IP.Text = My.Settings.P1IP

        ' This is called after the checkboxes are filled. It reads My.Settings and may clear the
        ' battery checkbox when no smart meter is used.
        BatterieUndSmartmeterDatenZeigen()

        TextBoxTITLE.Text = My.Settings.GARBENIXTitle
        CheckBox_SleepTimeNoDC.Checked = My.Settings.SleeptimeNoDC

        TextBoxBALCONYIP1.Text = My.Settings.BalconiIP1
        TextBoxBALCONYIP2.Text = My.Settings.BalconiIP2
        TextBoxBALCONYIP3.Text = My.Settings.BalconiIP3
        ' The stored device indexes select the combo entries directly; ButtonTESTBALCONY skips
        ' rows whose index is 0.
        ComboBoxBALCONYDevice1.SelectedIndex = My.Settings.BalconyDevice1
        ComboBoxBALCONYDevice2.SelectedIndex = My.Settings.BalconyDevice2
        ComboBoxBALCONYDevice3.SelectedIndex = My.Settings.BalconyDevice3
        TextBoxBALCONYNAME1.Text = My.Settings.BalconyName1
        TextBoxBALCONYNAME2.Text = My.Settings.BalconyName2
        TextBoxBALCONYNAME3.Text = My.Settings.BalconyName3

        CheckBox_ShowRealHouseLoad.Checked = My.Settings.ShowRealHouseLoad

    End Sub

    ''' <summary>
    ''' Decides from My.Settings which battery, shared Modbus ID and P1 meter controls are shown, so
    ''' callers must copy the checkboxes and the data source there first. Example: source 1 with a
    ''' smart meter and a battery shows the capacity and the shared ID, hides the P1 button and sets
    ''' P1Active to False. Source 5 without a smart meter skips the first branch, hides the shared
    ''' ID and shows the P1 button at Top 210.
    ''' </summary>
    Private Sub BatterieUndSmartmeterDatenZeigen()
        'Wenn kein Smartmeter vorhanden, keine Daten des Smartmeters oder der Batterie lesen.
        If My.Settings.SmartmeterAvailable = False And My.Settings.Datenquelle <> 5 Then

            ' This branch handles no smart meter with a source other than 5; the battery capacity
            ' and the shared Modbus ID are hidden.
            LabelBattcap.Visible = False
            NumericUpDownBATTCAPACITY.Visible = False
            NumericUpDownSMPLUSBATTModbusID.Visible = False
            LabelSMPLUSBATTModbusID.Visible = False
            Label_samemodbusiddescription.Visible = False

            'BatteryAvailable muss deaktiviert werden, da Smartmeter verwendet wird, um Ladezustand abzurufen, Wenn kein Smartmeter verwendet wird (P1) kann es also keine Batterie geben, und Daten können nicht gelesen werden.
            CheckBoxBATTERYAVAILABLE.Checked = False
            ' Only the checkbox is cleared here; My.Settings.BatteryAvailable follows when
            ' SpeichereDatenAusForm copies it on test or save. Top is not reset here, so once the
            ' other branch has run, the button stays at 210.
            Button_P1.Visible = True
        Else
            ' The P1 button is hidden first, and the checks below may show it again.
            Button_P1.Visible = False

            If My.Settings.BatteryAvailable = True Then
                LabelBattcap.Visible = True
                NumericUpDownBATTCAPACITY.Visible = True
            Else
                LabelBattcap.Visible = False
                NumericUpDownBATTCAPACITY.Visible = False
            End If

            'Falls die Batterie fest mit dem Smartmeter verbunden ist kann Dessen Modbus-Port nur einmal benutzt werden.
            'Aus diesem grund muss der Port des Smartmeter diesselbe ID haben und kann nicht geändert werden

            If (My.Settings.SmartmeterAvailable = False And My.Settings.BatteryAvailable = False) Or My.Settings.Datenquelle <> 1 Then
                ' The shared ID is offered only for source 1 with a smart meter or a battery.
                ' Every other case hides it and moves the P1 button to Top 210.
                NumericUpDownSMPLUSBATTModbusID.Visible = False
                LabelSMPLUSBATTModbusID.Visible = False
                Label_samemodbusiddescription.Visible = False
                Button_P1.Top = 210
                Button_P1.Visible = True

            Else

                NumericUpDownSMPLUSBATTModbusID.Visible = True
                LabelSMPLUSBATTModbusID.Visible = True
                Label_samemodbusiddescription.Visible = True

            End If


            ' With both a smart meter and a battery, the P1 meter is switched off in memory. The
            ' change reaches disk with the next My.Settings.Save, for example in Save & Restart.
            If My.Settings.SmartmeterAvailable = True And My.Settings.BatteryAvailable = True Then
                Button_P1.Visible = False
                My.Settings.P1Active = False
            End If

        End If
    End Sub


    ''' <summary>
    ''' Sets the control texts by Language: 0 gives English and every other value German. Controls
    ''' not listed here, such as combo box items, keep their designer text.
    ''' </summary>
    Public Sub SetSprache()
        If My.Settings.Language = 0 Then
            Label_Titel.Text = "Settings"
            ButtonTESTANDSAVE.Text = "Save & Restart"
            Label_Datasource.Text = "Datasource"
            Label_TempText1.Text = "1st inverter:"
            Label_TempText2.Text = "2nd inverter:"
            Label_TempText3.Text = "3rd inverter:"
            LabelName.Text = "Name(s) of your inverter(s)"
            CheckBoxRECORDSTRINGDATA.Text = "Record string data"
            CheckBoxBATTERYAVAILABLE.Text = "Battery available"
            CheckBoxSMARTMETERAVAILABLE.Text = "Smartmeter available"
            LabelBattcap.Text = "Battery kWh capacity:"
            Label_samemodbusiddescription.Text = "(same Modbus ID as your master inverter)"
            LabelBasicSettings.Text = "Basic Settings"
            LabelTitle.Text = "Title:"
            CheckBox_SleepTimeNoDC.Text = "Auto Screen Brightness "
            LabelBalcony.Text = "Balcony"
            LabelBalconyIP.Text = "IP address"
            LabelBalconyDevice.Text = "Shelly or myStrom device"
            LabelBalcony1.Text = "1st balcony:"
            LabelBalcony2.Text = "2nd balcony:"
            LabelBalcony3.Text = "3rd balcony:"
            CheckBox_ShowRealHouseLoad.Text = "Add the balcony yield to the main yield and show the real house load"
            Label_Language.Text = "Language:"
            Button_Awattar.Text = "Hourly Prices"
            ButtonSUREPLUS.Text = "Surplus"
            Label_P1IP.Text = "P1 Meter IP:"
            Button_P1Enable.Text = "enable P1 Meter"
            Button_P1Disable.Text = "disable P1 Meter"
        Else
            Label_Titel.Text = "Einstellungen"
            ButtonTESTANDSAVE.Text = "Speichern & Neustart"
            Label_Datasource.Text = "Datenquelle"
            Label_TempText1.Text = "1. WR:"
            Label_TempText2.Text = "2. WR:"
            Label_TempText3.Text = "3. WR:"
            LabelName.Text = "Name(n) der Wechselrichter"
            CheckBoxRECORDSTRINGDATA.Text = "Stringdaten aufzeichnen"
            CheckBoxBATTERYAVAILABLE.Text = "Batterie vorhanden"
            CheckBoxSMARTMETERAVAILABLE.Text = "Smartmeter vorhanden"
            LabelBattcap.Text = "Batteriekapazität kWh:"
            Label_samemodbusiddescription.Text = "(gleiche Modbus ID wie der Master-Wechselrichter)"
            LabelBasicSettings.Text = "Grundeinstellungen"
            LabelTitle.Text = "Titel:"
            CheckBox_SleepTimeNoDC.Text = "Automatische Helligkeit"
            LabelBalcony.Text = "Balkon"
            LabelBalconyIP.Text = "IP-Adresse"
            LabelBalconyDevice.Text = "Shelly- oder myStrom-Gerät"
            LabelBalcony1.Text = "1. Balkon:"
            LabelBalcony2.Text = "2. Balkon:"
            LabelBalcony3.Text = "3. Balkon:"
            CheckBox_ShowRealHouseLoad.Text = "Balkonertrag zum Ertrag addieren und die echte Hauslast zeigen"
            Label_Language.Text = "Sprache:"
            Button_Awattar.Text = "Stündliche Preise"
            ButtonSUREPLUS.Text = "Überschuss"
            Label_P1IP.Text = "P1 Zähler IP:"
            Button_P1Enable.Text = "P1 Zähler aktivieren"
            Button_P1Disable.Text = "P1 Zähler deaktivieren"
        End If
    End Sub

    ''' <summary>
    ''' Copies the form into My.Settings; saving is left to the caller.
    ''' </summary>
    Public Sub SpeichereDatenAusForm()
        ' SelectedIndex is -1 when no entry is selected, and that value is stored as it is.
        My.Settings.Datenquelle = ComboBoxDATASOURCE.SelectedIndex
        My.Settings.RecordStringData = CheckBoxRECORDSTRINGDATA.Checked
        My.Settings.Language = ComboBox_Sprache.SelectedIndex
        My.Settings.InverterIP1 = TextBoxINVIP1.Text
        My.Settings.InverterIP2 = TextBoxINVIP2.Text
        My.Settings.InverterIP3 = TextBoxINVIP3.Text
        My.Settings.ModbusID1 = NumericUpDownMB1.Value
        My.Settings.ModbusID2 = NumericUpDownMB2.Value
        My.Settings.ModbusID3 = NumericUpDownMB3.Value
        My.Settings.Strings1 = NumericUpDownString1.Value
        My.Settings.Strings2 = NumericUpDownString2.Value
        My.Settings.Strings3 = NumericUpDownString3.Value
        My.Settings.InverterName1 = TextBoxINVName1.Text
        My.Settings.InverterName2 = TextBoxINVName2.Text
        My.Settings.InverterName3 = TextBoxINVName3.Text
        ' Checkbox states are copied as shown, including a battery checkbox that
        ' BatterieUndSmartmeterDatenZeigen has cleared.
        My.Settings.BatteryAvailable = CheckBoxBATTERYAVAILABLE.Checked
        My.Settings.SmartmeterAvailable = CheckBoxSMARTMETERAVAILABLE.Checked
        My.Settings.AkkuGroesseInKWH = NumericUpDownBATTCAPACITY.Value
        My.Settings.ModbusIDBattSM = NumericUpDownSMPLUSBATTModbusID.Value
        My.Settings.P1IP = TextBox_P1IP.Text
        My.Settings.GARBENIXTitle = TextBoxTITLE.Text
        My.Settings.SleeptimeNoDC = CheckBox_SleepTimeNoDC.Checked
        My.Settings.BalconiIP1 = TextBoxBALCONYIP1.Text
        My.Settings.BalconiIP2 = TextBoxBALCONYIP2.Text
        My.Settings.BalconiIP3 = TextBoxBALCONYIP3.Text
        My.Settings.BalconyDevice1 = ComboBoxBALCONYDevice1.SelectedIndex
        My.Settings.BalconyDevice2 = ComboBoxBALCONYDevice2.SelectedIndex
        My.Settings.BalconyDevice3 = ComboBoxBALCONYDevice3.SelectedIndex
        My.Settings.BalconyName1 = TextBoxBALCONYNAME1.Text
        My.Settings.BalconyName2 = TextBoxBALCONYNAME2.Text
        My.Settings.BalconyName3 = TextBoxBALCONYNAME3.Text
        My.Settings.ShowRealHouseLoad = CheckBox_ShowRealHouseLoad.Checked
    End Sub

    ''' <summary>
    ''' Selects the stored source and shows the fields it reads: Huawei one dongle IP with up to
    ''' three Modbus IDs, Fronius three IPs, GARBENIX.mini one IP, Universal Modbus and SMA three
    ''' IPs with IDs. Strings are read from Huawei and SMA only.
    ''' </summary>
    Public Sub AnzeigeAbhaengigVonDatenquelle()
        Dim Quelle As Integer = My.Settings.Datenquelle
        ' Button_Use_Click has just set the setting from this same index, so writing it back
        ' leaves the selection unchanged.
        ComboBoxDATASOURCE.SelectedIndex = Quelle
        ' Worked values: 0 shows no IP field. 1 shows one IP with three name and Modbus rows plus
        ' strings, 2 shows three IPs without Modbus or strings, and 3 shows one IP and one name
        ' row. 4 and 5 show three IPs with Modbus, 4 adds the preset button and 5 adds strings.
        Dim MitIP As Boolean = Quelle > 0
        Dim DreiZeilen As Boolean = MitIP And Quelle <> 3
        Dim DreiIPs As Boolean = DreiZeilen And Quelle <> 1
        Dim MitModbus As Boolean = Quelle = 1 Or Quelle = 4 Or Quelle = 5
        Dim MitStrings As Boolean = Quelle = 1 Or Quelle = 5

        ' The first row's label and name box are not set here, so their visibility stays as
        ' designed for every source.
        LabelIPOFInverter.Visible = MitIP
        TextBoxINVIP1.Visible = MitIP
        ButtonTESTINVERTER.Visible = MitIP
        TextBoxINVIP2.Visible = DreiIPs
        TextBoxINVIP3.Visible = DreiIPs
        Label_TempText2.Visible = DreiZeilen
        Label_TempText3.Visible = DreiZeilen
        TextBoxINVName2.Visible = DreiZeilen
        TextBoxINVName3.Visible = DreiZeilen
        LabelMBID.Visible = MitModbus
        NumericUpDownMB1.Visible = MitModbus
        NumericUpDownMB2.Visible = MitModbus
        NumericUpDownMB3.Visible = MitModbus
        Label_ModbusPort.Visible = MitModbus
        LabelStrings.Visible = MitStrings
        NumericUpDownString1.Visible = MitStrings
        NumericUpDownString2.Visible = MitStrings
        NumericUpDownString3.Visible = MitStrings
        CheckBoxRECORDSTRINGDATA.Visible = MitStrings
        Button_ModbusConfig.Visible = Quelle = 4
    End Sub

    ''' <summary>
    ''' The designer's "Test values" selects item 0 before the form is shown, so only a shown form
    ''' takes the choice.
    ''' </summary>
    Private Sub Button_Use_Click(sender As Object, e As EventArgs) Handles Button_Use.Click, ComboBoxDATASOURCE.SelectedIndexChanged, ComboBoxDATASOURCE.LostFocus
        If Me.Visible = False Then Exit Sub
        TouchBeep()
        ' The choice is stored in memory first, because both display methods read
        ' My.Settings.Datenquelle.
        My.Settings.Datenquelle = ComboBoxDATASOURCE.SelectedIndex
        AnzeigeAbhaengigVonDatenquelle()
        ' This runs after the source change, because the shared Modbus ID and the P1 button depend
        ' on whether the source is 1 or 5.
        BatterieUndSmartmeterDatenZeigen()
    End Sub

    Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxDATASOURCE.GotFocus, ComboBoxDATASOURCE.MouseUp, ComboBoxBALCONYDevice1.GotFocus, ComboBoxBALCONYDevice1.MouseUp,
        ComboBoxBALCONYDevice2.GotFocus, ComboBoxBALCONYDevice2.MouseUp, ComboBoxBALCONYDevice3.GotFocus, ComboBoxBALCONYDevice3.MouseUp
        ' Opens the list on focus or on mouse release, so the data source and balcony device lists
        ' drop down with a single tap.
        DirectCast(sender, ComboBox).DroppedDown = True
    End Sub

    Private Sub Ohne_Aktion(sender As Object, e As EventArgs) Handles ComboBoxBALCONYDevice1.SelectedIndexChanged, ComboBoxBALCONYDevice2.SelectedIndexChanged,
        CheckBoxSMARTMETERAVAILABLE.CheckedChanged, Panel_Back.Paint
        ' Nothing to do here: these choices take effect by Click, Set, Test and Save.
    End Sub

    Private Sub Panel_Progress_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Progress.Paint
        ' The progress panel's gradient is drawn by the main form's FarbVerlaufPanel.
        Hauptform.FarbVerlaufPanel(Panel_Progress, e)
    End Sub

    Private Sub ComboBox_Sprache_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox_Sprache.SelectionChangeCommitted
        TouchBeep()
        ' The language is stored in memory and applied to this form at once; it is persisted with
        ' the rest on Save & Restart.
        My.Settings.Language = ComboBox_Sprache.SelectedIndex
        SetSprache()
    End Sub

    Private Sub FRM_Settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The main form takes the language once the user leaves the settings; on Application.Restart
        ' (ApplicationExitCall) the main form is already gone.
        If e.CloseReason = CloseReason.UserClosing Then Hauptform.Timer_SpracheNachSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Three checkboxes share this handler, and all three states are copied each time, because
    ''' BatterieUndSmartmeterDatenZeigen reads the settings rather than the controls.
    ''' </summary>
    Private Sub CheckBoxBATTERYAVAILABLE_Click(sender As Object, e As EventArgs) Handles CheckBoxBATTERYAVAILABLE.Click, CheckBoxSMARTMETERAVAILABLE.Click, CheckBoxRECORDSTRINGDATA.Click
        TouchBeep()
        My.Settings.BatteryAvailable = CheckBoxBATTERYAVAILABLE.Checked
        My.Settings.SmartmeterAvailable = CheckBoxSMARTMETERAVAILABLE.Checked
        My.Settings.RecordStringData = CheckBoxRECORDSTRINGDATA.Checked
        BatterieUndSmartmeterDatenZeigen()
    End Sub

    Private Sub Button_P1_Click(sender As Object, e As EventArgs) Handles Button_P1.Click
        TouchBeep()
        ' Shows the P1 meter panel, which holds the address field and the enable and disable
        ' buttons.
        PanelP1.Visible = True
    End Sub

    ''' <summary>
    ''' Opened like the settings themselves, not modally: Application.Restart from a nested modal
    ''' loop (go-e Save & Restart) leaves the old process running under Mono.
    ''' </summary>
    Private Sub ButtonGOE_Click(sender As Object, e As EventArgs) Handles ButtonGOE.Click
        TouchBeep()
        FRM_Goe.Show()
    End Sub

    Private Sub ButtonSUREPLUS_Click(sender As Object, e As EventArgs) Handles ButtonSUREPLUS.Click
        TouchBeep()
        ' Opened without a modal loop, like the go-e form.
        FRM_Sureplus.Show()
    End Sub

    Private Sub Button_Awattar_Click(sender As Object, e As EventArgs) Handles Button_Awattar.Click
        TouchBeep()
        FRM_Awattar.Show()
    End Sub

    Private Sub Button_ModbusConfig_Click(sender As Object, e As EventArgs) Handles Button_ModbusConfig.Click
        TouchBeep()
        ' Unlike the other sub-forms, this one is modal, so the settings window waits until the
        ' preset form closes.
        FRM_ModbusPreset.ShowDialog()
    End Sub

    ''' <summary>
    ''' Takes the form into My.Settings without saving, reads the chosen source once (its first
    ''' inverter for Universal Modbus and SMA) and shows the DC power or the error message.
    ''' </summary>
    Private Sub ButtonTESTINVERTER_Click(sender As Object, e As EventArgs) Handles ButtonTESTINVERTER.Click
        TouchBeep()
        ' The readers take addresses and IDs from My.Settings, so unsaved entries are copied there
        ' first. This handler does not persist them, but a later Save & Restart does.
        SpeichereDatenAusForm()
        Me.Cursor = Cursors.WaitCursor
        Panel_Progress.Visible = True
        ' Lets the progress panel and the wait cursor paint before the blocking read starts.
        Application.DoEvents()
        ' Cleared so that no earlier text is shown as this test's result; any text present after
        ' the read is shown instead of the power.
        WebserverMessage = ""
        ' Source 0 has no case here; its test button is hidden by AnzeigeAbhaengigVonDatenquelle.
        Select Case My.Settings.Datenquelle
            Case 1
                HoleHuaweiModbusDaten()
            Case 2
                HoleAlleDatenVonFronius()
            Case 3
                ' The GARBENIX.mini device is asked for its /all JSON with a limit of 4000. A
                ' reply that starts with ERROR becomes the message, and any other reply is parsed.
                Dim Antwort As String = RendaLia.BODownloadGETJSON("http://" & My.Settings.InverterIP1 & "/all", 4000)
                If Antwort.StartsWith("ERROR") Then WebserverMessage = Antwort Else GARBENIXMiniDatenAuswerten(Antwort)
            Case 4
                ' Only the first inverter's IP and Modbus ID are read, with index 1.
                HoleUniversalModbus(My.Settings.InverterIP1, My.Settings.ModbusID1, 1)
            Case 5
                HoleSMAModbusDaten(My.Settings.InverterIP1, My.Settings.ModbusID1, 1)
        End Select
        ' With no message, the power is shown with three decimals. For example, an
        ' Inverter_DCPower of 4.2 gives "DC: 4.200 kW", with the culture's decimal separator.
        If WebserverMessage = "" Then WebserverMessage = "DC: " & FormatNumber(Inverter_DCPower, 3) & " kW"
        Label_TestStatus.Text = WebserverMessage
        Label_TestStatus.Visible = True
        Panel_Progress.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads each balcony row that has an address and a device and lists its watts, with the
    ''' device's error message where it failed.
    ''' </summary>
    Private Sub ButtonTESTBALCONY_Click(sender As Object, e As EventArgs) Handles ButtonTESTBALCONY.Click
        TouchBeep()
        ' The three arrays pair each row's IP, device and name by index. They read the form rather
        ' than My.Settings, so unsaved entries are tested.
        Dim IPs() As TextBox = {TextBoxBALCONYIP1, TextBoxBALCONYIP2, TextBoxBALCONYIP3}
        Dim Geraete() As ComboBox = {ComboBoxBALCONYDevice1, ComboBoxBALCONYDevice2, ComboBoxBALCONYDevice3}
        Dim Namen() As TextBox = {TextBoxBALCONYNAME1, TextBoxBALCONYNAME2, TextBoxBALCONYNAME3}
        Dim Ergebnis As String = ""
        Me.Cursor = Cursors.WaitCursor
        For i = 0 To 2
            ' Rows without an address or with device index 0 are skipped; if no row qualifies, the
            ' message box text is empty.
            If IPs(i).Text <> "" And Geraete(i).SelectedIndex > 0 Then
                ' Cleared for each row. The reader runs before WebserverMessage is read in the
                ' concatenation, so each line carries only that row's message; for example, name
                ' South and 350.4 W gives "South: 350 W".
                WebserverMessage = ""
                Ergebnis &= Namen(i).Text & ": " & FormatNumber(ErmittleBalkonKraftwerksErtrag_Generell(IPs(i).Text, Geraete(i).SelectedIndex), 0) & " W " & WebserverMessage & vbCrLf
            End If
        Next
        Me.Cursor = Cursors.Default
        ' Shows every tested row in one message box, one line each.
        MsgboxOwn(Ergebnis, "Balcony", "OK", My.Resources.ShellyIcon_1_2_PM, False)
    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        ' Captures this window; the menu item is disabled on load when no mail address is
        ' configured.
        Screenshot(Me)
    End Sub

End Class
