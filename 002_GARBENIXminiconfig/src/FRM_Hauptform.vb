' Edits one configuration record, ConfigDaten(1), through a tabbed-looking form whose sections are
' panels shown and raised on demand rather than real tabs. On load, LadeTempConfig runs,
' ZeigeDatenInForm copies the record into the controls, and the Huawei view is selected. Every
' save path calls LadeDatenVonForm to copy the controls back, then SchreibeTempConfig. These paths
' are Save, Preview and closing the form. ErstelleConfig picks a generator from the client IP box
' and from which left menu button is coloured LightSkyBlue, shows the text in RichTextBox1, and
' Save writes that text to the file chosen in SaveFileDialog1.
Partial Public Class FRM_Hauptform
    Inherits System.Windows.Forms.Form

    Public RxData As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters: the record must be filled before ZeigeDatenInForm reads it, and the Huawei
    ''' handler is called directly so that a view is already chosen. That handler colours
    ''' Button_MenueHuawei, and ErstelleConfig later reads that colour to decide which config to
    ''' build.
    ''' </summary>
    Private Sub FRM_Hauptform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = 1024
        Me.Height = 600
        LadeTempConfig()
        ZeigeDatenInForm()
        Button_MenueHuawei_Click(Button_MenueHuawei, EventArgs.Empty)
    End Sub

    Private Sub Panel_Huawei_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Huawei.Paint

    End Sub

    ''' <summary>
    ''' Left-column panels sit at x=12, y=214. Panel_Fronius is not hidden here; Panel_Huawei is
    ''' only raised above it. The BackColor set below doubles as the mode flag read by
    ''' ErstelleConfig, and SaveFileDialog1.FileName sets the default name offered on Save.
    ''' </summary>
    Private Sub Button_MenueHuawei_Click(sender As Object, e As EventArgs) Handles Button_MenueHuawei.Click
        Panel_PLUS.Visible = False
        Panel_Huawei.Left = 12
        Panel_Huawei.Top = 214
        Panel_Huawei.Visible = True
        Panel_Huawei.BringToFront()
        Button_MenueHuawei.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
        Button_MenueFronius.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_Surplus.Visible = True
        Button_GARBENIXApp.Visible = True
        Button_Client.Visible = True
        Button_MenueHuawei.BackColor = Color.LightSkyBlue
        Button_MenueFronius.BackColor = Color.White
        Button_Preview.Text = " preview config.txt"
        Button_Save.Text = " save config.txt to sd-card"
        SaveFileDialog1.FileName = "config.txt"
        CheckBox_IsServer.Visible = True

    End Sub

    ''' <summary>
    ''' Besides switching the left panel, this hides the Surplus, GARBENIXApp and Client menu
    ''' buttons. That could leave one of their right-side panels on top, so Balcony is clicked to
    ''' put a visible panel back in front.
    ''' </summary>
    Private Sub Button_MenueFronius_Click(sender As Object, e As EventArgs) Handles Button_MenueFronius.Click
        Panel_PLUS.Visible = False
        Panel_Fronius.Left = 12
        Panel_Fronius.Top = 214
        Panel_Fronius.Visible = True
        Panel_Fronius.BringToFront()
        Button_MenueHuawei.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_MenueFronius.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
        Button_Surplus.Visible = False
        Button_GARBENIXApp.Visible = False
        Button_Client.Visible = False
        Button_MenueHuawei.BackColor = Color.White
        Button_MenueFronius.BackColor = Color.LightSkyBlue
        ' PerformClick runs Button_MenueBalkony_Click, which raises Panel_Balcony and resets the
        ' highlight of the other right-side buttons.
        Button_MenueBalkony.PerformClick()
        Button_Preview.Text = " preview f_config.txt"
        Button_Save.Text = " save f_config.txt to sd-card"
        SaveFileDialog1.FileName = "f_config.txt"
        CheckBox_IsServer.Visible = False

    End Sub

    ''' <summary>
    ''' Right-column panels all sit at x=533, y=214, and the newest one is brought to the front.
    ''' Clearing the highlights first and then marking this button keeps exactly one right-side
    ''' button bold.
    ''' </summary>
    Private Sub Button_MenueBalkony_Click(sender As Object, e As EventArgs) Handles Button_MenueBalkony.Click
        Panel_Balcony.Left = 533
        Panel_Balcony.Top = 214
        Panel_Balcony.Visible = True
        Panel_Balcony.BringToFront()
        DisableAllBoldFonts()
        Button_MenueBalkony.BackColor = Color.LightSkyBlue
        Button_MenueBalkony.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Besides showing Panel_PLUS, this sets the unit labels of the on/off thresholds to match the
    ''' current surplus type and working mode.
    ''' </summary>
    Private Sub Button_Surplus_Click(sender As Object, e As EventArgs) Handles Button_Surplus.Click
        Panel_PLUS.Left = 533
        Panel_PLUS.Top = 214
        Panel_PLUS.Visible = True
        Panel_PLUS.BringToFront()
        DisableAllBoldFonts()
        Button_Surplus.BackColor = Color.LightSkyBlue
        Button_Surplus.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)

        ' special surplus
        If ComboBox_SureplusType.Text.Contains("2 ") Then
            ComboBox_SurePlusWorkingMode.Text = "1 Battery SOC (%)"
            labelProz1.Text = "%"
            LabelProz2.Text = "%"
        Else
            labelProz1.Text = "kw"
            LabelProz2.Text = "kw"
        End If
        If ComboBox_SurePlusWorkingMode.Text.Contains("1 Batt") Then
            labelProz1.Text = "%"
            LabelProz2.Text = "%"
        Else
            labelProz1.Text = "kw"
            LabelProz2.Text = "kw"
        End If
    End Sub

    Private Sub Button_Temperatures_Click(sender As Object, e As EventArgs) Handles Button_Temperatures.Click
        Panel_Temperatures.Left = 533
        Panel_Temperatures.Top = 214
        Panel_Temperatures.Visible = True
        Panel_Temperatures.BringToFront()
        DisableAllBoldFonts()
        Button_Temperatures.BackColor = Color.LightSkyBlue
        Button_Temperatures.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
    End Sub

    Private Sub Button_GARBENIXApp_Click(sender As Object, e As EventArgs) Handles Button_GARBENIXApp.Click
        Panel_GARBENIXApp.Left = 533
        Panel_GARBENIXApp.Top = 214
        Panel_GARBENIXApp.Visible = True
        Panel_GARBENIXApp.BringToFront()
        DisableAllBoldFonts()
        Button_GARBENIXApp.BackColor = Color.LightSkyBlue
        Button_GARBENIXApp.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
    End Sub

    Private Sub Button_Client_Click(sender As Object, e As EventArgs) Handles Button_Client.Click
        Panel_Clientsettings.Left = 533
        Panel_Clientsettings.Top = 214
        Panel_Clientsettings.Visible = True
        Panel_Clientsettings.BringToFront()
        DisableAllBoldFonts()
        Button_Client.BackColor = Color.LightSkyBlue
        Button_Client.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Resets only the five right-side menu buttons to white and regular weight; the Huawei/Fronius
    ''' buttons keep their own state. Each right-side click handler calls this before highlighting
    ''' itself.
    ''' </summary>
    Public Sub DisableAllBoldFonts()
        Button_MenueBalkony.BackColor = Color.White
        Button_Temperatures.BackColor = Color.White
        Button_Surplus.BackColor = Color.White
        Button_GARBENIXApp.BackColor = Color.White
        Button_Client.BackColor = Color.White
        Button_MenueBalkony.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_Temperatures.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_Surplus.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_GARBENIXApp.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
        Button_Client.Font = New Font("Microsoft YaHei UI", 9.75, FontStyle.Regular)
    End Sub


    ''' <summary>
    ''' Copies ConfigDaten(1) into the controls. A few out-of-range values are corrected in the
    ''' record itself before display, so the next LadeDatenVonForm stores the corrected value. A
    ''' numeric code with no matching branch leaves the combo box text as it was.
    ''' </summary>
    Public Sub ZeigeDatenInForm()
        ' General:
        TextBox_SSID.Text = ConfigDaten(1).wifi_ssid
        TextBox_WifiPassword.Text = ConfigDaten(1).wifi_password
        TextBox_Title.Text = ConfigDaten(1).Title


        ' Any language code other than 0 is shown as "deutsch", e.g. 2 displays and later saves as
        ' 1.
        If ConfigDaten(1).Language = 0 Then
            ComboBox_Sprache.Text = "english"
        Else
            ComboBox_Sprache.Text = "deutsch"
        End If

        ' Values outside 50..300 become 250, e.g. a stored 0 is rewritten as 250 before it reaches
        ' the track bar.
        If (ConfigDaten(1).LCDBrightness < 50) Or (ConfigDaten(1).LCDBrightness > 300) Then ConfigDaten(1).LCDBrightness = 250
        TrackBar_Brightness.Value = ConfigDaten(1).LCDBrightness
        ' Set here as well as in the ValueChanged handler, because that event does not fire when
        ' the track bar already held this value.
        Label_LCDBrightness.Text = "LCD" + vbNewLine + "Brightness" + vbNewLine + TrackBar_Brightness.Value.ToString

        If ConfigDaten(1).DisableBeep = 1 Then CheckBox_Disablebeep.Checked = True Else CheckBox_Disablebeep.Checked = False

        If ConfigDaten(1).DISABLELED = 1 Then CheckBox_DisableLED.Checked = True Else CheckBox_DisableLED.Checked = False

        If ConfigDaten(1).Webserver = 1 Then CheckBox_IsServer.Checked = True Else CheckBox_IsServer.Checked = False

        ' Huawei
        TextBox_IPPart1.Text = ConfigDaten(1).Huawei_IP1
        TextBox_IPPart2.Text = ConfigDaten(1).Huawei_IP2
        TextBox_IPPart3.Text = ConfigDaten(1).Huawei_IP3
        TextBox_IPPart4.Text = ConfigDaten(1).Huawei_IP4

        ' BatteryInstalled and SmartMeterInstalled each drive two checkboxes, one per inverter
        ' panel. The Click handlers at the end keep each pair in step.
        If ConfigDaten(1).BatteryInstalled = 1 Then CheckBox_Luna.Checked = True Else CheckBox_Luna.Checked = False
        If ConfigDaten(1).SmartMeterInstalled = 1 Then CheckBox_DTSU666H.Checked = True Else CheckBox_DTSU666H.Checked = False

        ' Fronius
        If ConfigDaten(1).BatteryInstalled = 1 Then CheckBox_FroniusBattery.Checked = True Else CheckBox_FroniusBattery.Checked = False
        If ConfigDaten(1).SmartMeterInstalled = 1 Then CheckBox_FroniusSmarmeter.Checked = True Else CheckBox_FroniusSmarmeter.Checked = False
        TextBox_FroniusIP.Text = ConfigDaten(1).Fronius_IP
        TextBox_Fronius2IP.Text = ConfigDaten(1).Fronius2_IP
        TextBox_Fronius3IP.Text = ConfigDaten(1).Fronius3_IP

        ' An ID of 0 is replaced by 1 before display. NumericUpDown.Value throws if the number is
        ' outside the control's Minimum/Maximum.
        If ConfigDaten(1).Huawei_ID1 = 0 Then ConfigDaten(1).Huawei_ID1 = 1
        NumericUpDown_InverterID1.Value = ConfigDaten(1).Huawei_ID1
        NumericUpDown_InverterID2.Value = ConfigDaten(1).Huawei_ID2

        TextBox_IP_Balkon.Text = ConfigDaten(1).BalconyIP
        TextBox_BalconyLabel.Text = ConfigDaten(1).BalconyLabel
        TextBox_IP_Balkon2.Text = ConfigDaten(1).Balcony2IP

        If ConfigDaten(1).BalconyType = 0 Then ComboBox_BalkonyType.Text = "0 Shelly Pro 4 PM"
        If ConfigDaten(1).BalconyType = 1 Then ComboBox_BalkonyType.Text = "1 Shelly Plug S / Shelly Plus Plug S"
        If ConfigDaten(1).BalconyType = 2 Then ComboBox_BalkonyType.Text = "2 myStrom switch"

        If ConfigDaten(1).Balcony2Type = 0 Then ComboBox_BalkonyType2.Text = "0 Shelly Pro 4 PM"
        If ConfigDaten(1).Balcony2Type = 1 Then ComboBox_BalkonyType2.Text = "1 Shelly Plug S / Shelly Plus Plug S"
        If ConfigDaten(1).Balcony2Type = 2 Then ComboBox_BalkonyType2.Text = "2 myStrom switch"

        ' Client
        TextBox_ServerIP.Text = ConfigDaten(1).ClientIP
        If ConfigDaten(1).ClientType = 0 Then ComboBox_ServerType.Text = "0 GARBENIX.mini Huawei (webserver)"
        If ConfigDaten(1).ClientType = 1 Then ComboBox_ServerType.Text = "1 Shelly Plug S"
        If ConfigDaten(1).ClientType = 2 Then ComboBox_ServerType.Text = "2 myStrom switch"

        ' GARBENIX APP
        TextBox_Applogin.Text = ConfigDaten(1).GARBENIXAppLogin
        TextBox_AppPassword.Text = ConfigDaten(1).GARBENIXAppPassword

        'Surplus:

        TextBox_SureplusIP.Text = ConfigDaten(1).SP_SwitchIP

        If ConfigDaten(1).SP_Type = 0 Then ComboBox_SureplusType.Text = "0 Shelly (PLUS) Plug S / Shelly Pro 4 MP"
        If ConfigDaten(1).SP_Type = 1 Then ComboBox_SureplusType.Text = "1 myStrom switch"
        If ConfigDaten(1).SP_Type = 2 Then ComboBox_SureplusType.Text = "2 go-e charger"

        If ConfigDaten(1).SP_Mode = 0 Then ComboBox_SurePlusWorkingMode.Text = "0 off"
        If ConfigDaten(1).SP_Mode = 1 Then ComboBox_SurePlusWorkingMode.Text = "1 Battery SOC (%)"
        If ConfigDaten(1).SP_Mode = 2 Then ComboBox_SurePlusWorkingMode.Text = "2 Smartmeter (kW)"
        If ConfigDaten(1).SP_Mode = 3 Then ComboBox_SurePlusWorkingMode.Text = "3 DC Power + Balcony Power (kW)"

        ' As with the inverter IDs, these assignments throw if the stored number lies outside the
        ' NumericUpDown range.
        NumericUpDown_SurplusFrom.Value = ConfigDaten(1).SP_ON
        NumericUpDown_SurplusTo.Value = ConfigDaten(1).SP_Off

        'goe charger
        If (ConfigDaten(1).GOE_Ampere < 6 Or (ConfigDaten(1).GOE_Ampere > 32)) Then ConfigDaten(1).GOE_Ampere = 6
        NumericUpDown_goeampere.Value = ConfigDaten(1).GOE_Ampere
        ' Only 1 selects single phase; any other stored value shows three phases and will be
        ' written back as 3.
        If ConfigDaten(1).GOE_Phases = 1 Then RadioButton_goe1ph.Checked = True Else RadioButton_goe3ph.Checked = True
        If ConfigDaten(1).GOE_FRC = 0 Then CheckBox_goefrc.Checked = False Else CheckBox_goefrc.Checked = True
        If ConfigDaten(1).GOEVAR = 0 Then CheckBox_GOEVAR.Checked = False Else CheckBox_GOEVAR.Checked = True

        'Temprature surveillance:
        TextBox_IP1.Text = ConfigDaten(1).TemperatureIP1
        TextBox_IP2.Text = ConfigDaten(1).TemperatureIP2
        TextBox_IP3.Text = ConfigDaten(1).TemperatureIP3
        TextBox_IP4.Text = ConfigDaten(1).TemperatureIP4
        TextBox_IP5.Text = ConfigDaten(1).TemperatureIP5

        TextBox_Label1.Text = ConfigDaten(1).TemperatureLabel1
        TextBox_Label2.Text = ConfigDaten(1).TemperatureLabel2
        TextBox_Label3.Text = ConfigDaten(1).TemperatureLabel3
        TextBox_Label4.Text = ConfigDaten(1).TemperatureLabel4
        TextBox_Label5.Text = ConfigDaten(1).TemperatureLabel5

    End Sub

    ''' <summary>
    ''' Reverse of ZeigeDatenInForm: reads every control into ConfigDaten(1). All combo-box fields
    ''' are decoded by substring tests, so their texts must start with the digit and a space.
    ''' </summary>
    Public Sub LadeDatenVonForm()
        ' General
        ConfigDaten(1).wifi_ssid = TextBox_SSID.Text
        ConfigDaten(1).wifi_password = TextBox_WifiPassword.Text
        ConfigDaten(1).Title = TextBox_Title.Text

        ' Anything not containing "english", including an empty box, stores 1.
        If ComboBox_Sprache.Text.Contains("english") Then ConfigDaten(1).Language = 0 Else ConfigDaten(1).Language = 1

        ConfigDaten(1).LCDBrightness = TrackBar_Brightness.Value

        If CheckBox_Disablebeep.Checked = True Then ConfigDaten(1).DisableBeep = 1 Else ConfigDaten(1).DisableBeep = 0

        If CheckBox_DisableLED.Checked = True Then ConfigDaten(1).DISABLELED = 1 Else ConfigDaten(1).DISABLELED = 0

        If CheckBox_IsServer.Checked = True Then ConfigDaten(1).Webserver = 1 Else ConfigDaten(1).Webserver = 0

        ' Huawei

        ConfigDaten(1).Huawei_IP1 = TextBox_IPPart1.Text
        ConfigDaten(1).Huawei_IP2 = TextBox_IPPart2.Text
        ConfigDaten(1).Huawei_IP3 = TextBox_IPPart3.Text
        ConfigDaten(1).Huawei_IP4 = TextBox_IPPart4.Text

        If CheckBox_Luna.Checked = True Then ConfigDaten(1).BatteryInstalled = 1 Else ConfigDaten(1).BatteryInstalled = 0
        If CheckBox_DTSU666H.Checked = True Then ConfigDaten(1).SmartMeterInstalled = 1 Else ConfigDaten(1).SmartMeterInstalled = 0

        ' Fronius
        ConfigDaten(1).Fronius_IP = TextBox_FroniusIP.Text
        ConfigDaten(1).Fronius2_IP = TextBox_Fronius2IP.Text
        ConfigDaten(1).Fronius3_IP = TextBox_Fronius3IP.Text


        ConfigDaten(1).Huawei_ID1 = NumericUpDown_InverterID1.Value
        ConfigDaten(1).Huawei_ID2 = NumericUpDown_InverterID2.Value

        ConfigDaten(1).BalconyIP = TextBox_IP_Balkon.Text
        ConfigDaten(1).BalconyLabel = TextBox_BalconyLabel.Text
        ConfigDaten(1).Balcony2IP = TextBox_IP_Balkon2.Text

        ' Tests run in order and later matches overwrite earlier ones. If the text contains no "0
        ' ", "1 " or "2 ", the field keeps its previous value.
        If ComboBox_BalkonyType.Text.Contains("0 ") Then ConfigDaten(1).BalconyType = 0
        If ComboBox_BalkonyType.Text.Contains("1 ") Then ConfigDaten(1).BalconyType = 1
        If ComboBox_BalkonyType.Text.Contains("2 ") Then ConfigDaten(1).BalconyType = 2
        If ComboBox_BalkonyType2.Text.Contains("0 ") Then ConfigDaten(1).Balcony2Type = 0
        If ComboBox_BalkonyType2.Text.Contains("1 ") Then ConfigDaten(1).Balcony2Type = 1
        If ComboBox_BalkonyType2.Text.Contains("2 ") Then ConfigDaten(1).Balcony2Type = 2

        ' Client
        ConfigDaten(1).ClientIP = TextBox_ServerIP.Text
        If ComboBox_ServerType.Text.Contains("0 ") Then ConfigDaten(1).ClientType = 0
        If ComboBox_ServerType.Text.Contains("1 ") Then ConfigDaten(1).ClientType = 1
        If ComboBox_ServerType.Text.Contains("2 ") Then ConfigDaten(1).ClientType = 2

        'GARBENIXApp
        ConfigDaten(1).GARBENIXAppLogin = TextBox_Applogin.Text
        ConfigDaten(1).GARBENIXAppPassword = TextBox_AppPassword.Text

        ' Surplus
        ConfigDaten(1).SP_SwitchIP = TextBox_SureplusIP.Text
        If ComboBox_SureplusType.Text.Contains("0 ") Then ConfigDaten(1).SP_Type = 0
        If ComboBox_SureplusType.Text.Contains("1 ") Then ConfigDaten(1).SP_Type = 1
        If ComboBox_SureplusType.Text.Contains("2 ") Then ConfigDaten(1).SP_Type = 2

        If ComboBox_SurePlusWorkingMode.Text.Contains("0 ") Then ConfigDaten(1).SP_Mode = 0
        If ComboBox_SurePlusWorkingMode.Text.Contains("1 ") Then ConfigDaten(1).SP_Mode = 1
        If ComboBox_SurePlusWorkingMode.Text.Contains("2 ") Then ConfigDaten(1).SP_Mode = 2
        If ComboBox_SurePlusWorkingMode.Text.Contains("3 ") Then ConfigDaten(1).SP_Mode = 3


        ' NumericUpDown.Value is Decimal and is converted on assignment to the record fields.
        ConfigDaten(1).SP_ON = NumericUpDown_SurplusFrom.Value
        ConfigDaten(1).SP_Off = NumericUpDown_SurplusTo.Value

        'goe charger
        ConfigDaten(1).GOE_Ampere = NumericUpDown_goeampere.Value
        ' Unchecked single phase stores 3, matching the two radio buttons ZeigeDatenInForm sets.
        If RadioButton_goe1ph.Checked Then ConfigDaten(1).GOE_Phases = 1 Else ConfigDaten(1).GOE_Phases = 3
        If CheckBox_goefrc.Checked Then ConfigDaten(1).GOE_FRC = 1 Else ConfigDaten(1).GOE_FRC = 0
        If CheckBox_GOEVAR.Checked Then ConfigDaten(1).GOEVAR = 1 Else ConfigDaten(1).GOEVAR = 0
        ConfigDaten(1).TemperatureIP1 = TextBox_IP1.Text
        ConfigDaten(1).TemperatureIP2 = TextBox_IP2.Text
        ConfigDaten(1).TemperatureIP3 = TextBox_IP3.Text
        ConfigDaten(1).TemperatureIP4 = TextBox_IP4.Text
        ConfigDaten(1).TemperatureIP5 = TextBox_IP5.Text

        ConfigDaten(1).TemperatureLabel1 = TextBox_Label1.Text
        ConfigDaten(1).TemperatureLabel2 = TextBox_Label2.Text
        ConfigDaten(1).TemperatureLabel3 = TextBox_Label3.Text
        ConfigDaten(1).TemperatureLabel4 = TextBox_Label4.Text
        ConfigDaten(1).TemperatureLabel5 = TextBox_Label5.Text

    End Sub

    ''' <summary>
    ''' The record and the temporary copy are saved before the dialog opens, so cancelling still
    ''' keeps the form's values. ErstelleConfig then repeats both calls, regenerates RichTextBox1,
    ''' and that text is written as plain text to the chosen path; the preview is hidden afterwards.
    ''' </summary>
    Private Sub Button_Save_Click(sender As Object, e As EventArgs) Handles Button_Save.Click
        LadeDatenVonForm()
        SchreibeTempConfig()
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ErstelleConfig()
        RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.PlainText)
        RichTextBox1.Visible = False
        Button_ClosePreview.Visible = False
    End Sub

    ''' <summary>
    ''' Preview goes through the same ErstelleConfig, so it also stores the current form values via
    ''' LadeDatenVonForm and SchreibeTempConfig.
    ''' </summary>
    Private Sub Button_Preview_Click(sender As Object, e As EventArgs) Handles Button_Preview.Click
        ErstelleConfig()

    End Sub

    ''' <summary>
    ''' Chooses the output: a non-empty client server IP always wins; otherwise the Huawei generator
    ''' runs when Button_MenueHuawei is LightSkyBlue, else the Fronius one. The result lands in the
    ''' shared ConfigContent and is shown in RichTextBox1.
    ''' </summary>
    Public Sub ErstelleConfig()
        LadeDatenVonForm()
        SchreibeTempConfig()
        If TextBox_ServerIP.Text <> "" Then
            ConfigContent = ErstelleClientConfig()
        Else
            If Button_MenueHuawei.BackColor = Color.LightSkyBlue Then
                ' The warning does not stop generation; the config is still built with the empty
                ' address parts.
                If ConfigDaten(1).Huawei_IP1 = "" Or ConfigDaten(1).Huawei_IP2 = "" Or ConfigDaten(1).Huawei_IP3 = "" Or ConfigDaten(1).Huawei_IP4 = "" Then MsgBox("Huawei Dongle IP-address missing!")
                ConfigContent = ErstelleHuaweiConfig()
            Else
                If ConfigDaten(1).Fronius_IP = "" Then MsgBox("Fronius API IP-address missing!")
                ConfigContent = ErstelleFroniusConfig()
            End If

        End If
        ' The preview box is sized over the form and raised with its close button so both sit
        ' above every panel.
        RichTextBox1.Text = ConfigContent
        RichTextBox1.BringToFront()
        RichTextBox1.Width = 987
        RichTextBox1.Height = 504
        RichTextBox1.Visible = True
        Button_ClosePreview.Visible = True
        Button_ClosePreview.BringToFront()
    End Sub

    ''' <summary>
    ''' Closing stores the current form values the same way Save does, without asking for a file.
    ''' </summary>
    Private Sub FRM_Hauptform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        LadeDatenVonForm()
        SchreibeTempConfig()

    End Sub

    Private Sub TrackBar_Brightness_Scroll(sender As Object, e As EventArgs) Handles TrackBar_Brightness.Scroll


    End Sub

    ''' <summary>
    ''' Keeps the caption in step while the user drags the track bar.
    ''' </summary>
    Private Sub TrackBar_Brightness_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar_Brightness.ValueChanged
        Label_LCDBrightness.Text = "LCD" + vbNewLine + "Brightness" + vbNewLine + TrackBar_Brightness.Value.ToString
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_IPPart4.TextChanged

    End Sub

    ''' <summary>
    ''' Click fires on user interaction, and setting Checked in code does not raise Click, so the
    ''' mirrored checkbox does not bounce back into this handler.
    ''' </summary>
    Private Sub CheckBox_Luna_Click(sender As Object, e As EventArgs) Handles CheckBox_Luna.Click
        CheckBox_FroniusBattery.Checked = CheckBox_Luna.Checked
    End Sub

    Private Sub CheckBox_FroniusBattery_Click(sender As Object, e As EventArgs) Handles CheckBox_FroniusBattery.Click
        CheckBox_Luna.Checked = CheckBox_FroniusBattery.Checked
    End Sub

    Private Sub CheckBox_DTSU666H_Click(sender As Object, e As EventArgs) Handles CheckBox_DTSU666H.Click
        CheckBox_FroniusSmarmeter.Checked = CheckBox_DTSU666H.Checked
    End Sub

    Private Sub CheckBox_FroniusSmarmeter_Click(sender As Object, e As EventArgs) Handles CheckBox_FroniusSmarmeter.Click
        CheckBox_DTSU666H.Checked = CheckBox_FroniusSmarmeter.Checked
    End Sub

    Private Sub PictureBox_ShowWifiPassword_Click(sender As Object, e As EventArgs) Handles PictureBox_ShowWifiPassword.Click
        ' Toggles between masked and plain text; ChrW(0) as PasswordChar shows the characters
        ' unmasked.
        If TextBox_WifiPassword.PasswordChar = "*"c Then TextBox_WifiPassword.PasswordChar = ChrW(0) Else TextBox_WifiPassword.PasswordChar = "*"c
    End Sub

    Private Sub PictureBox_AppLogin_Click(sender As Object, e As EventArgs) Handles PictureBox_AppLogin.Click
        If TextBox_AppPassword.PasswordChar = "*"c Then TextBox_AppPassword.PasswordChar = ChrW(0) Else TextBox_AppPassword.PasswordChar = "*"c
    End Sub

    ''' <summary>
    ''' The four IP parts are joined with dots as typed. My.Computer.Network.Ping throws on a
    ''' malformed address or when no network is available, which is reported by the Catch.
    ''' </summary>
    Private Sub Button_TestHuawei_Click(sender As Object, e As EventArgs) Handles Button_TestHuawei.Click
        Try
            If My.Computer.Network.Ping(TextBox_IPPart1.Text + "." + TextBox_IPPart2.Text + "." + TextBox_IPPart3.Text + "." + TextBox_IPPart4.Text) Then
                MsgBox("Dongle (IP) pinged successfully!")
            Else
                MsgBox("Ping request timed out - Huawei Dongle not found!")
            End If
        Catch
            MsgBox("IP-address wrong format or no network found!")
        End Try
    End Sub

    Private Sub Button_TestFronius_Click(sender As Object, e As EventArgs) Handles Button_TestFronius.Click
        ' An empty address returns silently without any message.
        If TextBox_FroniusIP.Text = "" Then Exit Sub
        Try
            If My.Computer.Network.Ping(TextBox_FroniusIP.Text) Then
                MsgBox("Fronius inverter (IP) pinged successfully!")
            Else
                MsgBox("Ping request timed out - Fronius Inverter not found!")
            End If
        Catch
            MsgBox("IP-address wrong format or no network found!")
        End Try
    End Sub

End Class
