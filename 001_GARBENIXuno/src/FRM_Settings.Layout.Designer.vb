Partial Class FRM_Settings
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Settings))
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.ButtonTESTANDSAVE = New System.Windows.Forms.Button()
        Me.Label_TestStatus = New System.Windows.Forms.Label()
        Me.Label_Datasource = New System.Windows.Forms.Label()
        Me.Label_TempText1 = New System.Windows.Forms.Label()
        Me.ComboBoxDATASOURCE = New System.Windows.Forms.ComboBox()
        Me.TextBoxINVIP1 = New System.Windows.Forms.TextBox()
        Me.TextBoxINVIP2 = New System.Windows.Forms.TextBox()
        Me.TextBoxINVIP3 = New System.Windows.Forms.TextBox()
        Me.Label_TempText2 = New System.Windows.Forms.Label()
        Me.Label_TempText3 = New System.Windows.Forms.Label()
        Me.LabelMBID = New System.Windows.Forms.Label()
        Me.NumericUpDownMB1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMB2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMB3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownString3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownString2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownString1 = New System.Windows.Forms.NumericUpDown()
        Me.LabelStrings = New System.Windows.Forms.Label()
        Me.TextBoxINVName3 = New System.Windows.Forms.TextBox()
        Me.TextBoxINVName2 = New System.Windows.Forms.TextBox()
        Me.TextBoxINVName1 = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.LabelIPOFInverter = New System.Windows.Forms.Label()
        Me.CheckBoxRECORDSTRINGDATA = New System.Windows.Forms.CheckBox()
        Me.ButtonSUREPLUS = New System.Windows.Forms.Button()
        Me.ButtonGOE = New System.Windows.Forms.Button()
        Me.TextBoxTITLE = New System.Windows.Forms.TextBox()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.LabelBasicSettings = New System.Windows.Forms.Label()
        Me.NumericUpDownBATTCAPACITY = New System.Windows.Forms.NumericUpDown()
        Me.LabelBattcap = New System.Windows.Forms.Label()
        Me.CheckBoxBATTERYAVAILABLE = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSMARTMETERAVAILABLE = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownSMPLUSBATTModbusID = New System.Windows.Forms.NumericUpDown()
        Me.LabelSMPLUSBATTModbusID = New System.Windows.Forms.Label()
        Me.Label_samemodbusiddescription = New System.Windows.Forms.Label()
        Me.LabelBalconyIP = New System.Windows.Forms.Label()
        Me.LabelBalcony2 = New System.Windows.Forms.Label()
        Me.TextBoxBALCONYIP2 = New System.Windows.Forms.TextBox()
        Me.TextBoxBALCONYIP1 = New System.Windows.Forms.TextBox()
        Me.LabelBalcony = New System.Windows.Forms.Label()
        Me.LabelBalcony1 = New System.Windows.Forms.Label()
        Me.ComboBoxBALCONYDevice1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBALCONYDevice2 = New System.Windows.Forms.ComboBox()
        Me.LabelBalconyDevice = New System.Windows.Forms.Label()
        Me.ButtonTESTBALCONY = New System.Windows.Forms.Button()
        Me.ButtonTESTINVERTER = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBoxBALCONYNAME2 = New System.Windows.Forms.TextBox()
        Me.TextBoxBALCONYNAME1 = New System.Windows.Forms.TextBox()
        Me.Button_Use = New System.Windows.Forms.Button()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_ModbusPort = New System.Windows.Forms.Label()
        Me.CheckBox_SleepTimeNoDC = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ShowRealHouseLoad = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox_Sprache = New System.Windows.Forms.ComboBox()
        Me.Label_Language = New System.Windows.Forms.Label()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.TextBoxBALCONYNAME3 = New System.Windows.Forms.TextBox()
        Me.ComboBoxBALCONYDevice3 = New System.Windows.Forms.ComboBox()
        Me.LabelBalcony3 = New System.Windows.Forms.Label()
        Me.TextBoxBALCONYIP3 = New System.Windows.Forms.TextBox()
        Me.Button_ModbusConfig = New System.Windows.Forms.Button()
        Me.Button_Awattar = New System.Windows.Forms.Button()
        Me.Button_P1 = New System.Windows.Forms.Button()
        Me.PanelP1 = New System.Windows.Forms.Panel()
        Me.PictureBoxP1 = New System.Windows.Forms.PictureBox()
        Me.Button_P1Disable = New System.Windows.Forms.Button()
        Me.Button_P1Enable = New System.Windows.Forms.Button()
        Me.TextBox_P1IP = New System.Windows.Forms.TextBox()
        Me.Label_P1IP = New System.Windows.Forms.Label()
        CType(Me.NumericUpDownMB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownString3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownString2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownString1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBATTCAPACITY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSMPLUSBATTModbusID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelP1.SuspendLayout()
        CType(Me.PictureBoxP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(75, 23)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(136, 39)
        Me.Label_Titel.TabIndex = 59
        Me.Label_Titel.Text = "Settings"
        '
        'ButtonTESTANDSAVE
        '
        Me.ButtonTESTANDSAVE.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTESTANDSAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTESTANDSAVE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTESTANDSAVE.ForeColor = System.Drawing.Color.White
        Me.ButtonTESTANDSAVE.Location = New System.Drawing.Point(948, 402)
        Me.ButtonTESTANDSAVE.Name = "ButtonTESTANDSAVE"
        Me.ButtonTESTANDSAVE.Size = New System.Drawing.Size(299, 100)
        Me.ButtonTESTANDSAVE.TabIndex = 71
        Me.ButtonTESTANDSAVE.Text = "Save & Restart"
        Me.ButtonTESTANDSAVE.UseVisualStyleBackColor = False
        '
        'Label_TestStatus
        '
        Me.Label_TestStatus.BackColor = System.Drawing.Color.Transparent
        Me.Label_TestStatus.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TestStatus.ForeColor = System.Drawing.Color.White
        Me.Label_TestStatus.Location = New System.Drawing.Point(618, 387)
        Me.Label_TestStatus.Name = "Label_TestStatus"
        Me.Label_TestStatus.Size = New System.Drawing.Size(184, 30)
        Me.Label_TestStatus.TabIndex = 78
        Me.Label_TestStatus.Text = "Modbus test status"
        Me.Label_TestStatus.Visible = False
        '
        'Label_Datasource
        '
        Me.Label_Datasource.AutoSize = True
        Me.Label_Datasource.BackColor = System.Drawing.Color.Transparent
        Me.Label_Datasource.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Datasource.ForeColor = System.Drawing.Color.Orange
        Me.Label_Datasource.Location = New System.Drawing.Point(30, 97)
        Me.Label_Datasource.Name = "Label_Datasource"
        Me.Label_Datasource.Size = New System.Drawing.Size(151, 31)
        Me.Label_Datasource.TabIndex = 88
        Me.Label_Datasource.Text = "Datasource"
        '
        'Label_TempText1
        '
        Me.Label_TempText1.AutoSize = True
        Me.Label_TempText1.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempText1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempText1.ForeColor = System.Drawing.Color.White
        Me.Label_TempText1.Location = New System.Drawing.Point(30, 167)
        Me.Label_TempText1.Name = "Label_TempText1"
        Me.Label_TempText1.Size = New System.Drawing.Size(150, 31)
        Me.Label_TempText1.TabIndex = 86
        Me.Label_TempText1.Text = "1st inverter:"
        '
        'ComboBoxDATASOURCE
        '
        Me.ComboBoxDATASOURCE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDATASOURCE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDATASOURCE.FormattingEnabled = True
        Me.ComboBoxDATASOURCE.Items.AddRange(New Object() {"Test values", "HUAWEI SUN2000", "FRONIUS GEN24", "GARBENIX.mini Server", "Universal Modbus TCP", "SMA SunnyBoy/Tripower"})
        Me.ComboBoxDATASOURCE.Location = New System.Drawing.Point(210, 94)
        Me.ComboBoxDATASOURCE.Name = "ComboBoxDATASOURCE"
        Me.ComboBoxDATASOURCE.Size = New System.Drawing.Size(344, 39)
        Me.ComboBoxDATASOURCE.TabIndex = 89
        Me.ComboBoxDATASOURCE.Text = "Test values"
        '
        'TextBoxINVIP1
        '
        Me.TextBoxINVIP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVIP1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVIP1.Location = New System.Drawing.Point(210, 164)
        Me.TextBoxINVIP1.Name = "TextBoxINVIP1"
        Me.TextBoxINVIP1.Size = New System.Drawing.Size(271, 38)
        Me.TextBoxINVIP1.TabIndex = 90
        Me.TextBoxINVIP1.Text = "192.168.178.123"
        '
        'TextBoxINVIP2
        '
        Me.TextBoxINVIP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVIP2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVIP2.Location = New System.Drawing.Point(210, 208)
        Me.TextBoxINVIP2.Name = "TextBoxINVIP2"
        Me.TextBoxINVIP2.Size = New System.Drawing.Size(271, 38)
        Me.TextBoxINVIP2.TabIndex = 91
        '
        'TextBoxINVIP3
        '
        Me.TextBoxINVIP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVIP3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVIP3.Location = New System.Drawing.Point(210, 252)
        Me.TextBoxINVIP3.Name = "TextBoxINVIP3"
        Me.TextBoxINVIP3.Size = New System.Drawing.Size(271, 38)
        Me.TextBoxINVIP3.TabIndex = 92
        '
        'Label_TempText2
        '
        Me.Label_TempText2.AutoSize = True
        Me.Label_TempText2.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempText2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempText2.ForeColor = System.Drawing.Color.White
        Me.Label_TempText2.Location = New System.Drawing.Point(30, 211)
        Me.Label_TempText2.Name = "Label_TempText2"
        Me.Label_TempText2.Size = New System.Drawing.Size(160, 31)
        Me.Label_TempText2.TabIndex = 93
        Me.Label_TempText2.Text = "2nd inverter:"
        '
        'Label_TempText3
        '
        Me.Label_TempText3.AutoSize = True
        Me.Label_TempText3.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempText3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempText3.ForeColor = System.Drawing.Color.White
        Me.Label_TempText3.Location = New System.Drawing.Point(30, 255)
        Me.Label_TempText3.Name = "Label_TempText3"
        Me.Label_TempText3.Size = New System.Drawing.Size(154, 31)
        Me.Label_TempText3.TabIndex = 94
        Me.Label_TempText3.Text = "3rd inverter:"
        '
        'LabelMBID
        '
        Me.LabelMBID.AutoSize = True
        Me.LabelMBID.BackColor = System.Drawing.Color.Transparent
        Me.LabelMBID.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMBID.ForeColor = System.Drawing.Color.White
        Me.LabelMBID.Location = New System.Drawing.Point(484, 146)
        Me.LabelMBID.Name = "LabelMBID"
        Me.LabelMBID.Size = New System.Drawing.Size(68, 16)
        Me.LabelMBID.TabIndex = 95
        Me.LabelMBID.Text = "Modbus-ID"
        '
        'NumericUpDownMB1
        '
        Me.NumericUpDownMB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownMB1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownMB1.Location = New System.Drawing.Point(487, 165)
        Me.NumericUpDownMB1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownMB1.Name = "NumericUpDownMB1"
        Me.NumericUpDownMB1.Size = New System.Drawing.Size(67, 38)
        Me.NumericUpDownMB1.TabIndex = 96
        Me.NumericUpDownMB1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownMB1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownMB2
        '
        Me.NumericUpDownMB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownMB2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownMB2.Location = New System.Drawing.Point(487, 209)
        Me.NumericUpDownMB2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownMB2.Name = "NumericUpDownMB2"
        Me.NumericUpDownMB2.Size = New System.Drawing.Size(67, 38)
        Me.NumericUpDownMB2.TabIndex = 97
        Me.NumericUpDownMB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownMB2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownMB3
        '
        Me.NumericUpDownMB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownMB3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownMB3.Location = New System.Drawing.Point(487, 252)
        Me.NumericUpDownMB3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownMB3.Name = "NumericUpDownMB3"
        Me.NumericUpDownMB3.Size = New System.Drawing.Size(67, 38)
        Me.NumericUpDownMB3.TabIndex = 98
        Me.NumericUpDownMB3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownMB3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownString3
        '
        Me.NumericUpDownString3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownString3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownString3.Location = New System.Drawing.Point(561, 252)
        Me.NumericUpDownString3.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownString3.Name = "NumericUpDownString3"
        Me.NumericUpDownString3.Size = New System.Drawing.Size(54, 38)
        Me.NumericUpDownString3.TabIndex = 102
        Me.NumericUpDownString3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownString3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownString2
        '
        Me.NumericUpDownString2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownString2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownString2.Location = New System.Drawing.Point(561, 209)
        Me.NumericUpDownString2.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownString2.Name = "NumericUpDownString2"
        Me.NumericUpDownString2.Size = New System.Drawing.Size(54, 38)
        Me.NumericUpDownString2.TabIndex = 101
        Me.NumericUpDownString2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownString2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownString1
        '
        Me.NumericUpDownString1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownString1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownString1.Location = New System.Drawing.Point(561, 165)
        Me.NumericUpDownString1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDownString1.Name = "NumericUpDownString1"
        Me.NumericUpDownString1.Size = New System.Drawing.Size(54, 38)
        Me.NumericUpDownString1.TabIndex = 100
        Me.NumericUpDownString1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownString1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelStrings
        '
        Me.LabelStrings.AutoSize = True
        Me.LabelStrings.BackColor = System.Drawing.Color.Transparent
        Me.LabelStrings.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStrings.ForeColor = System.Drawing.Color.White
        Me.LabelStrings.Location = New System.Drawing.Point(558, 146)
        Me.LabelStrings.Name = "LabelStrings"
        Me.LabelStrings.Size = New System.Drawing.Size(44, 16)
        Me.LabelStrings.TabIndex = 99
        Me.LabelStrings.Text = "Strings"
        '
        'TextBoxINVName3
        '
        Me.TextBoxINVName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVName3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVName3.Location = New System.Drawing.Point(622, 253)
        Me.TextBoxINVName3.Name = "TextBoxINVName3"
        Me.TextBoxINVName3.Size = New System.Drawing.Size(281, 38)
        Me.TextBoxINVName3.TabIndex = 106
        '
        'TextBoxINVName2
        '
        Me.TextBoxINVName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVName2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVName2.Location = New System.Drawing.Point(622, 209)
        Me.TextBoxINVName2.Name = "TextBoxINVName2"
        Me.TextBoxINVName2.Size = New System.Drawing.Size(281, 38)
        Me.TextBoxINVName2.TabIndex = 105
        '
        'TextBoxINVName1
        '
        Me.TextBoxINVName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxINVName1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxINVName1.Location = New System.Drawing.Point(622, 165)
        Me.TextBoxINVName1.Name = "TextBoxINVName1"
        Me.TextBoxINVName1.Size = New System.Drawing.Size(281, 38)
        Me.TextBoxINVName1.TabIndex = 104
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.White
        Me.LabelName.Location = New System.Drawing.Point(619, 146)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(149, 16)
        Me.LabelName.TabIndex = 103
        Me.LabelName.Text = "Name(s) of your inverter(s)"
        '
        'LabelIPOFInverter
        '
        Me.LabelIPOFInverter.AutoSize = True
        Me.LabelIPOFInverter.BackColor = System.Drawing.Color.Transparent
        Me.LabelIPOFInverter.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIPOFInverter.ForeColor = System.Drawing.Color.White
        Me.LabelIPOFInverter.Location = New System.Drawing.Point(207, 146)
        Me.LabelIPOFInverter.Name = "LabelIPOFInverter"
        Me.LabelIPOFInverter.Size = New System.Drawing.Size(208, 16)
        Me.LabelIPOFInverter.TabIndex = 107
        Me.LabelIPOFInverter.Text = "IP  (Fronius 3x, Huawei DongleA05 1x)"
        '
        'CheckBoxRECORDSTRINGDATA
        '
        Me.CheckBoxRECORDSTRINGDATA.AutoSize = True
        Me.CheckBoxRECORDSTRINGDATA.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBoxRECORDSTRINGDATA.ForeColor = System.Drawing.Color.White
        Me.CheckBoxRECORDSTRINGDATA.Location = New System.Drawing.Point(641, 97)
        Me.CheckBoxRECORDSTRINGDATA.Name = "CheckBoxRECORDSTRINGDATA"
        Me.CheckBoxRECORDSTRINGDATA.Size = New System.Drawing.Size(243, 35)
        Me.CheckBoxRECORDSTRINGDATA.TabIndex = 108
        Me.CheckBoxRECORDSTRINGDATA.Text = "Record string data"
        Me.CheckBoxRECORDSTRINGDATA.UseVisualStyleBackColor = True
        '
        'ButtonSUREPLUS
        '
        Me.ButtonSUREPLUS.BackColor = System.Drawing.Color.OrangeRed
        Me.ButtonSUREPLUS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSUREPLUS.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSUREPLUS.ForeColor = System.Drawing.Color.White
        Me.ButtonSUREPLUS.Location = New System.Drawing.Point(948, 87)
        Me.ButtonSUREPLUS.Name = "ButtonSUREPLUS"
        Me.ButtonSUREPLUS.Size = New System.Drawing.Size(299, 100)
        Me.ButtonSUREPLUS.TabIndex = 110
        Me.ButtonSUREPLUS.Text = "Surplus"
        Me.ButtonSUREPLUS.UseVisualStyleBackColor = False
        '
        'ButtonGOE
        '
        Me.ButtonGOE.BackColor = System.Drawing.Color.Orange
        Me.ButtonGOE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGOE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGOE.ForeColor = System.Drawing.Color.White
        Me.ButtonGOE.Location = New System.Drawing.Point(948, 192)
        Me.ButtonGOE.Name = "ButtonGOE"
        Me.ButtonGOE.Size = New System.Drawing.Size(299, 100)
        Me.ButtonGOE.TabIndex = 111
        Me.ButtonGOE.Text = "Go-e Wallbox"
        Me.ButtonGOE.UseVisualStyleBackColor = False
        '
        'TextBoxTITLE
        '
        Me.TextBoxTITLE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTITLE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxTITLE.Location = New System.Drawing.Point(210, 428)
        Me.TextBoxTITLE.Name = "TextBoxTITLE"
        Me.TextBoxTITLE.Size = New System.Drawing.Size(344, 38)
        Me.TextBoxTITLE.TabIndex = 113
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.BackColor = System.Drawing.Color.Transparent
        Me.LabelTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitle.ForeColor = System.Drawing.Color.White
        Me.LabelTitle.Location = New System.Drawing.Point(30, 430)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(69, 31)
        Me.LabelTitle.TabIndex = 112
        Me.LabelTitle.Text = "Title:"
        '
        'LabelBasicSettings
        '
        Me.LabelBasicSettings.AutoSize = True
        Me.LabelBasicSettings.BackColor = System.Drawing.Color.Transparent
        Me.LabelBasicSettings.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBasicSettings.ForeColor = System.Drawing.Color.Orange
        Me.LabelBasicSettings.Location = New System.Drawing.Point(30, 388)
        Me.LabelBasicSettings.Name = "LabelBasicSettings"
        Me.LabelBasicSettings.Size = New System.Drawing.Size(181, 31)
        Me.LabelBasicSettings.TabIndex = 114
        Me.LabelBasicSettings.Text = "Basic Settings"
        '
        'NumericUpDownBATTCAPACITY
        '
        Me.NumericUpDownBATTCAPACITY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownBATTCAPACITY.DecimalPlaces = 2
        Me.NumericUpDownBATTCAPACITY.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownBATTCAPACITY.Location = New System.Drawing.Point(622, 296)
        Me.NumericUpDownBATTCAPACITY.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownBATTCAPACITY.Name = "NumericUpDownBATTCAPACITY"
        Me.NumericUpDownBATTCAPACITY.Size = New System.Drawing.Size(88, 38)
        Me.NumericUpDownBATTCAPACITY.TabIndex = 115
        Me.NumericUpDownBATTCAPACITY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownBATTCAPACITY.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'LabelBattcap
        '
        Me.LabelBattcap.AutoSize = True
        Me.LabelBattcap.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattcap.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattcap.ForeColor = System.Drawing.Color.White
        Me.LabelBattcap.Location = New System.Drawing.Point(345, 298)
        Me.LabelBattcap.Name = "LabelBattcap"
        Me.LabelBattcap.Size = New System.Drawing.Size(261, 31)
        Me.LabelBattcap.TabIndex = 116
        Me.LabelBattcap.Text = "Battery kWh capacity:"
        '
        'CheckBoxBATTERYAVAILABLE
        '
        Me.CheckBoxBATTERYAVAILABLE.AutoSize = True
        Me.CheckBoxBATTERYAVAILABLE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBoxBATTERYAVAILABLE.ForeColor = System.Drawing.Color.White
        Me.CheckBoxBATTERYAVAILABLE.Location = New System.Drawing.Point(36, 298)
        Me.CheckBoxBATTERYAVAILABLE.Name = "CheckBoxBATTERYAVAILABLE"
        Me.CheckBoxBATTERYAVAILABLE.Size = New System.Drawing.Size(221, 35)
        Me.CheckBoxBATTERYAVAILABLE.TabIndex = 119
        Me.CheckBoxBATTERYAVAILABLE.Text = "Battery available"
        Me.CheckBoxBATTERYAVAILABLE.UseVisualStyleBackColor = True
        '
        'CheckBoxSMARTMETERAVAILABLE
        '
        Me.CheckBoxSMARTMETERAVAILABLE.AutoSize = True
        Me.CheckBoxSMARTMETERAVAILABLE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBoxSMARTMETERAVAILABLE.ForeColor = System.Drawing.Color.White
        Me.CheckBoxSMARTMETERAVAILABLE.Location = New System.Drawing.Point(36, 336)
        Me.CheckBoxSMARTMETERAVAILABLE.Name = "CheckBoxSMARTMETERAVAILABLE"
        Me.CheckBoxSMARTMETERAVAILABLE.Size = New System.Drawing.Size(274, 35)
        Me.CheckBoxSMARTMETERAVAILABLE.TabIndex = 120
        Me.CheckBoxSMARTMETERAVAILABLE.Text = "Smartmeter available"
        Me.CheckBoxSMARTMETERAVAILABLE.UseVisualStyleBackColor = True
        '
        'NumericUpDownSMPLUSBATTModbusID
        '
        Me.NumericUpDownSMPLUSBATTModbusID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSMPLUSBATTModbusID.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownSMPLUSBATTModbusID.Location = New System.Drawing.Point(622, 339)
        Me.NumericUpDownSMPLUSBATTModbusID.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownSMPLUSBATTModbusID.Name = "NumericUpDownSMPLUSBATTModbusID"
        Me.NumericUpDownSMPLUSBATTModbusID.Size = New System.Drawing.Size(88, 38)
        Me.NumericUpDownSMPLUSBATTModbusID.TabIndex = 121
        Me.NumericUpDownSMPLUSBATTModbusID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownSMPLUSBATTModbusID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelSMPLUSBATTModbusID
        '
        Me.LabelSMPLUSBATTModbusID.AutoSize = True
        Me.LabelSMPLUSBATTModbusID.BackColor = System.Drawing.Color.Transparent
        Me.LabelSMPLUSBATTModbusID.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSMPLUSBATTModbusID.ForeColor = System.Drawing.Color.White
        Me.LabelSMPLUSBATTModbusID.Location = New System.Drawing.Point(345, 339)
        Me.LabelSMPLUSBATTModbusID.Name = "LabelSMPLUSBATTModbusID"
        Me.LabelSMPLUSBATTModbusID.Size = New System.Drawing.Size(268, 31)
        Me.LabelSMPLUSBATTModbusID.TabIndex = 122
        Me.LabelSMPLUSBATTModbusID.Text = "SM+BATT Modbus ID:"
        '
        'Label_samemodbusiddescription
        '
        Me.Label_samemodbusiddescription.AutoSize = True
        Me.Label_samemodbusiddescription.BackColor = System.Drawing.Color.Transparent
        Me.Label_samemodbusiddescription.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_samemodbusiddescription.ForeColor = System.Drawing.Color.White
        Me.Label_samemodbusiddescription.Location = New System.Drawing.Point(348, 370)
        Me.Label_samemodbusiddescription.Name = "Label_samemodbusiddescription"
        Me.Label_samemodbusiddescription.Size = New System.Drawing.Size(226, 16)
        Me.Label_samemodbusiddescription.TabIndex = 123
        Me.Label_samemodbusiddescription.Text = "(same Modbus ID as your master inverter)"
        '
        'LabelBalconyIP
        '
        Me.LabelBalconyIP.AutoSize = True
        Me.LabelBalconyIP.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalconyIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalconyIP.ForeColor = System.Drawing.Color.White
        Me.LabelBalconyIP.Location = New System.Drawing.Point(207, 499)
        Me.LabelBalconyIP.Name = "LabelBalconyIP"
        Me.LabelBalconyIP.Size = New System.Drawing.Size(61, 16)
        Me.LabelBalconyIP.TabIndex = 129
        Me.LabelBalconyIP.Text = "IP address"
        '
        'LabelBalcony2
        '
        Me.LabelBalcony2.AutoSize = True
        Me.LabelBalcony2.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalcony2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalcony2.ForeColor = System.Drawing.Color.White
        Me.LabelBalcony2.Location = New System.Drawing.Point(30, 564)
        Me.LabelBalcony2.Name = "LabelBalcony2"
        Me.LabelBalcony2.Size = New System.Drawing.Size(160, 31)
        Me.LabelBalcony2.TabIndex = 128
        Me.LabelBalcony2.Text = "2nd balcony:"
        '
        'TextBoxBALCONYIP2
        '
        Me.TextBoxBALCONYIP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYIP2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYIP2.Location = New System.Drawing.Point(210, 561)
        Me.TextBoxBALCONYIP2.Name = "TextBoxBALCONYIP2"
        Me.TextBoxBALCONYIP2.Size = New System.Drawing.Size(207, 38)
        Me.TextBoxBALCONYIP2.TabIndex = 127
        '
        'TextBoxBALCONYIP1
        '
        Me.TextBoxBALCONYIP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYIP1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYIP1.Location = New System.Drawing.Point(210, 518)
        Me.TextBoxBALCONYIP1.Name = "TextBoxBALCONYIP1"
        Me.TextBoxBALCONYIP1.Size = New System.Drawing.Size(207, 38)
        Me.TextBoxBALCONYIP1.TabIndex = 126
        Me.TextBoxBALCONYIP1.Text = "192.168.178.123"
        '
        'LabelBalcony
        '
        Me.LabelBalcony.AutoSize = True
        Me.LabelBalcony.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalcony.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalcony.ForeColor = System.Drawing.Color.Orange
        Me.LabelBalcony.Location = New System.Drawing.Point(30, 475)
        Me.LabelBalcony.Name = "LabelBalcony"
        Me.LabelBalcony.Size = New System.Drawing.Size(109, 31)
        Me.LabelBalcony.TabIndex = 125
        Me.LabelBalcony.Text = "Balcony"
        '
        'LabelBalcony1
        '
        Me.LabelBalcony1.AutoSize = True
        Me.LabelBalcony1.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalcony1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalcony1.ForeColor = System.Drawing.Color.White
        Me.LabelBalcony1.Location = New System.Drawing.Point(30, 521)
        Me.LabelBalcony1.Name = "LabelBalcony1"
        Me.LabelBalcony1.Size = New System.Drawing.Size(150, 31)
        Me.LabelBalcony1.TabIndex = 124
        Me.LabelBalcony1.Text = "1st balcony:"
        '
        'ComboBoxBALCONYDevice1
        '
        Me.ComboBoxBALCONYDevice1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxBALCONYDevice1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxBALCONYDevice1.FormattingEnabled = True
        Me.ComboBoxBALCONYDevice1.Items.AddRange(New Object() {"-", "myStrom", "PLUS Plug S", "Plug S", "PRO/PLUS 1-4 PM (0)", "PRO/PLUS 2-4 PM (1)", "PRO/PLUS 3-4 PM (2)", "PRO/PLUS 4 PM (3)", "PRO 3EM", "Mini PM (0)", "Mini PM (1)", "EM (0)", "EM (1)", "GARBENIX.Server InputPower", "PRO EM 50"})
        Me.ComboBoxBALCONYDevice1.Location = New System.Drawing.Point(423, 517)
        Me.ComboBoxBALCONYDevice1.Name = "ComboBoxBALCONYDevice1"
        Me.ComboBoxBALCONYDevice1.Size = New System.Drawing.Size(320, 39)
        Me.ComboBoxBALCONYDevice1.TabIndex = 130
        Me.ComboBoxBALCONYDevice1.Text = "-"
        '
        'ComboBoxBALCONYDevice2
        '
        Me.ComboBoxBALCONYDevice2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxBALCONYDevice2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxBALCONYDevice2.FormattingEnabled = True
        Me.ComboBoxBALCONYDevice2.Items.AddRange(New Object() {"-", "myStrom", "PLUS Plug S", "Plug S", "PRO/PLUS 1-4 PM (0)", "PRO/PLUS 2-4 PM (1)", "PRO/PLUS 3-4 PM (2)", "PRO/PLUS 4 PM (3)", "PRO 3EM", "Mini PM (0)", "Mini PM (1)", "EM (0)", "EM (1)", "GARBENIX.Server InputPower", "PRO EM 50"})
        Me.ComboBoxBALCONYDevice2.Location = New System.Drawing.Point(423, 561)
        Me.ComboBoxBALCONYDevice2.Name = "ComboBoxBALCONYDevice2"
        Me.ComboBoxBALCONYDevice2.Size = New System.Drawing.Size(320, 39)
        Me.ComboBoxBALCONYDevice2.TabIndex = 131
        Me.ComboBoxBALCONYDevice2.Text = "-"
        '
        'LabelBalconyDevice
        '
        Me.LabelBalconyDevice.AutoSize = True
        Me.LabelBalconyDevice.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalconyDevice.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalconyDevice.ForeColor = System.Drawing.Color.White
        Me.LabelBalconyDevice.Location = New System.Drawing.Point(423, 498)
        Me.LabelBalconyDevice.Name = "LabelBalconyDevice"
        Me.LabelBalconyDevice.Size = New System.Drawing.Size(140, 16)
        Me.LabelBalconyDevice.TabIndex = 132
        Me.LabelBalconyDevice.Text = "Shelly or myStrom device"
        '
        'ButtonTESTBALCONY
        '
        Me.ButtonTESTBALCONY.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTESTBALCONY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTESTBALCONY.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTESTBALCONY.ForeColor = System.Drawing.Color.White
        Me.ButtonTESTBALCONY.Location = New System.Drawing.Point(1048, 518)
        Me.ButtonTESTBALCONY.Name = "ButtonTESTBALCONY"
        Me.ButtonTESTBALCONY.Size = New System.Drawing.Size(199, 125)
        Me.ButtonTESTBALCONY.TabIndex = 133
        Me.ButtonTESTBALCONY.Text = "Test"
        Me.ButtonTESTBALCONY.UseVisualStyleBackColor = False
        '
        'ButtonTESTINVERTER
        '
        Me.ButtonTESTINVERTER.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTESTINVERTER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTESTINVERTER.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTESTINVERTER.ForeColor = System.Drawing.Color.White
        Me.ButtonTESTINVERTER.Location = New System.Drawing.Point(716, 296)
        Me.ButtonTESTINVERTER.Name = "ButtonTESTINVERTER"
        Me.ButtonTESTINVERTER.Size = New System.Drawing.Size(187, 81)
        Me.ButtonTESTINVERTER.TabIndex = 134
        Me.ButtonTESTINVERTER.Text = "Test"
        Me.ButtonTESTINVERTER.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(748, 499)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 16)
        Me.Label19.TabIndex = 137
        Me.Label19.Text = "Name"
        '
        'TextBoxBALCONYNAME2
        '
        Me.TextBoxBALCONYNAME2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYNAME2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYNAME2.Location = New System.Drawing.Point(751, 561)
        Me.TextBoxBALCONYNAME2.Name = "TextBoxBALCONYNAME2"
        Me.TextBoxBALCONYNAME2.Size = New System.Drawing.Size(291, 38)
        Me.TextBoxBALCONYNAME2.TabIndex = 136
        '
        'TextBoxBALCONYNAME1
        '
        Me.TextBoxBALCONYNAME1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYNAME1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYNAME1.Location = New System.Drawing.Point(751, 518)
        Me.TextBoxBALCONYNAME1.Name = "TextBoxBALCONYNAME1"
        Me.TextBoxBALCONYNAME1.Size = New System.Drawing.Size(291, 38)
        Me.TextBoxBALCONYNAME1.TabIndex = 135
        '
        'Button_Use
        '
        Me.Button_Use.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_Use.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Use.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Use.ForeColor = System.Drawing.Color.White
        Me.Button_Use.Location = New System.Drawing.Point(561, 94)
        Me.Button_Use.Name = "Button_Use"
        Me.Button_Use.Size = New System.Drawing.Size(54, 39)
        Me.Button_Use.TabIndex = 138
        Me.Button_Use.Text = "Set"
        Me.Button_Use.UseVisualStyleBackColor = False
        '
        'Panel_Progress
        '
        Me.Panel_Progress.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel_Progress.ForeColor = System.Drawing.Color.Gray
        Me.Panel_Progress.Location = New System.Drawing.Point(3, 3)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(121, 22)
        Me.Panel_Progress.TabIndex = 680
        Me.Panel_Progress.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel_Progress)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(775, 386)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(129, 30)
        Me.Panel1.TabIndex = 681
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(5, 6)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(518, 75)
        Me.Panel_Back.TabIndex = 682
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(21, 24)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 62
        Me.PictureBox_Back.TabStop = False
        '
        'Label_ModbusPort
        '
        Me.Label_ModbusPort.AutoSize = True
        Me.Label_ModbusPort.BackColor = System.Drawing.Color.Transparent
        Me.Label_ModbusPort.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ModbusPort.ForeColor = System.Drawing.Color.White
        Me.Label_ModbusPort.Location = New System.Drawing.Point(1146, 19)
        Me.Label_ModbusPort.Name = "Label_ModbusPort"
        Me.Label_ModbusPort.Size = New System.Drawing.Size(101, 16)
        Me.Label_ModbusPort.TabIndex = 683
        Me.Label_ModbusPort.Text = "Modbus Port: 502"
        Me.Label_ModbusPort.Visible = False
        '
        'CheckBox_SleepTimeNoDC
        '
        Me.CheckBox_SleepTimeNoDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_SleepTimeNoDC.ForeColor = System.Drawing.Color.White
        Me.CheckBox_SleepTimeNoDC.Location = New System.Drawing.Point(570, 414)
        Me.CheckBox_SleepTimeNoDC.Name = "CheckBox_SleepTimeNoDC"
        Me.CheckBox_SleepTimeNoDC.Size = New System.Drawing.Size(372, 73)
        Me.CheckBox_SleepTimeNoDC.TabIndex = 684
        Me.CheckBox_SleepTimeNoDC.Text = "Auto Screen Brightness "
        Me.CheckBox_SleepTimeNoDC.UseVisualStyleBackColor = True
        '
        'CheckBox_ShowRealHouseLoad
        '
        Me.CheckBox_ShowRealHouseLoad.AutoSize = True
        Me.CheckBox_ShowRealHouseLoad.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_ShowRealHouseLoad.ForeColor = System.Drawing.Color.White
        Me.CheckBox_ShowRealHouseLoad.Location = New System.Drawing.Point(421, 660)
        Me.CheckBox_ShowRealHouseLoad.Name = "CheckBox_ShowRealHouseLoad"
        Me.CheckBox_ShowRealHouseLoad.Size = New System.Drawing.Size(826, 35)
        Me.CheckBox_ShowRealHouseLoad.TabIndex = 685
        Me.CheckBox_ShowRealHouseLoad.Text = "Add the balcony yield to the main yield and show the real house load"
        Me.CheckBox_ShowRealHouseLoad.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip_Screenshots
        '
        Me.ContextMenuStrip_Screenshots.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendScreenshotToXxxyourmailcomToolStripMenuItem})
        Me.ContextMenuStrip_Screenshots.Name = "ContextMenuStrip_Screenshots"
        Me.ContextMenuStrip_Screenshots.Size = New System.Drawing.Size(657, 48)
        '
        'SendScreenshotToXxxyourmailcomToolStripMenuItem
        '
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Image = My.Resources.Resources.foto
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Name = "SendScreenshotToXxxyourmailcomToolStripMenuItem"
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Size = New System.Drawing.Size(656, 44)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to xxx@yourmail.com"
        '
        'ComboBox_Sprache
        '
        Me.ComboBox_Sprache.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_Sprache.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_Sprache.FormattingEnabled = True
        Me.ComboBox_Sprache.Items.AddRange(New Object() {"english", "deutsch"})
        Me.ComboBox_Sprache.Location = New System.Drawing.Point(1103, 42)
        Me.ComboBox_Sprache.Name = "ComboBox_Sprache"
        Me.ComboBox_Sprache.Size = New System.Drawing.Size(144, 39)
        Me.ComboBox_Sprache.TabIndex = 686
        Me.ComboBox_Sprache.Text = "english"
        '
        'Label_Language
        '
        Me.Label_Language.AutoSize = True
        Me.Label_Language.BackColor = System.Drawing.Color.Transparent
        Me.Label_Language.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Language.ForeColor = System.Drawing.Color.White
        Me.Label_Language.Location = New System.Drawing.Point(952, 45)
        Me.Label_Language.Name = "Label_Language"
        Me.Label_Language.Size = New System.Drawing.Size(132, 31)
        Me.Label_Language.TabIndex = 687
        Me.Label_Language.Text = "Language:"
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 655)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'TextBoxBALCONYNAME3
        '
        Me.TextBoxBALCONYNAME3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYNAME3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYNAME3.Location = New System.Drawing.Point(751, 605)
        Me.TextBoxBALCONYNAME3.Name = "TextBoxBALCONYNAME3"
        Me.TextBoxBALCONYNAME3.Size = New System.Drawing.Size(291, 38)
        Me.TextBoxBALCONYNAME3.TabIndex = 706
        '
        'ComboBoxBALCONYDevice3
        '
        Me.ComboBoxBALCONYDevice3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxBALCONYDevice3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxBALCONYDevice3.FormattingEnabled = True
        Me.ComboBoxBALCONYDevice3.Items.AddRange(New Object() {"-", "myStrom", "PLUS Plug S", "Plug S", "PRO/PLUS 1-4 PM (0)", "PRO/PLUS 2-4 PM (1)", "PRO/PLUS 3-4 PM (2)", "PRO/PLUS 4 PM (3)", "PRO 3EM", "Mini PM (0)", "Mini PM (1)", "EM (0)", "EM (1)", "GARBENIX.Server InputPower", "PRO EM 50"})
        Me.ComboBoxBALCONYDevice3.Location = New System.Drawing.Point(423, 605)
        Me.ComboBoxBALCONYDevice3.Name = "ComboBoxBALCONYDevice3"
        Me.ComboBoxBALCONYDevice3.Size = New System.Drawing.Size(320, 39)
        Me.ComboBoxBALCONYDevice3.TabIndex = 705
        Me.ComboBoxBALCONYDevice3.Text = "-"
        '
        'LabelBalcony3
        '
        Me.LabelBalcony3.AutoSize = True
        Me.LabelBalcony3.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalcony3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalcony3.ForeColor = System.Drawing.Color.White
        Me.LabelBalcony3.Location = New System.Drawing.Point(30, 608)
        Me.LabelBalcony3.Name = "LabelBalcony3"
        Me.LabelBalcony3.Size = New System.Drawing.Size(160, 31)
        Me.LabelBalcony3.TabIndex = 704
        Me.LabelBalcony3.Text = "2nd balcony:"
        '
        'TextBoxBALCONYIP3
        '
        Me.TextBoxBALCONYIP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBALCONYIP3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxBALCONYIP3.Location = New System.Drawing.Point(210, 605)
        Me.TextBoxBALCONYIP3.Name = "TextBoxBALCONYIP3"
        Me.TextBoxBALCONYIP3.Size = New System.Drawing.Size(207, 38)
        Me.TextBoxBALCONYIP3.TabIndex = 703
        '
        'Button_ModbusConfig
        '
        Me.Button_ModbusConfig.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_ModbusConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ModbusConfig.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ModbusConfig.ForeColor = System.Drawing.Color.White
        Me.Button_ModbusConfig.Location = New System.Drawing.Point(622, 51)
        Me.Button_ModbusConfig.Name = "Button_ModbusConfig"
        Me.Button_ModbusConfig.Size = New System.Drawing.Size(282, 82)
        Me.Button_ModbusConfig.TabIndex = 707
        Me.Button_ModbusConfig.Text = "Universal Modbus Parameter"
        Me.Button_ModbusConfig.UseVisualStyleBackColor = False
        Me.Button_ModbusConfig.Visible = False
        '
        'Button_Awattar
        '
        Me.Button_Awattar.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_Awattar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Awattar.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Awattar.ForeColor = System.Drawing.Color.White
        Me.Button_Awattar.Location = New System.Drawing.Point(948, 297)
        Me.Button_Awattar.Name = "Button_Awattar"
        Me.Button_Awattar.Size = New System.Drawing.Size(299, 100)
        Me.Button_Awattar.TabIndex = 708
        Me.Button_Awattar.Text = "Hourly Prices"
        Me.Button_Awattar.UseVisualStyleBackColor = False
        '
        'Button_P1
        '
        Me.Button_P1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_P1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_P1.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_P1.ForeColor = System.Drawing.Color.White
        Me.Button_P1.Location = New System.Drawing.Point(351, 296)
        Me.Button_P1.Name = "Button_P1"
        Me.Button_P1.Size = New System.Drawing.Size(359, 81)
        Me.Button_P1.TabIndex = 710
        Me.Button_P1.Text = "P1 Meter n/a"
        Me.Button_P1.UseVisualStyleBackColor = False
        Me.Button_P1.Visible = False
        '
        'PanelP1
        '
        Me.PanelP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelP1.Controls.Add(Me.PictureBoxP1)
        Me.PanelP1.Controls.Add(Me.Button_P1Disable)
        Me.PanelP1.Controls.Add(Me.Button_P1Enable)
        Me.PanelP1.Controls.Add(Me.TextBox_P1IP)
        Me.PanelP1.Controls.Add(Me.Label_P1IP)
        Me.PanelP1.ForeColor = System.Drawing.Color.White
        Me.PanelP1.Location = New System.Drawing.Point(350, 383)
        Me.PanelP1.Name = "PanelP1"
        Me.PanelP1.Size = New System.Drawing.Size(553, 310)
        Me.PanelP1.TabIndex = 711
        Me.PanelP1.Visible = False
        '
        'PictureBoxP1
        '
        Me.PictureBoxP1.Image = My.Resources.Resources.P1
        Me.PictureBoxP1.Location = New System.Drawing.Point(3, 64)
        Me.PictureBoxP1.Name = "PictureBoxP1"
        Me.PictureBoxP1.Size = New System.Drawing.Size(186, 221)
        Me.PictureBoxP1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxP1.TabIndex = 137
        Me.PictureBoxP1.TabStop = False
        '
        'Button_P1Disable
        '
        Me.Button_P1Disable.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_P1Disable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_P1Disable.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_P1Disable.ForeColor = System.Drawing.Color.White
        Me.Button_P1Disable.Location = New System.Drawing.Point(195, 185)
        Me.Button_P1Disable.Name = "Button_P1Disable"
        Me.Button_P1Disable.Size = New System.Drawing.Size(335, 100)
        Me.Button_P1Disable.TabIndex = 136
        Me.Button_P1Disable.Text = "disable P1 Meter"
        Me.Button_P1Disable.UseVisualStyleBackColor = False
        '
        'Button_P1Enable
        '
        Me.Button_P1Enable.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_P1Enable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_P1Enable.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold)
        Me.Button_P1Enable.ForeColor = System.Drawing.Color.White
        Me.Button_P1Enable.Location = New System.Drawing.Point(195, 76)
        Me.Button_P1Enable.Name = "Button_P1Enable"
        Me.Button_P1Enable.Size = New System.Drawing.Size(335, 100)
        Me.Button_P1Enable.TabIndex = 135
        Me.Button_P1Enable.Text = "enable P1 Meter"
        Me.Button_P1Enable.UseVisualStyleBackColor = False
        '
        'TextBox_P1IP
        '
        Me.TextBox_P1IP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_P1IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBox_P1IP.Location = New System.Drawing.Point(195, 28)
        Me.TextBox_P1IP.Name = "TextBox_P1IP"
        Me.TextBox_P1IP.Size = New System.Drawing.Size(205, 38)
        Me.TextBox_P1IP.TabIndex = 92
        Me.TextBox_P1IP.Text = "192.168.178.123"
        '
        'Label_P1IP
        '
        Me.Label_P1IP.AutoSize = True
        Me.Label_P1IP.BackColor = System.Drawing.Color.Transparent
        Me.Label_P1IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_P1IP.ForeColor = System.Drawing.Color.White
        Me.Label_P1IP.Location = New System.Drawing.Point(17, 30)
        Me.Label_P1IP.Name = "Label_P1IP"
        Me.Label_P1IP.Size = New System.Drawing.Size(154, 31)
        Me.Label_P1IP.TabIndex = 91
        Me.Label_P1IP.Text = "P1 Meter IP:"
        '
        'FRM_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Button_P1)
        Me.Controls.Add(Me.PanelP1)
        Me.Controls.Add(Me.Button_Awattar)
        Me.Controls.Add(Me.Button_ModbusConfig)
        Me.Controls.Add(Me.TextBoxBALCONYNAME3)
        Me.Controls.Add(Me.ComboBoxBALCONYDevice3)
        Me.Controls.Add(Me.LabelBalcony3)
        Me.Controls.Add(Me.TextBoxBALCONYIP3)
        Me.Controls.Add(Me.ButtonTESTANDSAVE)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Label_Language)
        Me.Controls.Add(Me.ComboBox_Sprache)
        Me.Controls.Add(Me.CheckBox_ShowRealHouseLoad)
        Me.Controls.Add(Me.Label_ModbusPort)
        Me.Controls.Add(Me.Panel_Back)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_Use)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBoxBALCONYNAME2)
        Me.Controls.Add(Me.TextBoxBALCONYNAME1)
        Me.Controls.Add(Me.ButtonTESTINVERTER)
        Me.Controls.Add(Me.ButtonTESTBALCONY)
        Me.Controls.Add(Me.ComboBoxBALCONYDevice2)
        Me.Controls.Add(Me.ComboBoxBALCONYDevice1)
        Me.Controls.Add(Me.LabelBalconyIP)
        Me.Controls.Add(Me.LabelBalcony2)
        Me.Controls.Add(Me.TextBoxBALCONYIP2)
        Me.Controls.Add(Me.TextBoxBALCONYIP1)
        Me.Controls.Add(Me.LabelBalcony)
        Me.Controls.Add(Me.LabelBalcony1)
        Me.Controls.Add(Me.Label_samemodbusiddescription)
        Me.Controls.Add(Me.LabelSMPLUSBATTModbusID)
        Me.Controls.Add(Me.NumericUpDownSMPLUSBATTModbusID)
        Me.Controls.Add(Me.CheckBoxSMARTMETERAVAILABLE)
        Me.Controls.Add(Me.CheckBoxBATTERYAVAILABLE)
        Me.Controls.Add(Me.LabelBattcap)
        Me.Controls.Add(Me.NumericUpDownBATTCAPACITY)
        Me.Controls.Add(Me.LabelBasicSettings)
        Me.Controls.Add(Me.TextBoxTITLE)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.ButtonGOE)
        Me.Controls.Add(Me.ButtonSUREPLUS)
        Me.Controls.Add(Me.CheckBoxRECORDSTRINGDATA)
        Me.Controls.Add(Me.LabelIPOFInverter)
        Me.Controls.Add(Me.TextBoxINVName3)
        Me.Controls.Add(Me.TextBoxINVName2)
        Me.Controls.Add(Me.TextBoxINVName1)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.NumericUpDownString3)
        Me.Controls.Add(Me.NumericUpDownString2)
        Me.Controls.Add(Me.NumericUpDownString1)
        Me.Controls.Add(Me.LabelStrings)
        Me.Controls.Add(Me.NumericUpDownMB3)
        Me.Controls.Add(Me.NumericUpDownMB2)
        Me.Controls.Add(Me.NumericUpDownMB1)
        Me.Controls.Add(Me.LabelMBID)
        Me.Controls.Add(Me.Label_TempText3)
        Me.Controls.Add(Me.Label_TempText2)
        Me.Controls.Add(Me.TextBoxINVIP3)
        Me.Controls.Add(Me.TextBoxINVIP2)
        Me.Controls.Add(Me.TextBoxINVIP1)
        Me.Controls.Add(Me.ComboBoxDATASOURCE)
        Me.Controls.Add(Me.Label_Datasource)
        Me.Controls.Add(Me.Label_TempText1)
        Me.Controls.Add(Me.Label_TestStatus)
        Me.Controls.Add(Me.LabelBalconyDevice)
        Me.Controls.Add(Me.CheckBox_SleepTimeNoDC)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Settings"
        CType(Me.NumericUpDownMB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownString3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownString2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownString1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBATTCAPACITY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSMPLUSBATTModbusID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelP1.ResumeLayout(False)
        Me.PanelP1.PerformLayout()
        CType(Me.PictureBoxP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
