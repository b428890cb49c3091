Partial Class FRM_Hauptform
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Hauptform))
        Me.Label_PlantCredentials = New System.Windows.Forms.Label()
        Me.TextBox_WifiPassword = New System.Windows.Forms.TextBox()
        Me.Label_Password = New System.Windows.Forms.Label()
        Me.TextBox_SSID = New System.Windows.Forms.TextBox()
        Me.Label_Username = New System.Windows.Forms.Label()
        Me.Panel_Huawei = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox_Marke = New System.Windows.Forms.PictureBox()
        Me.NumericUpDown_InverterID2 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown_InverterID1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_DTSU666H = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Luna = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button_TestHuawei = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_IPPart4 = New System.Windows.Forms.TextBox()
        Me.TextBox_IPPart3 = New System.Windows.Forms.TextBox()
        Me.TextBox_IPPart2 = New System.Windows.Forms.TextBox()
        Me.TextBox_IPPart1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_Fronius = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox_Fronius3IP = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox_Fronius2IP = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.CheckBox_FroniusSmarmeter = New System.Windows.Forms.CheckBox()
        Me.CheckBox_FroniusBattery = New System.Windows.Forms.CheckBox()
        Me.TextBox_FroniusIP = New System.Windows.Forms.TextBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Button_TestFronius = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Panel_Balcony = New System.Windows.Forms.Panel()
        Me.ComboBox_BalkonyType2 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label_Balcon2type = New System.Windows.Forms.Label()
        Me.ComboBox_BalkonyType = New System.Windows.Forms.ComboBox()
        Me.Button_TestBalcony = New System.Windows.Forms.Button()
        Me.TextBox_IP_Balkon2 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label_Balcon2IP = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox_BalconyLabel = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox_IP_Balkon = New System.Windows.Forms.TextBox()
        Me.Label_Balkon = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox_Sprache = New System.Windows.Forms.ComboBox()
        Me.Label_language = New System.Windows.Forms.Label()
        Me.TextBox_Title = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox_DisableLED = New System.Windows.Forms.CheckBox()
        Me.CheckBox_IsServer = New System.Windows.Forms.CheckBox()
        Me.Label_LCDBrightness = New System.Windows.Forms.Label()
        Me.TrackBar_Brightness = New System.Windows.Forms.TrackBar()
        Me.CheckBox_Disablebeep = New System.Windows.Forms.CheckBox()
        Me.PictureBox_ShowWifiPassword = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_PLUS = New System.Windows.Forms.Panel()
        Me.CheckBox_GOEVAR = New System.Windows.Forms.CheckBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_LadeLeistung = New System.Windows.Forms.Label()
        Me.CheckBox_goefrc = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown_goeampere = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.RadioButton_goe1ph = New System.Windows.Forms.RadioButton()
        Me.RadioButton_goe3ph = New System.Windows.Forms.RadioButton()
        Me.Button_SP_Test = New System.Windows.Forms.Button()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.LabelProz2 = New System.Windows.Forms.Label()
        Me.labelProz1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NumericUpDown_SurplusTo = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_SurplusFrom = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_SurePlusWorkingMode = New System.Windows.Forms.ComboBox()
        Me.ComboBox_SureplusType = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox_SureplusIP = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel_Temperatures = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox_Label5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Label4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Label3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Label2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Label1 = New System.Windows.Forms.TextBox()
        Me.Label_Label = New System.Windows.Forms.Label()
        Me.Label_Status5 = New System.Windows.Forms.Label()
        Me.Label_Status4 = New System.Windows.Forms.Label()
        Me.Label_Status3 = New System.Windows.Forms.Label()
        Me.Label_Status2 = New System.Windows.Forms.Label()
        Me.TextBox_IP5 = New System.Windows.Forms.TextBox()
        Me.TextBox_IP4 = New System.Windows.Forms.TextBox()
        Me.TextBox_IP3 = New System.Windows.Forms.TextBox()
        Me.TextBox_IP2 = New System.Windows.Forms.TextBox()
        Me.TextBox_IP1 = New System.Windows.Forms.TextBox()
        Me.Label_Status1 = New System.Windows.Forms.Label()
        Me.Label_IPAddress = New System.Windows.Forms.Label()
        Me.Button_TestTemperatur = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel_GARBENIXApp = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PictureBox_AppLogin = New System.Windows.Forms.PictureBox()
        Me.TextBox_AppPassword = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox_Applogin = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel_Clientsettings = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox_ServerType = New System.Windows.Forms.ComboBox()
        Me.Button_TestClient = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox_ServerIP = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button_Transfer = New System.Windows.Forms.Button()
        Me.Button_ClosePreview = New System.Windows.Forms.Button()
        Me.Button_GARBENIXApp = New System.Windows.Forms.Button()
        Me.Button_Client = New System.Windows.Forms.Button()
        Me.Button_Temperatures = New System.Windows.Forms.Button()
        Me.Button_Surplus = New System.Windows.Forms.Button()
        Me.Button_MenueBalkony = New System.Windows.Forms.Button()
        Me.Button_MenueFronius = New System.Windows.Forms.Button()
        Me.Button_Preview = New System.Windows.Forms.Button()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_MenueHuawei = New System.Windows.Forms.Button()
        Me.Panel_Huawei.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox_Marke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_InverterID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_InverterID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Fronius.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Balcony.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_ShowWifiPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_PLUS.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown_goeampere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SurplusTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SurplusFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Temperatures.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_GARBENIXApp.SuspendLayout()
        CType(Me.PictureBox_AppLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Clientsettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_PlantCredentials
        '
        Me.Label_PlantCredentials.AutoSize = True
        Me.Label_PlantCredentials.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PlantCredentials.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_PlantCredentials.Location = New System.Drawing.Point(3, 4)
        Me.Label_PlantCredentials.Name = "Label_PlantCredentials"
        Me.Label_PlantCredentials.Size = New System.Drawing.Size(183, 28)
        Me.Label_PlantCredentials.TabIndex = 780
        Me.Label_PlantCredentials.Text = "General settings"
        '
        'TextBox_WifiPassword
        '
        Me.TextBox_WifiPassword.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_WifiPassword.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_WifiPassword.Location = New System.Drawing.Point(111, 75)
        Me.TextBox_WifiPassword.Name = "TextBox_WifiPassword"
        Me.TextBox_WifiPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_WifiPassword.Size = New System.Drawing.Size(152, 24)
        Me.TextBox_WifiPassword.TabIndex = 778
        '
        'Label_Password
        '
        Me.Label_Password.AutoSize = True
        Me.Label_Password.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Password.ForeColor = System.Drawing.Color.Silver
        Me.Label_Password.Location = New System.Drawing.Point(4, 78)
        Me.Label_Password.Name = "Label_Password"
        Me.Label_Password.Size = New System.Drawing.Size(100, 19)
        Me.Label_Password.TabIndex = 779
        Me.Label_Password.Text = "WiFi Password:"
        '
        'TextBox_SSID
        '
        Me.TextBox_SSID.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_SSID.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_SSID.Location = New System.Drawing.Point(111, 47)
        Me.TextBox_SSID.Name = "TextBox_SSID"
        Me.TextBox_SSID.Size = New System.Drawing.Size(152, 24)
        Me.TextBox_SSID.TabIndex = 776
        '
        'Label_Username
        '
        Me.Label_Username.AutoSize = True
        Me.Label_Username.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Username.ForeColor = System.Drawing.Color.Silver
        Me.Label_Username.Location = New System.Drawing.Point(4, 50)
        Me.Label_Username.Name = "Label_Username"
        Me.Label_Username.Size = New System.Drawing.Size(72, 19)
        Me.Label_Username.TabIndex = 777
        Me.Label_Username.Text = "WiFi SSID:"
        '
        'Panel_Huawei
        '
        Me.Panel_Huawei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Huawei.Controls.Add(Me.Panel3)
        Me.Panel_Huawei.Controls.Add(Me.NumericUpDown_InverterID2)
        Me.Panel_Huawei.Controls.Add(Me.PictureBox4)
        Me.Panel_Huawei.Controls.Add(Me.Label12)
        Me.Panel_Huawei.Controls.Add(Me.NumericUpDown_InverterID1)
        Me.Panel_Huawei.Controls.Add(Me.CheckBox_DTSU666H)
        Me.Panel_Huawei.Controls.Add(Me.CheckBox_Luna)
        Me.Panel_Huawei.Controls.Add(Me.PictureBox3)
        Me.Panel_Huawei.Controls.Add(Me.Label11)
        Me.Panel_Huawei.Controls.Add(Me.PictureBox2)
        Me.Panel_Huawei.Controls.Add(Me.Button_TestHuawei)
        Me.Panel_Huawei.Controls.Add(Me.Label10)
        Me.Panel_Huawei.Controls.Add(Me.Label9)
        Me.Panel_Huawei.Controls.Add(Me.Label8)
        Me.Panel_Huawei.Controls.Add(Me.TextBox_IPPart4)
        Me.Panel_Huawei.Controls.Add(Me.TextBox_IPPart3)
        Me.Panel_Huawei.Controls.Add(Me.TextBox_IPPart2)
        Me.Panel_Huawei.Controls.Add(Me.TextBox_IPPart1)
        Me.Panel_Huawei.Controls.Add(Me.Label7)
        Me.Panel_Huawei.Controls.Add(Me.Label1)
        Me.Panel_Huawei.Location = New System.Drawing.Point(12, 214)
        Me.Panel_Huawei.Name = "Panel_Huawei"
        Me.Panel_Huawei.Size = New System.Drawing.Size(515, 277)
        Me.Panel_Huawei.TabIndex = 781
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.PictureBox_Marke)
        Me.Panel3.Location = New System.Drawing.Point(325, 200)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(171, 50)
        Me.Panel3.TabIndex = 808
        '
        'PictureBox_Marke
        '
        Me.PictureBox_Marke.BackColor = System.Drawing.Color.White
        Me.PictureBox_Marke.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox_Marke.Image = My.Resources.Resources.huawei_1024x224
        Me.PictureBox_Marke.Location = New System.Drawing.Point(11, 7)
        Me.PictureBox_Marke.Name = "PictureBox_Marke"
        Me.PictureBox_Marke.Size = New System.Drawing.Size(149, 35)
        Me.PictureBox_Marke.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Marke.TabIndex = 807
        Me.PictureBox_Marke.TabStop = False
        '
        'NumericUpDown_InverterID2
        '
        Me.NumericUpDown_InverterID2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.NumericUpDown_InverterID2.Location = New System.Drawing.Point(262, 197)
        Me.NumericUpDown_InverterID2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_InverterID2.Name = "NumericUpDown_InverterID2"
        Me.NumericUpDown_InverterID2.Size = New System.Drawing.Size(51, 24)
        Me.NumericUpDown_InverterID2.TabIndex = 805
        '
        'PictureBox4
        '
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = My.Resources.Resources.icon_wechselrichter
        Me.PictureBox4.Location = New System.Drawing.Point(8, 197)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 802
        Me.PictureBox4.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(85, 197)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(225, 57)
        Me.Label12.TabIndex = 801
        Me.Label12.Text = "Huawei SUN2000 second" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "inverter Modbus ID:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(0 = no cascaded inverter installed)"
        '
        'NumericUpDown_InverterID1
        '
        Me.NumericUpDown_InverterID1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.NumericUpDown_InverterID1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.NumericUpDown_InverterID1.Location = New System.Drawing.Point(262, 124)
        Me.NumericUpDown_InverterID1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_InverterID1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_InverterID1.Name = "NumericUpDown_InverterID1"
        Me.NumericUpDown_InverterID1.Size = New System.Drawing.Size(51, 24)
        Me.NumericUpDown_InverterID1.TabIndex = 800
        Me.NumericUpDown_InverterID1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox_DTSU666H
        '
        Me.CheckBox_DTSU666H.AutoSize = True
        Me.CheckBox_DTSU666H.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_DTSU666H.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_DTSU666H.Location = New System.Drawing.Point(325, 149)
        Me.CheckBox_DTSU666H.Name = "CheckBox_DTSU666H"
        Me.CheckBox_DTSU666H.Size = New System.Drawing.Size(151, 23)
        Me.CheckBox_DTSU666H.TabIndex = 799
        Me.CheckBox_DTSU666H.Text = "DTSU666H installed"
        Me.CheckBox_DTSU666H.UseVisualStyleBackColor = True
        '
        'CheckBox_Luna
        '
        Me.CheckBox_Luna.AutoSize = True
        Me.CheckBox_Luna.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Luna.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_Luna.Location = New System.Drawing.Point(325, 123)
        Me.CheckBox_Luna.Name = "CheckBox_Luna"
        Me.CheckBox_Luna.Size = New System.Drawing.Size(151, 23)
        Me.CheckBox_Luna.TabIndex = 798
        Me.CheckBox_Luna.Text = "LUNA2000 installed"
        Me.CheckBox_Luna.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = My.Resources.Resources.icon_wechselrichter
        Me.PictureBox3.Location = New System.Drawing.Point(8, 124)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 793
        Me.PictureBox3.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(85, 124)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(166, 38)
        Me.Label11.TabIndex = 792
        Me.Label11.Text = "Huawei SUN2000 Master" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "inverter Modbus ID"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = My.Resources.Resources.icon_wlandongle
        Me.PictureBox2.Location = New System.Drawing.Point(8, 52)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 791
        Me.PictureBox2.TabStop = False
        '
        'Button_TestHuawei
        '
        Me.Button_TestHuawei.BackColor = System.Drawing.Color.White
        Me.Button_TestHuawei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_TestHuawei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TestHuawei.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TestHuawei.ForeColor = System.Drawing.Color.Black
        Me.Button_TestHuawei.Image = My.Resources.Resources.sendenempfangen
        Me.Button_TestHuawei.Location = New System.Drawing.Point(262, 79)
        Me.Button_TestHuawei.Name = "Button_TestHuawei"
        Me.Button_TestHuawei.Size = New System.Drawing.Size(234, 30)
        Me.Button_TestHuawei.TabIndex = 790
        Me.Button_TestHuawei.Text = " network ping test"
        Me.Button_TestHuawei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_TestHuawei.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_TestHuawei.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(435, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 19)
        Me.Label10.TabIndex = 789
        Me.Label10.Text = "."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(373, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 19)
        Me.Label9.TabIndex = 788
        Me.Label9.Text = "."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(310, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 19)
        Me.Label8.TabIndex = 787
        Me.Label8.Text = "."
        '
        'TextBox_IPPart4
        '
        Me.TextBox_IPPart4.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_IPPart4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IPPart4.Location = New System.Drawing.Point(451, 49)
        Me.TextBox_IPPart4.MaxLength = 3
        Me.TextBox_IPPart4.Name = "TextBox_IPPart4"
        Me.TextBox_IPPart4.Size = New System.Drawing.Size(45, 24)
        Me.TextBox_IPPart4.TabIndex = 786
        Me.TextBox_IPPart4.Text = "188"
        Me.TextBox_IPPart4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_IPPart3
        '
        Me.TextBox_IPPart3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_IPPart3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IPPart3.Location = New System.Drawing.Point(388, 49)
        Me.TextBox_IPPart3.MaxLength = 3
        Me.TextBox_IPPart3.Name = "TextBox_IPPart3"
        Me.TextBox_IPPart3.Size = New System.Drawing.Size(45, 24)
        Me.TextBox_IPPart3.TabIndex = 785
        Me.TextBox_IPPart3.Text = "0"
        Me.TextBox_IPPart3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_IPPart2
        '
        Me.TextBox_IPPart2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_IPPart2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IPPart2.Location = New System.Drawing.Point(325, 49)
        Me.TextBox_IPPart2.MaxLength = 3
        Me.TextBox_IPPart2.Name = "TextBox_IPPart2"
        Me.TextBox_IPPart2.Size = New System.Drawing.Size(45, 24)
        Me.TextBox_IPPart2.TabIndex = 784
        Me.TextBox_IPPart2.Text = "168"
        Me.TextBox_IPPart2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_IPPart1
        '
        Me.TextBox_IPPart1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_IPPart1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IPPart1.Location = New System.Drawing.Point(262, 49)
        Me.TextBox_IPPart1.MaxLength = 3
        Me.TextBox_IPPart1.Name = "TextBox_IPPart1"
        Me.TextBox_IPPart1.Size = New System.Drawing.Size(45, 24)
        Me.TextBox_IPPart1.TabIndex = 782
        Me.TextBox_IPPart1.Text = "192"
        Me.TextBox_IPPart1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(85, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 38)
        Me.Label7.TabIndex = 783
        Me.Label7.Text = "Huawei SDongleA-05 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "IP-address:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 28)
        Me.Label1.TabIndex = 781
        Me.Label1.Text = "GARBENIX.mini Huawei"
        '
        'Panel_Fronius
        '
        Me.Panel_Fronius.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Fronius.Controls.Add(Me.Label40)
        Me.Panel_Fronius.Controls.Add(Me.TextBox_Fronius3IP)
        Me.Panel_Fronius.Controls.Add(Me.Label39)
        Me.Panel_Fronius.Controls.Add(Me.TextBox_Fronius2IP)
        Me.Panel_Fronius.Controls.Add(Me.Label38)
        Me.Panel_Fronius.Controls.Add(Me.CheckBox_FroniusSmarmeter)
        Me.Panel_Fronius.Controls.Add(Me.CheckBox_FroniusBattery)
        Me.Panel_Fronius.Controls.Add(Me.TextBox_FroniusIP)
        Me.Panel_Fronius.Controls.Add(Me.PictureBox5)
        Me.Panel_Fronius.Controls.Add(Me.Button_TestFronius)
        Me.Panel_Fronius.Controls.Add(Me.Label17)
        Me.Panel_Fronius.Controls.Add(Me.Label2)
        Me.Panel_Fronius.Controls.Add(Me.PictureBox9)
        Me.Panel_Fronius.Location = New System.Drawing.Point(1043, 43)
        Me.Panel_Fronius.Name = "Panel_Fronius"
        Me.Panel_Fronius.Size = New System.Drawing.Size(515, 277)
        Me.Panel_Fronius.TabIndex = 782
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!)
        Me.Label40.ForeColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(21, 242)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(157, 16)
        Me.Label40.TabIndex = 835
        Me.Label40.Text = "* available in Vx.20 or higher"
        Me.Label40.Visible = False
        '
        'TextBox_Fronius3IP
        '
        Me.TextBox_Fronius3IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Fronius3IP.Location = New System.Drawing.Point(262, 174)
        Me.TextBox_Fronius3IP.MaxLength = 16
        Me.TextBox_Fronius3IP.Name = "TextBox_Fronius3IP"
        Me.TextBox_Fronius3IP.Size = New System.Drawing.Size(234, 24)
        Me.TextBox_Fronius3IP.TabIndex = 833
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(13, 177)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(208, 19)
        Me.Label39.TabIndex = 834
        Me.Label39.Text = "3rd Fronius inverter IP-address*:"
        '
        'TextBox_Fronius2IP
        '
        Me.TextBox_Fronius2IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Fronius2IP.Location = New System.Drawing.Point(262, 144)
        Me.TextBox_Fronius2IP.MaxLength = 16
        Me.TextBox_Fronius2IP.Name = "TextBox_Fronius2IP"
        Me.TextBox_Fronius2IP.Size = New System.Drawing.Size(234, 24)
        Me.TextBox_Fronius2IP.TabIndex = 831
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(13, 147)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(211, 19)
        Me.Label38.TabIndex = 832
        Me.Label38.Text = "2nd Fronius inverter IP-address*:"
        '
        'CheckBox_FroniusSmarmeter
        '
        Me.CheckBox_FroniusSmarmeter.AutoSize = True
        Me.CheckBox_FroniusSmarmeter.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_FroniusSmarmeter.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_FroniusSmarmeter.Location = New System.Drawing.Point(395, 115)
        Me.CheckBox_FroniusSmarmeter.Name = "CheckBox_FroniusSmarmeter"
        Me.CheckBox_FroniusSmarmeter.Size = New System.Drawing.Size(101, 23)
        Me.CheckBox_FroniusSmarmeter.TabIndex = 804
        Me.CheckBox_FroniusSmarmeter.Text = "Smartmeter"
        Me.CheckBox_FroniusSmarmeter.UseVisualStyleBackColor = True
        '
        'CheckBox_FroniusBattery
        '
        Me.CheckBox_FroniusBattery.AutoSize = True
        Me.CheckBox_FroniusBattery.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_FroniusBattery.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_FroniusBattery.Location = New System.Drawing.Point(262, 115)
        Me.CheckBox_FroniusBattery.Name = "CheckBox_FroniusBattery"
        Me.CheckBox_FroniusBattery.Size = New System.Drawing.Size(72, 23)
        Me.CheckBox_FroniusBattery.TabIndex = 803
        Me.CheckBox_FroniusBattery.Text = "Battery"
        Me.CheckBox_FroniusBattery.UseVisualStyleBackColor = True
        '
        'TextBox_FroniusIP
        '
        Me.TextBox_FroniusIP.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TextBox_FroniusIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_FroniusIP.Location = New System.Drawing.Point(262, 49)
        Me.TextBox_FroniusIP.MaxLength = 16
        Me.TextBox_FroniusIP.Name = "TextBox_FroniusIP"
        Me.TextBox_FroniusIP.Size = New System.Drawing.Size(234, 24)
        Me.TextBox_FroniusIP.TabIndex = 802
        Me.TextBox_FroniusIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox5
        '
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox5.Image = My.Resources.Resources.fronius
        Me.PictureBox5.Location = New System.Drawing.Point(8, 52)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(62, 60)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 801
        Me.PictureBox5.TabStop = False
        '
        'Button_TestFronius
        '
        Me.Button_TestFronius.BackColor = System.Drawing.Color.White
        Me.Button_TestFronius.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_TestFronius.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TestFronius.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TestFronius.ForeColor = System.Drawing.Color.Black
        Me.Button_TestFronius.Image = My.Resources.Resources.fragezeichen_inverted
        Me.Button_TestFronius.Location = New System.Drawing.Point(262, 79)
        Me.Button_TestFronius.Name = "Button_TestFronius"
        Me.Button_TestFronius.Size = New System.Drawing.Size(234, 30)
        Me.Button_TestFronius.TabIndex = 800
        Me.Button_TestFronius.Text = " network ping test"
        Me.Button_TestFronius.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_TestFronius.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_TestFronius.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(85, 52)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(146, 57)
        Me.Label17.TabIndex = 793
        Me.Label17.Text = "Fronius GeN24" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "IP-address:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the master inverter:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 28)
        Me.Label2.TabIndex = 781
        Me.Label2.Text = "GARBENIX.mini Fronius"
        '
        'PictureBox9
        '
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox9.Image = My.Resources.Resources.Fronius_Logo
        Me.PictureBox9.Location = New System.Drawing.Point(276, 211)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(234, 58)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 808
        Me.PictureBox9.TabStop = False
        '
        'Panel_Balcony
        '
        Me.Panel_Balcony.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Balcony.Controls.Add(Me.ComboBox_BalkonyType2)
        Me.Panel_Balcony.Controls.Add(Me.Label31)
        Me.Panel_Balcony.Controls.Add(Me.Label_Balcon2type)
        Me.Panel_Balcony.Controls.Add(Me.ComboBox_BalkonyType)
        Me.Panel_Balcony.Controls.Add(Me.Button_TestBalcony)
        Me.Panel_Balcony.Controls.Add(Me.TextBox_IP_Balkon2)
        Me.Panel_Balcony.Controls.Add(Me.Label32)
        Me.Panel_Balcony.Controls.Add(Me.Label_Balcon2IP)
        Me.Panel_Balcony.Controls.Add(Me.Label23)
        Me.Panel_Balcony.Controls.Add(Me.TextBox_BalconyLabel)
        Me.Panel_Balcony.Controls.Add(Me.Label21)
        Me.Panel_Balcony.Controls.Add(Me.TextBox_IP_Balkon)
        Me.Panel_Balcony.Controls.Add(Me.Label_Balkon)
        Me.Panel_Balcony.Controls.Add(Me.Label3)
        Me.Panel_Balcony.Location = New System.Drawing.Point(533, 214)
        Me.Panel_Balcony.Name = "Panel_Balcony"
        Me.Panel_Balcony.Size = New System.Drawing.Size(463, 277)
        Me.Panel_Balcony.TabIndex = 788
        '
        'ComboBox_BalkonyType2
        '
        Me.ComboBox_BalkonyType2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_BalkonyType2.FormattingEnabled = True
        Me.ComboBox_BalkonyType2.Items.AddRange(New Object() {"0 Shelly Pro 4 PM / Shelly Plus Plug S", "1 Shelly Plug S", "2 myStrom switch"})
        Me.ComboBox_BalkonyType2.Location = New System.Drawing.Point(172, 178)
        Me.ComboBox_BalkonyType2.Name = "ComboBox_BalkonyType2"
        Me.ComboBox_BalkonyType2.Size = New System.Drawing.Size(261, 27)
        Me.ComboBox_BalkonyType2.TabIndex = 832
        Me.ComboBox_BalkonyType2.Tag = ""
        Me.ComboBox_BalkonyType2.Text = "0 Shelly Pro 4 PM"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Silver
        Me.Label31.Location = New System.Drawing.Point(11, 221)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(431, 37)
        Me.Label31.TabIndex = 828
        Me.Label31.Text = "In addition to the main power plant, you can also query a balcony power plant via" &
    " Shelly or myStrom"
        '
        'Label_Balcon2type
        '
        Me.Label_Balcon2type.AutoSize = True
        Me.Label_Balcon2type.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Balcon2type.ForeColor = System.Drawing.Color.Silver
        Me.Label_Balcon2type.Location = New System.Drawing.Point(10, 182)
        Me.Label_Balcon2type.Name = "Label_Balcon2type"
        Me.Label_Balcon2type.Size = New System.Drawing.Size(118, 19)
        Me.Label_Balcon2type.TabIndex = 831
        Me.Label_Balcon2type.Text = "2nd Switch type*:"
        '
        'ComboBox_BalkonyType
        '
        Me.ComboBox_BalkonyType.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_BalkonyType.FormattingEnabled = True
        Me.ComboBox_BalkonyType.Items.AddRange(New Object() {"0 Shelly Pro 4 PM / Shelly Plus Plug S", "1 Shelly Plug S", "2 myStrom switch"})
        Me.ComboBox_BalkonyType.Location = New System.Drawing.Point(172, 81)
        Me.ComboBox_BalkonyType.Name = "ComboBox_BalkonyType"
        Me.ComboBox_BalkonyType.Size = New System.Drawing.Size(261, 27)
        Me.ComboBox_BalkonyType.TabIndex = 825
        Me.ComboBox_BalkonyType.Tag = ""
        Me.ComboBox_BalkonyType.Text = "0 Shelly Pro 4 PM"
        '
        'Button_TestBalcony
        '
        Me.Button_TestBalcony.BackColor = System.Drawing.Color.White
        Me.Button_TestBalcony.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_TestBalcony.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TestBalcony.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TestBalcony.ForeColor = System.Drawing.Color.Black
        Me.Button_TestBalcony.Image = My.Resources.Resources.sendenempfangen
        Me.Button_TestBalcony.Location = New System.Drawing.Point(332, 113)
        Me.Button_TestBalcony.Name = "Button_TestBalcony"
        Me.Button_TestBalcony.Size = New System.Drawing.Size(101, 30)
        Me.Button_TestBalcony.TabIndex = 824
        Me.Button_TestBalcony.Text = " test"
        Me.Button_TestBalcony.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_TestBalcony.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_TestBalcony.UseVisualStyleBackColor = False
        '
        'TextBox_IP_Balkon2
        '
        Me.TextBox_IP_Balkon2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP_Balkon2.Location = New System.Drawing.Point(172, 148)
        Me.TextBox_IP_Balkon2.MaxLength = 16
        Me.TextBox_IP_Balkon2.Name = "TextBox_IP_Balkon2"
        Me.TextBox_IP_Balkon2.Size = New System.Drawing.Size(261, 24)
        Me.TextBox_IP_Balkon2.TabIndex = 829
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label32.Location = New System.Drawing.Point(313, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 19)
        Me.Label32.TabIndex = 790
        Me.Label32.Text = "[optional]"
        '
        'Label_Balcon2IP
        '
        Me.Label_Balcon2IP.AutoSize = True
        Me.Label_Balcon2IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Balcon2IP.ForeColor = System.Drawing.Color.Silver
        Me.Label_Balcon2IP.Location = New System.Drawing.Point(10, 151)
        Me.Label_Balcon2IP.Name = "Label_Balcon2IP"
        Me.Label_Balcon2IP.Size = New System.Drawing.Size(156, 19)
        Me.Label_Balcon2IP.TabIndex = 830
        Me.Label_Balcon2IP.Text = "2nd Switch IP-address*:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(10, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 19)
        Me.Label23.TabIndex = 789
        Me.Label23.Text = "Switch type:"
        '
        'TextBox_BalconyLabel
        '
        Me.TextBox_BalconyLabel.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_BalconyLabel.Location = New System.Drawing.Point(172, 114)
        Me.TextBox_BalconyLabel.MaxLength = 12
        Me.TextBox_BalconyLabel.Name = "TextBox_BalconyLabel"
        Me.TextBox_BalconyLabel.Size = New System.Drawing.Size(103, 24)
        Me.TextBox_BalconyLabel.TabIndex = 787
        Me.TextBox_BalconyLabel.Text = "PV2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(10, 118)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(92, 19)
        Me.Label21.TabIndex = 788
        Me.Label21.Text = "Balcony label:"
        '
        'TextBox_IP_Balkon
        '
        Me.TextBox_IP_Balkon.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP_Balkon.Location = New System.Drawing.Point(172, 51)
        Me.TextBox_IP_Balkon.MaxLength = 16
        Me.TextBox_IP_Balkon.Name = "TextBox_IP_Balkon"
        Me.TextBox_IP_Balkon.Size = New System.Drawing.Size(261, 24)
        Me.TextBox_IP_Balkon.TabIndex = 782
        '
        'Label_Balkon
        '
        Me.Label_Balkon.AutoSize = True
        Me.Label_Balkon.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Balkon.ForeColor = System.Drawing.Color.Silver
        Me.Label_Balkon.Location = New System.Drawing.Point(10, 54)
        Me.Label_Balkon.Name = "Label_Balkon"
        Me.Label_Balkon.Size = New System.Drawing.Size(122, 19)
        Me.Label_Balkon.TabIndex = 783
        Me.Label_Balkon.Text = "Switch IP-address:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 28)
        Me.Label3.TabIndex = 781
        Me.Label3.Text = "GARBENIX.mini balcony as PV2"
        '
        'ComboBox_Sprache
        '
        Me.ComboBox_Sprache.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_Sprache.FormattingEnabled = True
        Me.ComboBox_Sprache.Items.AddRange(New Object() {"english", "deutsch"})
        Me.ComboBox_Sprache.Location = New System.Drawing.Point(387, 75)
        Me.ComboBox_Sprache.Name = "ComboBox_Sprache"
        Me.ComboBox_Sprache.Size = New System.Drawing.Size(156, 27)
        Me.ComboBox_Sprache.TabIndex = 790
        Me.ComboBox_Sprache.Tag = ""
        Me.ComboBox_Sprache.Text = "english"
        '
        'Label_language
        '
        Me.Label_language.AutoSize = True
        Me.Label_language.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_language.ForeColor = System.Drawing.Color.Silver
        Me.Label_language.Location = New System.Drawing.Point(309, 78)
        Me.Label_language.Name = "Label_language"
        Me.Label_language.Size = New System.Drawing.Size(72, 19)
        Me.Label_language.TabIndex = 789
        Me.Label_language.Text = "Language:"
        '
        'TextBox_Title
        '
        Me.TextBox_Title.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Title.Location = New System.Drawing.Point(387, 47)
        Me.TextBox_Title.Name = "TextBox_Title"
        Me.TextBox_Title.Size = New System.Drawing.Size(156, 24)
        Me.TextBox_Title.TabIndex = 791
        Me.TextBox_Title.Text = "GARBENIX.mini"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(309, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 19)
        Me.Label4.TabIndex = 792
        Me.Label4.Text = "Title:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CheckBox_DisableLED)
        Me.Panel1.Controls.Add(Me.CheckBox_IsServer)
        Me.Panel1.Controls.Add(Me.Label_LCDBrightness)
        Me.Panel1.Controls.Add(Me.TrackBar_Brightness)
        Me.Panel1.Controls.Add(Me.CheckBox_Disablebeep)
        Me.Panel1.Controls.Add(Me.PictureBox_ShowWifiPassword)
        Me.Panel1.Controls.Add(Me.TextBox_Title)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ComboBox_Sprache)
        Me.Panel1.Controls.Add(Me.Label_language)
        Me.Panel1.Controls.Add(Me.Label_PlantCredentials)
        Me.Panel1.Controls.Add(Me.TextBox_WifiPassword)
        Me.Panel1.Controls.Add(Me.Label_Password)
        Me.Panel1.Controls.Add(Me.TextBox_SSID)
        Me.Panel1.Controls.Add(Me.Label_Username)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(983, 125)
        Me.Panel1.TabIndex = 793
        '
        'CheckBox_DisableLED
        '
        Me.CheckBox_DisableLED.AutoSize = True
        Me.CheckBox_DisableLED.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_DisableLED.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_DisableLED.Location = New System.Drawing.Point(714, 62)
        Me.CheckBox_DisableLED.Name = "CheckBox_DisableLED"
        Me.CheckBox_DisableLED.Size = New System.Drawing.Size(98, 23)
        Me.CheckBox_DisableLED.TabIndex = 798
        Me.CheckBox_DisableLED.Text = "disable LED"
        Me.CheckBox_DisableLED.UseVisualStyleBackColor = True
        '
        'CheckBox_IsServer
        '
        Me.CheckBox_IsServer.AutoSize = True
        Me.CheckBox_IsServer.Checked = True
        Me.CheckBox_IsServer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_IsServer.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_IsServer.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_IsServer.Location = New System.Drawing.Point(714, 85)
        Me.CheckBox_IsServer.Name = "CheckBox_IsServer"
        Me.CheckBox_IsServer.Size = New System.Drawing.Size(145, 23)
        Me.CheckBox_IsServer.TabIndex = 797
        Me.CheckBox_IsServer.Text = "activate Webserver"
        Me.CheckBox_IsServer.UseVisualStyleBackColor = True
        '
        'Label_LCDBrightness
        '
        Me.Label_LCDBrightness.AutoSize = True
        Me.Label_LCDBrightness.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LCDBrightness.ForeColor = System.Drawing.Color.Silver
        Me.Label_LCDBrightness.Location = New System.Drawing.Point(571, 47)
        Me.Label_LCDBrightness.Name = "Label_LCDBrightness"
        Me.Label_LCDBrightness.Size = New System.Drawing.Size(76, 38)
        Me.Label_LCDBrightness.TabIndex = 796
        Me.Label_LCDBrightness.Text = "LCD " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Brightness:"
        '
        'TrackBar_Brightness
        '
        Me.TrackBar_Brightness.LargeChange = 50
        Me.TrackBar_Brightness.Location = New System.Drawing.Point(653, 43)
        Me.TrackBar_Brightness.Maximum = 300
        Me.TrackBar_Brightness.Minimum = 1
        Me.TrackBar_Brightness.Name = "TrackBar_Brightness"
        Me.TrackBar_Brightness.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar_Brightness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_Brightness.Size = New System.Drawing.Size(45, 73)
        Me.TrackBar_Brightness.SmallChange = 50
        Me.TrackBar_Brightness.TabIndex = 795
        Me.TrackBar_Brightness.TickFrequency = 50
        Me.TrackBar_Brightness.Value = 250
        '
        'CheckBox_Disablebeep
        '
        Me.CheckBox_Disablebeep.AutoSize = True
        Me.CheckBox_Disablebeep.Checked = True
        Me.CheckBox_Disablebeep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Disablebeep.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Disablebeep.ForeColor = System.Drawing.Color.Silver
        Me.CheckBox_Disablebeep.Location = New System.Drawing.Point(714, 39)
        Me.CheckBox_Disablebeep.Name = "CheckBox_Disablebeep"
        Me.CheckBox_Disablebeep.Size = New System.Drawing.Size(104, 23)
        Me.CheckBox_Disablebeep.TabIndex = 794
        Me.CheckBox_Disablebeep.Text = "disable Beep"
        Me.CheckBox_Disablebeep.UseVisualStyleBackColor = True
        '
        'PictureBox_ShowWifiPassword
        '
        Me.PictureBox_ShowWifiPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox_ShowWifiPassword.Image = My.Resources.Resources.auge
        Me.PictureBox_ShowWifiPassword.Location = New System.Drawing.Point(269, 83)
        Me.PictureBox_ShowWifiPassword.Name = "PictureBox_ShowWifiPassword"
        Me.PictureBox_ShowWifiPassword.Size = New System.Drawing.Size(24, 14)
        Me.PictureBox_ShowWifiPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_ShowWifiPassword.TabIndex = 793
        Me.PictureBox_ShowWifiPassword.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = My.Resources.Resources.GARBENIX_Mini
        Me.PictureBox1.Location = New System.Drawing.Point(838, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(140, 116)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 775
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(8, 503)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 48)
        Me.Label6.TabIndex = 799
        Me.Label6.Text = "Please use the GARBENIX.mini manual to set all settings correctly. You may  " &
    "also edit the config.txt and f_config.txt manually."
        '
        'Panel_PLUS
        '
        Me.Panel_PLUS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_PLUS.Controls.Add(Me.CheckBox_GOEVAR)
        Me.Panel_PLUS.Controls.Add(Me.PictureBox7)
        Me.Panel_PLUS.Controls.Add(Me.Panel2)
        Me.Panel_PLUS.Controls.Add(Me.Button_SP_Test)
        Me.Panel_PLUS.Controls.Add(Me.Label35)
        Me.Panel_PLUS.Controls.Add(Me.LabelProz2)
        Me.Panel_PLUS.Controls.Add(Me.labelProz1)
        Me.Panel_PLUS.Controls.Add(Me.Label29)
        Me.Panel_PLUS.Controls.Add(Me.Label28)
        Me.Panel_PLUS.Controls.Add(Me.NumericUpDown_SurplusTo)
        Me.Panel_PLUS.Controls.Add(Me.NumericUpDown_SurplusFrom)
        Me.Panel_PLUS.Controls.Add(Me.ComboBox_SurePlusWorkingMode)
        Me.Panel_PLUS.Controls.Add(Me.ComboBox_SureplusType)
        Me.Panel_PLUS.Controls.Add(Me.Label27)
        Me.Panel_PLUS.Controls.Add(Me.Label25)
        Me.Panel_PLUS.Controls.Add(Me.TextBox_SureplusIP)
        Me.Panel_PLUS.Controls.Add(Me.Label26)
        Me.Panel_PLUS.Controls.Add(Me.Label13)
        Me.Panel_PLUS.Location = New System.Drawing.Point(1591, 331)
        Me.Panel_PLUS.Name = "Panel_PLUS"
        Me.Panel_PLUS.Size = New System.Drawing.Size(463, 277)
        Me.Panel_PLUS.TabIndex = 800
        '
        'CheckBox_GOEVAR
        '
        Me.CheckBox_GOEVAR.AutoSize = True
        Me.CheckBox_GOEVAR.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_GOEVAR.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.CheckBox_GOEVAR.Location = New System.Drawing.Point(339, 175)
        Me.CheckBox_GOEVAR.Name = "CheckBox_GOEVAR"
        Me.CheckBox_GOEVAR.Size = New System.Drawing.Size(88, 23)
        Me.CheckBox_GOEVAR.TabIndex = 825
        Me.CheckBox_GOEVAR.Text = "GOEVAR*"
        Me.CheckBox_GOEVAR.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox7.Image = My.Resources.Resources.go_e
        Me.PictureBox7.Location = New System.Drawing.Point(388, 202)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(54, 62)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 812
        Me.PictureBox7.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label_LadeLeistung)
        Me.Panel2.Controls.Add(Me.CheckBox_goefrc)
        Me.Panel2.Controls.Add(Me.NumericUpDown_goeampere)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.RadioButton_goe1ph)
        Me.Panel2.Controls.Add(Me.RadioButton_goe3ph)
        Me.Panel2.ForeColor = System.Drawing.Color.Orange
        Me.Panel2.Location = New System.Drawing.Point(6, 200)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(439, 69)
        Me.Panel2.TabIndex = 824
        '
        'Label_LadeLeistung
        '
        Me.Label_LadeLeistung.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LadeLeistung.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_LadeLeistung.Location = New System.Drawing.Point(228, 8)
        Me.Label_LadeLeistung.Name = "Label_LadeLeistung"
        Me.Label_LadeLeistung.Size = New System.Drawing.Size(147, 20)
        Me.Label_LadeLeistung.TabIndex = 825
        Me.Label_LadeLeistung.Text = "= 0,000 kW"
        Me.Label_LadeLeistung.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox_goefrc
        '
        Me.CheckBox_goefrc.AutoSize = True
        Me.CheckBox_goefrc.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_goefrc.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.CheckBox_goefrc.Location = New System.Drawing.Point(7, 37)
        Me.CheckBox_goefrc.Name = "CheckBox_goefrc"
        Me.CheckBox_goefrc.Size = New System.Drawing.Size(202, 23)
        Me.CheckBox_goefrc.TabIndex = 819
        Me.CheckBox_goefrc.Text = "set go-e force charge to ""1"""
        Me.CheckBox_goefrc.UseVisualStyleBackColor = True
        '
        'NumericUpDown_goeampere
        '
        Me.NumericUpDown_goeampere.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.NumericUpDown_goeampere.Location = New System.Drawing.Point(166, 6)
        Me.NumericUpDown_goeampere.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumericUpDown_goeampere.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDown_goeampere.Name = "NumericUpDown_goeampere"
        Me.NumericUpDown_goeampere.Size = New System.Drawing.Size(53, 24)
        Me.NumericUpDown_goeampere.TabIndex = 818
        Me.NumericUpDown_goeampere.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label33.Location = New System.Drawing.Point(3, 8)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 19)
        Me.Label33.TabIndex = 816
        Me.Label33.Text = "go-e ampere (6-32):"
        '
        'RadioButton_goe1ph
        '
        Me.RadioButton_goe1ph.AutoSize = True
        Me.RadioButton_goe1ph.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.RadioButton_goe1ph.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.RadioButton_goe1ph.Location = New System.Drawing.Point(225, 37)
        Me.RadioButton_goe1ph.Name = "RadioButton_goe1ph"
        Me.RadioButton_goe1ph.Size = New System.Drawing.Size(75, 23)
        Me.RadioButton_goe1ph.TabIndex = 814
        Me.RadioButton_goe1ph.Text = "1 phase"
        Me.RadioButton_goe1ph.UseVisualStyleBackColor = True
        '
        'RadioButton_goe3ph
        '
        Me.RadioButton_goe3ph.AutoSize = True
        Me.RadioButton_goe3ph.Checked = True
        Me.RadioButton_goe3ph.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.RadioButton_goe3ph.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.RadioButton_goe3ph.Location = New System.Drawing.Point(305, 36)
        Me.RadioButton_goe3ph.Name = "RadioButton_goe3ph"
        Me.RadioButton_goe3ph.Size = New System.Drawing.Size(81, 23)
        Me.RadioButton_goe3ph.TabIndex = 813
        Me.RadioButton_goe3ph.TabStop = True
        Me.RadioButton_goe3ph.Text = "3 phases"
        Me.RadioButton_goe3ph.UseVisualStyleBackColor = True
        '
        'Button_SP_Test
        '
        Me.Button_SP_Test.BackColor = System.Drawing.Color.White
        Me.Button_SP_Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SP_Test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SP_Test.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SP_Test.ForeColor = System.Drawing.Color.Black
        Me.Button_SP_Test.Image = My.Resources.Resources.sendenempfangen
        Me.Button_SP_Test.Location = New System.Drawing.Point(339, 139)
        Me.Button_SP_Test.Name = "Button_SP_Test"
        Me.Button_SP_Test.Size = New System.Drawing.Size(94, 30)
        Me.Button_SP_Test.TabIndex = 823
        Me.Button_SP_Test.Text = " test"
        Me.Button_SP_Test.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_SP_Test.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_SP_Test.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label35.Location = New System.Drawing.Point(279, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(67, 19)
        Me.Label35.TabIndex = 820
        Me.Label35.Text = "[optional]"
        '
        'LabelProz2
        '
        Me.LabelProz2.AutoSize = True
        Me.LabelProz2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProz2.ForeColor = System.Drawing.Color.Silver
        Me.LabelProz2.Location = New System.Drawing.Point(231, 172)
        Me.LabelProz2.Name = "LabelProz2"
        Me.LabelProz2.Size = New System.Drawing.Size(21, 19)
        Me.LabelProz2.TabIndex = 811
        Me.LabelProz2.Text = "%"
        '
        'labelProz1
        '
        Me.labelProz1.AutoSize = True
        Me.labelProz1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelProz1.ForeColor = System.Drawing.Color.Silver
        Me.labelProz1.Location = New System.Drawing.Point(231, 141)
        Me.labelProz1.Name = "labelProz1"
        Me.labelProz1.Size = New System.Drawing.Size(21, 19)
        Me.labelProz1.TabIndex = 810
        Me.labelProz1.Text = "%"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Silver
        Me.Label29.Location = New System.Drawing.Point(9, 172)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(108, 19)
        Me.Label29.TabIndex = 809
        Me.Label29.Text = "Switch off if =<"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Silver
        Me.Label28.Location = New System.Drawing.Point(9, 141)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(106, 19)
        Me.Label28.TabIndex = 808
        Me.Label28.Text = "Switch on if =>"
        '
        'NumericUpDown_SurplusTo
        '
        Me.NumericUpDown_SurplusTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.NumericUpDown_SurplusTo.Location = New System.Drawing.Point(173, 170)
        Me.NumericUpDown_SurplusTo.Name = "NumericUpDown_SurplusTo"
        Me.NumericUpDown_SurplusTo.Size = New System.Drawing.Size(52, 24)
        Me.NumericUpDown_SurplusTo.TabIndex = 807
        Me.NumericUpDown_SurplusTo.Value = New Decimal(New Integer() {85, 0, 0, 0})
        '
        'NumericUpDown_SurplusFrom
        '
        Me.NumericUpDown_SurplusFrom.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.NumericUpDown_SurplusFrom.Location = New System.Drawing.Point(173, 139)
        Me.NumericUpDown_SurplusFrom.Name = "NumericUpDown_SurplusFrom"
        Me.NumericUpDown_SurplusFrom.Size = New System.Drawing.Size(52, 24)
        Me.NumericUpDown_SurplusFrom.TabIndex = 806
        Me.NumericUpDown_SurplusFrom.Value = New Decimal(New Integer() {95, 0, 0, 0})
        '
        'ComboBox_SurePlusWorkingMode
        '
        Me.ComboBox_SurePlusWorkingMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_SurePlusWorkingMode.FormattingEnabled = True
        Me.ComboBox_SurePlusWorkingMode.Items.AddRange(New Object() {"0 off", "1 Battery SOC (%)", "2 Smartmeter (kW)", "3 DC Power + Balcony Power (kW)"})
        Me.ComboBox_SurePlusWorkingMode.Location = New System.Drawing.Point(173, 106)
        Me.ComboBox_SurePlusWorkingMode.Name = "ComboBox_SurePlusWorkingMode"
        Me.ComboBox_SurePlusWorkingMode.Size = New System.Drawing.Size(261, 27)
        Me.ComboBox_SurePlusWorkingMode.TabIndex = 799
        Me.ComboBox_SurePlusWorkingMode.Tag = ""
        Me.ComboBox_SurePlusWorkingMode.Text = "0 off"
        '
        'ComboBox_SureplusType
        '
        Me.ComboBox_SureplusType.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_SureplusType.FormattingEnabled = True
        Me.ComboBox_SureplusType.Items.AddRange(New Object() {"0 Shelly (PLUs) Plug S / Shelly Pro 4 MP", "1 myStrom switch", "2 go-e charger"})
        Me.ComboBox_SureplusType.Location = New System.Drawing.Point(172, 73)
        Me.ComboBox_SureplusType.Name = "ComboBox_SureplusType"
        Me.ComboBox_SureplusType.Size = New System.Drawing.Size(261, 27)
        Me.ComboBox_SureplusType.TabIndex = 798
        Me.ComboBox_SureplusType.Tag = ""
        Me.ComboBox_SureplusType.Text = "0 Shelly (PLUS) Plug S / Shelly Pro 4 MP"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Silver
        Me.Label27.Location = New System.Drawing.Point(9, 109)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(103, 19)
        Me.Label27.TabIndex = 797
        Me.Label27.Text = "Working mode:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(9, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 19)
        Me.Label25.TabIndex = 796
        Me.Label25.Text = "Server type:"
        '
        'TextBox_SureplusIP
        '
        Me.TextBox_SureplusIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_SureplusIP.Location = New System.Drawing.Point(172, 45)
        Me.TextBox_SureplusIP.MaxLength = 16
        Me.TextBox_SureplusIP.Name = "TextBox_SureplusIP"
        Me.TextBox_SureplusIP.Size = New System.Drawing.Size(262, 24)
        Me.TextBox_SureplusIP.TabIndex = 791
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Silver
        Me.Label26.Location = New System.Drawing.Point(9, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(157, 19)
        Me.Label26.TabIndex = 792
        Me.Label26.Text = "Switch/go-e IP-address:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label13.Location = New System.Drawing.Point(3, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(270, 28)
        Me.Label13.TabIndex = 781
        Me.Label13.Text = "GARBENIX.mini Huawei PLUS"
        '
        'Panel_Temperatures
        '
        Me.Panel_Temperatures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Temperatures.Controls.Add(Me.PictureBox8)
        Me.Panel_Temperatures.Controls.Add(Me.Label30)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_Label5)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_Label4)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_Label3)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_Label2)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_Label1)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Label)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Status5)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Status4)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Status3)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Status2)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_IP5)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_IP4)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_IP3)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_IP2)
        Me.Panel_Temperatures.Controls.Add(Me.TextBox_IP1)
        Me.Panel_Temperatures.Controls.Add(Me.Label_Status1)
        Me.Panel_Temperatures.Controls.Add(Me.Label_IPAddress)
        Me.Panel_Temperatures.Controls.Add(Me.Button_TestTemperatur)
        Me.Panel_Temperatures.Controls.Add(Me.Label36)
        Me.Panel_Temperatures.Controls.Add(Me.Label14)
        Me.Panel_Temperatures.Location = New System.Drawing.Point(1591, 43)
        Me.Panel_Temperatures.Name = "Panel_Temperatures"
        Me.Panel_Temperatures.Size = New System.Drawing.Size(463, 277)
        Me.Panel_Temperatures.TabIndex = 801
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox8.Image = My.Resources.Resources.myStrom
        Me.PictureBox8.Location = New System.Drawing.Point(183, 227)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(54, 42)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 842
        Me.PictureBox8.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Silver
        Me.Label30.Location = New System.Drawing.Point(241, 242)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 16)
        Me.Label30.TabIndex = 841
        Me.Label30.Text = "myStrom sensors only!"
        '
        'TextBox_Label5
        '
        Me.TextBox_Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Label5.Location = New System.Drawing.Point(170, 197)
        Me.TextBox_Label5.MaxLength = 15
        Me.TextBox_Label5.Name = "TextBox_Label5"
        Me.TextBox_Label5.Size = New System.Drawing.Size(200, 24)
        Me.TextBox_Label5.TabIndex = 833
        '
        'TextBox_Label4
        '
        Me.TextBox_Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Label4.Location = New System.Drawing.Point(170, 167)
        Me.TextBox_Label4.MaxLength = 15
        Me.TextBox_Label4.Name = "TextBox_Label4"
        Me.TextBox_Label4.Size = New System.Drawing.Size(200, 24)
        Me.TextBox_Label4.TabIndex = 831
        '
        'TextBox_Label3
        '
        Me.TextBox_Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Label3.Location = New System.Drawing.Point(170, 137)
        Me.TextBox_Label3.MaxLength = 15
        Me.TextBox_Label3.Name = "TextBox_Label3"
        Me.TextBox_Label3.Size = New System.Drawing.Size(200, 24)
        Me.TextBox_Label3.TabIndex = 829
        '
        'TextBox_Label2
        '
        Me.TextBox_Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Label2.Location = New System.Drawing.Point(170, 107)
        Me.TextBox_Label2.MaxLength = 15
        Me.TextBox_Label2.Name = "TextBox_Label2"
        Me.TextBox_Label2.Size = New System.Drawing.Size(200, 24)
        Me.TextBox_Label2.TabIndex = 827
        '
        'TextBox_Label1
        '
        Me.TextBox_Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Label1.Location = New System.Drawing.Point(170, 77)
        Me.TextBox_Label1.MaxLength = 15
        Me.TextBox_Label1.Name = "TextBox_Label1"
        Me.TextBox_Label1.Size = New System.Drawing.Size(200, 24)
        Me.TextBox_Label1.TabIndex = 825
        '
        'Label_Label
        '
        Me.Label_Label.AutoSize = True
        Me.Label_Label.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Label.ForeColor = System.Drawing.Color.Silver
        Me.Label_Label.Location = New System.Drawing.Point(166, 53)
        Me.Label_Label.Name = "Label_Label"
        Me.Label_Label.Size = New System.Drawing.Size(86, 19)
        Me.Label_Label.TabIndex = 840
        Me.Label_Label.Text = "Room name:"
        '
        'Label_Status5
        '
        Me.Label_Status5.AutoSize = True
        Me.Label_Status5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status5.ForeColor = System.Drawing.Color.Silver
        Me.Label_Status5.Location = New System.Drawing.Point(380, 200)
        Me.Label_Status5.Name = "Label_Status5"
        Me.Label_Status5.Size = New System.Drawing.Size(54, 19)
        Me.Label_Status5.TabIndex = 839
        Me.Label_Status5.Text = "0,00 °C"
        '
        'Label_Status4
        '
        Me.Label_Status4.AutoSize = True
        Me.Label_Status4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status4.ForeColor = System.Drawing.Color.Silver
        Me.Label_Status4.Location = New System.Drawing.Point(380, 170)
        Me.Label_Status4.Name = "Label_Status4"
        Me.Label_Status4.Size = New System.Drawing.Size(54, 19)
        Me.Label_Status4.TabIndex = 838
        Me.Label_Status4.Text = "0,00 °C"
        '
        'Label_Status3
        '
        Me.Label_Status3.AutoSize = True
        Me.Label_Status3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status3.ForeColor = System.Drawing.Color.Silver
        Me.Label_Status3.Location = New System.Drawing.Point(380, 140)
        Me.Label_Status3.Name = "Label_Status3"
        Me.Label_Status3.Size = New System.Drawing.Size(54, 19)
        Me.Label_Status3.TabIndex = 837
        Me.Label_Status3.Text = "0,00 °C"
        '
        'Label_Status2
        '
        Me.Label_Status2.AutoSize = True
        Me.Label_Status2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status2.ForeColor = System.Drawing.Color.Silver
        Me.Label_Status2.Location = New System.Drawing.Point(380, 110)
        Me.Label_Status2.Name = "Label_Status2"
        Me.Label_Status2.Size = New System.Drawing.Size(54, 19)
        Me.Label_Status2.TabIndex = 836
        Me.Label_Status2.Text = "0,00 °C"
        '
        'TextBox_IP5
        '
        Me.TextBox_IP5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP5.Location = New System.Drawing.Point(9, 197)
        Me.TextBox_IP5.MaxLength = 15
        Me.TextBox_IP5.Name = "TextBox_IP5"
        Me.TextBox_IP5.Size = New System.Drawing.Size(155, 24)
        Me.TextBox_IP5.TabIndex = 832
        '
        'TextBox_IP4
        '
        Me.TextBox_IP4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP4.Location = New System.Drawing.Point(9, 167)
        Me.TextBox_IP4.MaxLength = 15
        Me.TextBox_IP4.Name = "TextBox_IP4"
        Me.TextBox_IP4.Size = New System.Drawing.Size(155, 24)
        Me.TextBox_IP4.TabIndex = 830
        '
        'TextBox_IP3
        '
        Me.TextBox_IP3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP3.Location = New System.Drawing.Point(9, 137)
        Me.TextBox_IP3.MaxLength = 15
        Me.TextBox_IP3.Name = "TextBox_IP3"
        Me.TextBox_IP3.Size = New System.Drawing.Size(155, 24)
        Me.TextBox_IP3.TabIndex = 828
        '
        'TextBox_IP2
        '
        Me.TextBox_IP2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP2.Location = New System.Drawing.Point(9, 107)
        Me.TextBox_IP2.MaxLength = 15
        Me.TextBox_IP2.Name = "TextBox_IP2"
        Me.TextBox_IP2.Size = New System.Drawing.Size(155, 24)
        Me.TextBox_IP2.TabIndex = 826
        '
        'TextBox_IP1
        '
        Me.TextBox_IP1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_IP1.Location = New System.Drawing.Point(9, 77)
        Me.TextBox_IP1.MaxLength = 15
        Me.TextBox_IP1.Name = "TextBox_IP1"
        Me.TextBox_IP1.Size = New System.Drawing.Size(155, 24)
        Me.TextBox_IP1.TabIndex = 824
        '
        'Label_Status1
        '
        Me.Label_Status1.AutoSize = True
        Me.Label_Status1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status1.ForeColor = System.Drawing.Color.Silver
        Me.Label_Status1.Location = New System.Drawing.Point(380, 80)
        Me.Label_Status1.Name = "Label_Status1"
        Me.Label_Status1.Size = New System.Drawing.Size(54, 19)
        Me.Label_Status1.TabIndex = 835
        Me.Label_Status1.Text = "0,00 °C"
        '
        'Label_IPAddress
        '
        Me.Label_IPAddress.AutoSize = True
        Me.Label_IPAddress.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IPAddress.ForeColor = System.Drawing.Color.Silver
        Me.Label_IPAddress.Location = New System.Drawing.Point(5, 53)
        Me.Label_IPAddress.Name = "Label_IPAddress"
        Me.Label_IPAddress.Size = New System.Drawing.Size(75, 19)
        Me.Label_IPAddress.TabIndex = 834
        Me.Label_IPAddress.Text = "IP address:"
        '
        'Button_TestTemperatur
        '
        Me.Button_TestTemperatur.BackColor = System.Drawing.Color.White
        Me.Button_TestTemperatur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_TestTemperatur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TestTemperatur.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TestTemperatur.ForeColor = System.Drawing.Color.Black
        Me.Button_TestTemperatur.Image = My.Resources.Resources.temperatureicon
        Me.Button_TestTemperatur.Location = New System.Drawing.Point(9, 231)
        Me.Button_TestTemperatur.Name = "Button_TestTemperatur"
        Me.Button_TestTemperatur.Size = New System.Drawing.Size(155, 30)
        Me.Button_TestTemperatur.TabIndex = 823
        Me.Button_TestTemperatur.Text = " test sensors"
        Me.Button_TestTemperatur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_TestTemperatur.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_TestTemperatur.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label36.Location = New System.Drawing.Point(279, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 19)
        Me.Label36.TabIndex = 791
        Me.Label36.Text = "[optional]"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label14.Location = New System.Drawing.Point(3, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(274, 28)
        Me.Label14.TabIndex = 781
        Me.Label14.Text = "GARBENIX.mini temperatures"
        '
        'Panel_GARBENIXApp
        '
        Me.Panel_GARBENIXApp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_GARBENIXApp.Controls.Add(Me.Label34)
        Me.Panel_GARBENIXApp.Controls.Add(Me.Label20)
        Me.Panel_GARBENIXApp.Controls.Add(Me.PictureBox_AppLogin)
        Me.Panel_GARBENIXApp.Controls.Add(Me.TextBox_AppPassword)
        Me.Panel_GARBENIXApp.Controls.Add(Me.Label18)
        Me.Panel_GARBENIXApp.Controls.Add(Me.TextBox_Applogin)
        Me.Panel_GARBENIXApp.Controls.Add(Me.Label19)
        Me.Panel_GARBENIXApp.Controls.Add(Me.PictureBox6)
        Me.Panel_GARBENIXApp.Controls.Add(Me.Label15)
        Me.Panel_GARBENIXApp.Location = New System.Drawing.Point(81, 595)
        Me.Panel_GARBENIXApp.Name = "Panel_GARBENIXApp"
        Me.Panel_GARBENIXApp.Size = New System.Drawing.Size(463, 277)
        Me.Panel_GARBENIXApp.TabIndex = 802
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label34.Location = New System.Drawing.Point(127, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 19)
        Me.Label34.TabIndex = 801
        Me.Label34.Text = "[optional]"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(11, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(290, 136)
        Me.Label20.TabIndex = 800
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'PictureBox_AppLogin
        '
        Me.PictureBox_AppLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox_AppLogin.Image = My.Resources.Resources.auge
        Me.PictureBox_AppLogin.Location = New System.Drawing.Point(275, 91)
        Me.PictureBox_AppLogin.Name = "PictureBox_AppLogin"
        Me.PictureBox_AppLogin.Size = New System.Drawing.Size(24, 14)
        Me.PictureBox_AppLogin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_AppLogin.TabIndex = 798
        Me.PictureBox_AppLogin.TabStop = False
        '
        'TextBox_AppPassword
        '
        Me.TextBox_AppPassword.BackColor = System.Drawing.Color.White
        Me.TextBox_AppPassword.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_AppPassword.Location = New System.Drawing.Point(117, 83)
        Me.TextBox_AppPassword.Name = "TextBox_AppPassword"
        Me.TextBox_AppPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_AppPassword.Size = New System.Drawing.Size(152, 24)
        Me.TextBox_AppPassword.TabIndex = 796
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Silver
        Me.Label18.Location = New System.Drawing.Point(10, 86)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 19)
        Me.Label18.TabIndex = 797
        Me.Label18.Text = "Password:"
        '
        'TextBox_Applogin
        '
        Me.TextBox_Applogin.BackColor = System.Drawing.Color.White
        Me.TextBox_Applogin.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Applogin.Location = New System.Drawing.Point(117, 55)
        Me.TextBox_Applogin.Name = "TextBox_Applogin"
        Me.TextBox_Applogin.Size = New System.Drawing.Size(152, 24)
        Me.TextBox_Applogin.TabIndex = 794
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(10, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(46, 19)
        Me.Label19.TabIndex = 795
        Me.Label19.Text = "Login:"
        '
        'PictureBox6
        '
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox6.Image = My.Resources.Resources.SmartPhoneBorder1
        Me.PictureBox6.Location = New System.Drawing.Point(307, 11)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(140, 253)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 782
        Me.PictureBox6.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label15.Location = New System.Drawing.Point(3, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(118, 28)
        Me.Label15.TabIndex = 781
        Me.Label15.Text = "GARBENIX.app"
        '
        'Panel_Clientsettings
        '
        Me.Panel_Clientsettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Clientsettings.Controls.Add(Me.Label5)
        Me.Panel_Clientsettings.Controls.Add(Me.ComboBox_ServerType)
        Me.Panel_Clientsettings.Controls.Add(Me.Button_TestClient)
        Me.Panel_Clientsettings.Controls.Add(Me.Label37)
        Me.Panel_Clientsettings.Controls.Add(Me.Label24)
        Me.Panel_Clientsettings.Controls.Add(Me.TextBox_ServerIP)
        Me.Panel_Clientsettings.Controls.Add(Me.Label22)
        Me.Panel_Clientsettings.Controls.Add(Me.Label16)
        Me.Panel_Clientsettings.Location = New System.Drawing.Point(1052, 331)
        Me.Panel_Clientsettings.Name = "Panel_Clientsettings"
        Me.Panel_Clientsettings.Size = New System.Drawing.Size(463, 277)
        Me.Panel_Clientsettings.TabIndex = 803
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(16, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(431, 50)
        Me.Label5.TabIndex = 827
        Me.Label5.Text = "No other parameters may be active on the SD card for this operating mode. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Use the manual to set the correct" &
    " parameters for this mode of operation."
        '
        'ComboBox_ServerType
        '
        Me.ComboBox_ServerType.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ComboBox_ServerType.FormattingEnabled = True
        Me.ComboBox_ServerType.Items.AddRange(New Object() {"0 GARBENIX.mini Huawei (webserver)", "1 Shelly Plug S", "2 Shelly PRO 4 PM (ch 0) / Shelly PLUS Plug S", "3 myStrom switch"})
        Me.ComboBox_ServerType.Location = New System.Drawing.Point(164, 81)
        Me.ComboBox_ServerType.Name = "ComboBox_ServerType"
        Me.ComboBox_ServerType.Size = New System.Drawing.Size(261, 27)
        Me.ComboBox_ServerType.TabIndex = 826
        Me.ComboBox_ServerType.Tag = ""
        Me.ComboBox_ServerType.Text = "0 GARBENIX.mini Huawei (webserver)"
        '
        'Button_TestClient
        '
        Me.Button_TestClient.BackColor = System.Drawing.Color.White
        Me.Button_TestClient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_TestClient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TestClient.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_TestClient.ForeColor = System.Drawing.Color.Black
        Me.Button_TestClient.Image = My.Resources.Resources.sendenempfangen
        Me.Button_TestClient.Location = New System.Drawing.Point(164, 114)
        Me.Button_TestClient.Name = "Button_TestClient"
        Me.Button_TestClient.Size = New System.Drawing.Size(101, 30)
        Me.Button_TestClient.TabIndex = 822
        Me.Button_TestClient.Text = " test"
        Me.Button_TestClient.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_TestClient.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_TestClient.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label37.Location = New System.Drawing.Point(391, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(67, 19)
        Me.Label37.TabIndex = 821
        Me.Label37.Text = "[optional]"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(11, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 19)
        Me.Label24.TabIndex = 790
        Me.Label24.Text = "Server type:"
        '
        'TextBox_ServerIP
        '
        Me.TextBox_ServerIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_ServerIP.Location = New System.Drawing.Point(164, 51)
        Me.TextBox_ServerIP.MaxLength = 16
        Me.TextBox_ServerIP.Name = "TextBox_ServerIP"
        Me.TextBox_ServerIP.Size = New System.Drawing.Size(261, 24)
        Me.TextBox_ServerIP.TabIndex = 784
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(11, 54)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 19)
        Me.Label22.TabIndex = 785
        Me.Label22.Text = "Server IP-address:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label16.Location = New System.Drawing.Point(3, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(387, 28)
        Me.Label16.TabIndex = 781
        Me.Label16.Text = "GARBENIX.mini as client or balcony only"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(8, 7)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(81, 21)
        Me.RichTextBox1.TabIndex = 804
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Button_Transfer
        '
        Me.Button_Transfer.BackColor = System.Drawing.Color.White
        Me.Button_Transfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Transfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Transfer.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Transfer.ForeColor = System.Drawing.Color.Black
        Me.Button_Transfer.Image = My.Resources.Resources.sendenempfangen
        Me.Button_Transfer.Location = New System.Drawing.Point(314, 517)
        Me.Button_Transfer.Name = "Button_Transfer"
        Me.Button_Transfer.Size = New System.Drawing.Size(200, 30)
        Me.Button_Transfer.TabIndex = 806
        Me.Button_Transfer.Text = " transfer to GARBENIX.mini"
        Me.Button_Transfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Transfer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Transfer.UseVisualStyleBackColor = False
        '
        'Button_ClosePreview
        '
        Me.Button_ClosePreview.BackColor = System.Drawing.Color.White
        Me.Button_ClosePreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_ClosePreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ClosePreview.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ClosePreview.ForeColor = System.Drawing.Color.Black
        Me.Button_ClosePreview.Image = My.Resources.Resources.abbruch_12
        Me.Button_ClosePreview.Location = New System.Drawing.Point(836, 15)
        Me.Button_ClosePreview.Name = "Button_ClosePreview"
        Me.Button_ClosePreview.Size = New System.Drawing.Size(131, 30)
        Me.Button_ClosePreview.TabIndex = 805
        Me.Button_ClosePreview.Text = " close preview"
        Me.Button_ClosePreview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ClosePreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_ClosePreview.UseVisualStyleBackColor = False
        Me.Button_ClosePreview.Visible = False
        '
        'Button_GARBENIXApp
        '
        Me.Button_GARBENIXApp.BackColor = System.Drawing.Color.White
        Me.Button_GARBENIXApp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_GARBENIXApp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GARBENIXApp.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GARBENIXApp.ForeColor = System.Drawing.Color.Black
        Me.Button_GARBENIXApp.Image = My.Resources.Resources.zahnrad
        Me.Button_GARBENIXApp.Location = New System.Drawing.Point(529, 178)
        Me.Button_GARBENIXApp.Name = "Button_GARBENIXApp"
        Me.Button_GARBENIXApp.Size = New System.Drawing.Size(114, 30)
        Me.Button_GARBENIXApp.TabIndex = 798
        Me.Button_GARBENIXApp.Text = " GARBENIX.app"
        Me.Button_GARBENIXApp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_GARBENIXApp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_GARBENIXApp.UseVisualStyleBackColor = False
        '
        'Button_Client
        '
        Me.Button_Client.BackColor = System.Drawing.Color.White
        Me.Button_Client.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Client.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Client.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Client.ForeColor = System.Drawing.Color.Black
        Me.Button_Client.Image = My.Resources.Resources.zahnrad
        Me.Button_Client.Location = New System.Drawing.Point(649, 178)
        Me.Button_Client.Name = "Button_Client"
        Me.Button_Client.Size = New System.Drawing.Size(233, 30)
        Me.Button_Client.TabIndex = 797
        Me.Button_Client.Text = " Family GARBENIX / Balcony only"
        Me.Button_Client.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Client.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Client.UseVisualStyleBackColor = False
        '
        'Button_Temperatures
        '
        Me.Button_Temperatures.BackColor = System.Drawing.Color.White
        Me.Button_Temperatures.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Temperatures.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Temperatures.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Temperatures.ForeColor = System.Drawing.Color.Black
        Me.Button_Temperatures.Image = My.Resources.Resources.temperatureicon
        Me.Button_Temperatures.Location = New System.Drawing.Point(176, 178)
        Me.Button_Temperatures.Name = "Button_Temperatures"
        Me.Button_Temperatures.Size = New System.Drawing.Size(141, 30)
        Me.Button_Temperatures.TabIndex = 796
        Me.Button_Temperatures.Text = " Temperatures"
        Me.Button_Temperatures.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Temperatures.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Temperatures.UseVisualStyleBackColor = False
        '
        'Button_Surplus
        '
        Me.Button_Surplus.BackColor = System.Drawing.Color.White
        Me.Button_Surplus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Surplus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Surplus.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Surplus.ForeColor = System.Drawing.Color.Black
        Me.Button_Surplus.Image = My.Resources.Resources.zahnrad
        Me.Button_Surplus.Location = New System.Drawing.Point(322, 178)
        Me.Button_Surplus.Name = "Button_Surplus"
        Me.Button_Surplus.Size = New System.Drawing.Size(201, 30)
        Me.Button_Surplus.TabIndex = 795
        Me.Button_Surplus.Text = " Huawei PLUS functions"
        Me.Button_Surplus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Surplus.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Surplus.UseVisualStyleBackColor = False
        '
        'Button_MenueBalkony
        '
        Me.Button_MenueBalkony.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button_MenueBalkony.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_MenueBalkony.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_MenueBalkony.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_MenueBalkony.ForeColor = System.Drawing.Color.Black
        Me.Button_MenueBalkony.Image = My.Resources.Resources.zahnrad
        Me.Button_MenueBalkony.Location = New System.Drawing.Point(12, 178)
        Me.Button_MenueBalkony.Name = "Button_MenueBalkony"
        Me.Button_MenueBalkony.Size = New System.Drawing.Size(159, 30)
        Me.Button_MenueBalkony.TabIndex = 787
        Me.Button_MenueBalkony.Text = " Balkony as PV2"
        Me.Button_MenueBalkony.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_MenueBalkony.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_MenueBalkony.UseVisualStyleBackColor = False
        '
        'Button_MenueFronius
        '
        Me.Button_MenueFronius.BackColor = System.Drawing.Color.White
        Me.Button_MenueFronius.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_MenueFronius.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_MenueFronius.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_MenueFronius.ForeColor = System.Drawing.Color.Black
        Me.Button_MenueFronius.Image = My.Resources.Resources.zahnrad
        Me.Button_MenueFronius.Location = New System.Drawing.Point(177, 12)
        Me.Button_MenueFronius.Name = "Button_MenueFronius"
        Me.Button_MenueFronius.Size = New System.Drawing.Size(157, 30)
        Me.Button_MenueFronius.TabIndex = 786
        Me.Button_MenueFronius.Text = " Fronius GEN24"
        Me.Button_MenueFronius.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_MenueFronius.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_MenueFronius.UseVisualStyleBackColor = False
        '
        'Button_Preview
        '
        Me.Button_Preview.BackColor = System.Drawing.Color.White
        Me.Button_Preview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Preview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Preview.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Preview.ForeColor = System.Drawing.Color.Black
        Me.Button_Preview.Image = My.Resources.Resources.line
        Me.Button_Preview.Location = New System.Drawing.Point(520, 517)
        Me.Button_Preview.Name = "Button_Preview"
        Me.Button_Preview.Size = New System.Drawing.Size(201, 30)
        Me.Button_Preview.TabIndex = 784
        Me.Button_Preview.Text = " preview config.txt"
        Me.Button_Preview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Preview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Preview.UseVisualStyleBackColor = False
        '
        'Button_Save
        '
        Me.Button_Save.BackColor = System.Drawing.Color.White
        Me.Button_Save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Save.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save.ForeColor = System.Drawing.Color.Black
        Me.Button_Save.Image = My.Resources.Resources.microsd
        Me.Button_Save.Location = New System.Drawing.Point(727, 517)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(269, 30)
        Me.Button_Save.TabIndex = 783
        Me.Button_Save.Text = " save f_config.txt to sd-card"
        Me.Button_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Save.UseVisualStyleBackColor = False
        '
        'Button_MenueHuawei
        '
        Me.Button_MenueHuawei.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button_MenueHuawei.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_MenueHuawei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_MenueHuawei.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_MenueHuawei.ForeColor = System.Drawing.Color.Black
        Me.Button_MenueHuawei.Image = My.Resources.Resources.zahnrad
        Me.Button_MenueHuawei.Location = New System.Drawing.Point(11, 12)
        Me.Button_MenueHuawei.Name = "Button_MenueHuawei"
        Me.Button_MenueHuawei.Size = New System.Drawing.Size(160, 30)
        Me.Button_MenueHuawei.TabIndex = 785
        Me.Button_MenueHuawei.Text = " Huawei SUN2000"
        Me.Button_MenueHuawei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_MenueHuawei.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_MenueHuawei.UseVisualStyleBackColor = False
        '
        'FRM_Hauptform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1021, 714)
        Me.Controls.Add(Me.Button_Transfer)
        Me.Controls.Add(Me.Button_ClosePreview)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel_Clientsettings)
        Me.Controls.Add(Me.Panel_GARBENIXApp)
        Me.Controls.Add(Me.Panel_Temperatures)
        Me.Controls.Add(Me.Panel_PLUS)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button_GARBENIXApp)
        Me.Controls.Add(Me.Button_Client)
        Me.Controls.Add(Me.Button_Temperatures)
        Me.Controls.Add(Me.Button_Surplus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Balcony)
        Me.Controls.Add(Me.Button_MenueBalkony)
        Me.Controls.Add(Me.Button_MenueFronius)
        Me.Controls.Add(Me.Button_Preview)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.Button_MenueHuawei)
        Me.Controls.Add(Me.Panel_Fronius)
        Me.Controls.Add(Me.Panel_Huawei)
        Me.ForeColor = System.Drawing.Color.Silver
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FRM_Hauptform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GARBENIX.mini.config for firmware up to V1.31 / P1.31 / V2.31  (version 24MAR2024" &
    ")"
        Me.Panel_Huawei.ResumeLayout(False)
        Me.Panel_Huawei.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox_Marke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_InverterID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_InverterID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Fronius.ResumeLayout(False)
        Me.Panel_Fronius.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Balcony.ResumeLayout(False)
        Me.Panel_Balcony.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TrackBar_Brightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_ShowWifiPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_PLUS.ResumeLayout(False)
        Me.Panel_PLUS.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown_goeampere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SurplusTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SurplusFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Temperatures.ResumeLayout(False)
        Me.Panel_Temperatures.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_GARBENIXApp.ResumeLayout(False)
        Me.Panel_GARBENIXApp.PerformLayout()
        CType(Me.PictureBox_AppLogin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Clientsettings.ResumeLayout(False)
        Me.Panel_Clientsettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
