Partial Public Class FRM_Settings
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click
    End Sub

    Private Sub Label_Titel_Click(sender As Object, e As EventArgs) Handles Label_Titel.Click

    End Sub

    Private Sub ButtonAPPEXIT_Click(sender As Object, e As EventArgs)
        Application.Exit()
    End Sub

    Private Sub FRM_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetSprache()
        ' The settings form opens at the main form's top-left corner.
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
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

        BefuelleFormMitDaten()

        Label_ModbusPort.Text = "Modbus port: " & My.MySettings.Default.ModbusPort.ToString

        ' In VB string comparison, Nothing also equals "", so an unset address disables the menu
        ' item as well.
        If My.MySettings.Default.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.MySettings.Default.ScreenShotEmail
        End If

    End Sub

    ''' <summary>
    ''' Button_P1, Button_P1Enable and Button_P1Disable are not in these Handles lists, so they get
    ''' no gradient or press color from these handlers.
    ''' </summary>
    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles ButtonTESTINVERTER.Paint, ButtonTESTBALCONY.Paint, Button_Awattar.Paint, ButtonGOE.Paint, ButtonSUREPLUS.Paint, ButtonTESTANDSAVE.Paint,
        Button_ModbusConfig.Paint, Button_Use.Paint
        Dim myButton As Button = DirectCast(sender, Button)
        Hauptform.FarbVerlauf(myButton, e)
    End Sub

    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonTESTINVERTER.MouseDown, ButtonTESTBALCONY.MouseDown, Button_Awattar.MouseDown, ButtonGOE.MouseDown, ButtonSUREPLUS.MouseDown, ButtonTESTANDSAVE.MouseDown,
        Button_ModbusConfig.MouseDown, Button_Use.MouseDown
        Dim myButton As Button = DirectCast(sender, Button)
        myButton.BackColor = Color.DarkSlateGray

    End Sub

    ''' <summary>
    ''' This resets every listed button, not just the sender. A button added to the Handles list
    ''' also needs its resting color set here, or it stays DarkSlateGray after a click.
    ''' </summary>
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonTESTINVERTER.MouseUp, ButtonTESTBALCONY.MouseUp, Button_Awattar.MouseUp, ButtonGOE.MouseUp, ButtonSUREPLUS.MouseUp, ButtonTESTANDSAVE.MouseUp,
        Button_ModbusConfig.MouseUp, Button_Use.MouseUp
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

        ' And does not short-circuit here, but that is harmless since only Text is read. Saving is
        ' blocked only when all three names are empty, so one name is enough.
        If TextBoxINVName1.Text = "" And TextBoxINVName2.Text = "" And TextBoxINVName3.Text = "" Then
            If My.Settings.Language = 0 Then
                MsgboxOwn("Please also enter the name for the inverters.", "Missing parameters", "OK", My.Resources.zahnrad_invertiert_gross, False)
            Else
                MsgboxOwn("Bitte auch den Namen für die Wechselrichter eingeben.", "Fehlende Parameter", "OK", My.Resources.zahnrad_invertiert_gross, False)
            End If

            Exit Sub
        End If

        ' The settings must be copied from the fields and saved before Application.Restart. The
        ' restarted process reads only what My.Settings.Save wrote.
        ButtonTESTANDSAVE.Text = "restart.. 3"
        SpeichereDatenAusForm()
        Me.Cursor = Cursors.WaitCursor
        My.Settings.Save()
        ButtonTESTANDSAVE.Text = "restart .. 2"
        Warte(1)
        ButtonTESTANDSAVE.Text = "restart .. 1"
        Warte(1)

        ' This ends the current instance, so nothing after this line in the handler should be
        ' relied on.
        Application.Restart()
    End Sub

    Private Sub BefuelleFormMitDaten()
        CheckBoxRECORDSTRINGDATA.Checked = My.Settings.RecordStringData
        ' This runs before any field is filled, so it must not depend on the values loaded below.
        AnzeigeAbhaengigVonDatenquelle()
        ' SelectedIndex throws ArgumentOutOfRangeException if the saved value is outside the combo
        ' box's item range.
        ComboBox_Sprache.SelectedIndex = My.Settings.Language
        TextBoxINVIP1.Text = My.Settings.InverterIP1
        TextBoxINVIP2.Text = My.Settings.InverterIP2
        TextBoxINVIP3.Text = My.Settings.InverterIP3

        ' NumericUpDown.Value throws ArgumentOutOfRangeException if a saved value lies outside the
        ' control's Minimum and Maximum.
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

        ' This must run after CheckBoxBATTERYAVAILABLE is loaded, because it may force that box
        ' back to unchecked.
        BatterieUndSmartmeterDatenZeigen()

        TextBoxTITLE.Text = My.Settings.GARBENIXTitle
        CheckBox_SleepTimeNoDC.Checked = My.Settings.SleeptimeNoDC

        TextBoxBALCONYIP1.Text = My.Settings.BalconiIP1
        TextBoxBALCONYIP2.Text = My.Settings.BalconiIP2
        TextBoxBALCONYIP3.Text = My.Settings.BalconiIP3
        ' A saved device index that is out of range for the combo box throws here, the same as for
        ' the language.
        ComboBoxBALCONYDevice1.SelectedIndex = My.Settings.BalconyDevice1
        ComboBoxBALCONYDevice2.SelectedIndex = My.Settings.BalconyDevice2
        ComboBoxBALCONYDevice3.SelectedIndex = My.Settings.BalconyDevice3
        TextBoxBALCONYNAME1.Text = My.Settings.BalconyName1
        TextBoxBALCONYNAME2.Text = My.Settings.BalconyName2
        TextBoxBALCONYNAME3.Text = My.Settings.BalconyName3

        CheckBox_ShowRealHouseLoad.Checked = My.Settings.ShowRealHouseLoad

    End Sub

    ''' <summary>
    ''' Visibility is decided from the saved My.Settings values, not from the current check boxes.
    ''' Unsaved changes in the form are not reflected until the settings are updated.
    ''' </summary>
    Private Sub BatterieUndSmartmeterDatenZeigen()
        'Wenn kein Smartmeter vorhanden, keine Daten des Smartmeters oder der Batterie lesen.
        If My.Settings.SmartmeterAvailable = False And My.Settings.Datenquelle <> 5 Then

            LabelBattcap.Visible = False
            NumericUpDownBATTCAPACITY.Visible = False
            NumericUpDownSMPLUSBATTModbusID.Visible = False
            LabelSMPLUSBATTModbusID.Visible = False
            Label_samemodbusiddescription.Visible = False

            'BatteryAvailable muss deaktiviert werden, da Smartmeter verwendet wird, um Ladezustand abzurufen, Wenn kein Smartmeter verwendet wird (P1) kann es also keine Batterie geben, und Daten können nicht gelesen werden.
            CheckBoxBATTERYAVAILABLE.Checked = False
            ' Button_P1 is offered only when the smart-meter and battery fields are hidden, or
            ' when the Modbus ID field is hidden below.
            Button_P1.Visible = True
        Else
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
                NumericUpDownSMPLUSBATTModbusID.Visible = False
                LabelSMPLUSBATTModbusID.Visible = False
                Label_samemodbusiddescription.Visible = False
                ' Only this branch sets Button_P1.Top. The other branches leave it where the
                ' designer or an earlier call put it.
                Button_P1.Top = 210
                Button_P1.Visible = True

            Else

                NumericUpDownSMPLUSBATTModbusID.Visible = True
                LabelSMPLUSBATTModbusID.Visible = True
                Label_samemodbusiddescription.Visible = True

            End If


            ' With both smart meter and battery present, P1 is switched off in the settings
            ' themselves. This is kept only if the settings are saved later.
            If My.Settings.SmartmeterAvailable = True And My.Settings.BatteryAvailable = True Then
                Button_P1.Visible = False
                My.Settings.P1Active = False
            End If

        End If
    End Sub


    Public Sub SetSprache()
        Throw New NotImplementedException("FRM_Settings")
    End Sub

    Public Sub SpeichereDatenAusForm()
        Throw New NotImplementedException("FRM_Settings")
    End Sub

    Public Sub AnzeigeAbhaengigVonDatenquelle()
        Throw New NotImplementedException("FRM_Settings")
    End Sub

End Class
