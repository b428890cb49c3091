<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_Goe
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Goe))
        Me.ButtonTESTANDSAVE = New System.Windows.Forms.Button()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Button_Use = New System.Windows.Forms.Button()
        Me.ComboBoxGOEMode = New System.Windows.Forms.ComboBox()
        Me.LabelMod = New System.Windows.Forms.Label()
        Me.LabelGeneral = New System.Windows.Forms.Label()
        Me.TextBoxGOEIP = New System.Windows.Forms.TextBox()
        Me.Label_TempText1 = New System.Windows.Forms.Label()
        Me.CheckBoxFRC = New System.Windows.Forms.CheckBox()
        Me.CheckBox_NureinePhase = New System.Windows.Forms.CheckBox()
        Me.ButtonTEST = New System.Windows.Forms.Button()
        Me.ComboBox_TimeFrom = New System.Windows.Forms.ComboBox()
        Me.LabelCT = New System.Windows.Forms.Label()
        Me.Labelfrom = New System.Windows.Forms.Label()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.ComboBox_TimeTo = New System.Windows.Forms.ComboBox()
        Me.Panel_CH_Time = New System.Windows.Forms.Panel()
        Me.PictureBox_Batt = New System.Windows.Forms.PictureBox()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.Panel_BatterySOC = New System.Windows.Forms.Panel()
        Me.LabelBatt = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownSOCTO = New System.Windows.Forms.NumericUpDown()
        Me.LabelSOCBelow = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownSOCFROM = New System.Windows.Forms.NumericUpDown()
        Me.LabelSOCabove = New System.Windows.Forms.Label()
        Me.Panel_DCPower = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Hausreserve = New System.Windows.Forms.NumericUpDown()
        Me.LabelHR1 = New System.Windows.Forms.Label()
        Me.PictureBoxSOLAR = New System.Windows.Forms.PictureBox()
        Me.LabelDC = New System.Windows.Forms.Label()
        Me.Panel_Smartmeter = New System.Windows.Forms.Panel()
        Me.CheckBox_GOE_LOADIFBATTFULL = New System.Windows.Forms.CheckBox()
        Me.PictureBoxGRID = New System.Windows.Forms.PictureBox()
        Me.LabelGrid = New System.Windows.Forms.Label()
        Me.LabelMaxCurr = New System.Windows.Forms.Label()
        Me.ComboBox_MaxCurrent = New System.Windows.Forms.ComboBox()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.Panel_Price = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_PriceAmpere = New System.Windows.Forms.NumericUpDown()
        Me.Label_Price4 = New System.Windows.Forms.Label()
        Me.Label_Price3 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Price1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Price2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Price = New System.Windows.Forms.NumericUpDown()
        Me.Label_Price1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label_price = New System.Windows.Forms.Label()
        Me.CheckBox_FullChargeLater = New System.Windows.Forms.CheckBox()
        Me.Button_Awattar = New System.Windows.Forms.Button()
        Me.Panel_CH_Time.SuspendLayout()
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_BatterySOC.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSOCTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSOCFROM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DCPower.SuspendLayout()
        CType(Me.NumericUpDown_Hausreserve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Smartmeter.SuspendLayout()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Price.SuspendLayout()
        CType(Me.NumericUpDown_PriceAmpere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Price1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonTESTANDSAVE
        '
        Me.ButtonTESTANDSAVE.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTESTANDSAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTESTANDSAVE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTESTANDSAVE.ForeColor = System.Drawing.Color.White
        Me.ButtonTESTANDSAVE.Location = New System.Drawing.Point(948, 530)
        Me.ButtonTESTANDSAVE.Name = "ButtonTESTANDSAVE"
        Me.ButtonTESTANDSAVE.Size = New System.Drawing.Size(299, 110)
        Me.ButtonTESTANDSAVE.TabIndex = 144
        Me.ButtonTESTANDSAVE.Text = "Save & Restart"
        Me.ButtonTESTANDSAVE.UseVisualStyleBackColor = False
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(77, 24)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(136, 39)
        Me.Label_Titel.TabIndex = 142
        Me.Label_Titel.Text = "Settings"
        '
        'Button_Use
        '
        Me.Button_Use.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_Use.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Use.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Use.ForeColor = System.Drawing.Color.White
        Me.Button_Use.Location = New System.Drawing.Point(621, 289)
        Me.Button_Use.Name = "Button_Use"
        Me.Button_Use.Size = New System.Drawing.Size(120, 70)
        Me.Button_Use.TabIndex = 149
        Me.Button_Use.Text = "Set"
        Me.Button_Use.UseVisualStyleBackColor = False
        '
        'ComboBoxGOEMode
        '
        Me.ComboBoxGOEMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxGOEMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxGOEMode.FormattingEnabled = True
        Me.ComboBoxGOEMode.Items.AddRange(New Object() {"off", "Battery SOC", "DC Power", "Smartmeter", "Timespan", "Depends on price"})
        Me.ComboBoxGOEMode.Location = New System.Drawing.Point(370, 320)
        Me.ComboBoxGOEMode.Name = "ComboBoxGOEMode"
        Me.ComboBoxGOEMode.Size = New System.Drawing.Size(245, 39)
        Me.ComboBoxGOEMode.TabIndex = 148
        Me.ComboBoxGOEMode.Text = "off"
        '
        'LabelMod
        '
        Me.LabelMod.AutoSize = True
        Me.LabelMod.BackColor = System.Drawing.Color.Transparent
        Me.LabelMod.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMod.ForeColor = System.Drawing.Color.Orange
        Me.LabelMod.Location = New System.Drawing.Point(81, 323)
        Me.LabelMod.Name = "LabelMod"
        Me.LabelMod.Size = New System.Drawing.Size(259, 31)
        Me.LabelMod.TabIndex = 147
        Me.LabelMod.Text = "GO-E Surplus Mode:"
        '
        'LabelGeneral
        '
        Me.LabelGeneral.AutoSize = True
        Me.LabelGeneral.BackColor = System.Drawing.Color.Transparent
        Me.LabelGeneral.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGeneral.ForeColor = System.Drawing.Color.Orange
        Me.LabelGeneral.Location = New System.Drawing.Point(81, 102)
        Me.LabelGeneral.Name = "LabelGeneral"
        Me.LabelGeneral.Size = New System.Drawing.Size(282, 31)
        Me.LabelGeneral.TabIndex = 150
        Me.LabelGeneral.Text = "GO-E General Settings"
        '
        'TextBoxGOEIP
        '
        Me.TextBoxGOEIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxGOEIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxGOEIP.Location = New System.Drawing.Point(370, 143)
        Me.TextBoxGOEIP.Name = "TextBoxGOEIP"
        Me.TextBoxGOEIP.Size = New System.Drawing.Size(245, 38)
        Me.TextBoxGOEIP.TabIndex = 152
        Me.TextBoxGOEIP.Text = "192.168.178.123"
        '
        'Label_TempText1
        '
        Me.Label_TempText1.AutoSize = True
        Me.Label_TempText1.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempText1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempText1.ForeColor = System.Drawing.Color.White
        Me.Label_TempText1.Location = New System.Drawing.Point(81, 145)
        Me.Label_TempText1.Name = "Label_TempText1"
        Me.Label_TempText1.Size = New System.Drawing.Size(266, 31)
        Me.Label_TempText1.TabIndex = 151
        Me.Label_TempText1.Text = "Local go-e IP-address:"
        '
        'CheckBoxFRC
        '
        Me.CheckBoxFRC.AutoSize = True
        Me.CheckBoxFRC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBoxFRC.ForeColor = System.Drawing.Color.White
        Me.CheckBoxFRC.Location = New System.Drawing.Point(434, 234)
        Me.CheckBoxFRC.Name = "CheckBoxFRC"
        Me.CheckBoxFRC.Size = New System.Drawing.Size(209, 35)
        Me.CheckBoxFRC.TabIndex = 153
        Me.CheckBoxFRC.Text = "Use flag FRC=2"
        Me.CheckBoxFRC.UseVisualStyleBackColor = True
        '
        'CheckBox_NureinePhase
        '
        Me.CheckBox_NureinePhase.AutoSize = True
        Me.CheckBox_NureinePhase.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_NureinePhase.ForeColor = System.Drawing.Color.White
        Me.CheckBox_NureinePhase.Location = New System.Drawing.Point(87, 234)
        Me.CheckBox_NureinePhase.Name = "CheckBox_NureinePhase"
        Me.CheckBox_NureinePhase.Size = New System.Drawing.Size(218, 35)
        Me.CheckBox_NureinePhase.TabIndex = 154
        Me.CheckBox_NureinePhase.Text = "Limit to 1-phase"
        Me.CheckBox_NureinePhase.UseVisualStyleBackColor = True
        '
        'ButtonTEST
        '
        Me.ButtonTEST.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTEST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTEST.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTEST.ForeColor = System.Drawing.Color.White
        Me.ButtonTEST.Location = New System.Drawing.Point(621, 143)
        Me.ButtonTEST.Name = "ButtonTEST"
        Me.ButtonTEST.Size = New System.Drawing.Size(120, 70)
        Me.ButtonTEST.TabIndex = 155
        Me.ButtonTEST.Text = "Test"
        Me.ButtonTEST.UseVisualStyleBackColor = False
        '
        'ComboBox_TimeFrom
        '
        Me.ComboBox_TimeFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_TimeFrom.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_TimeFrom.FormattingEnabled = True
        Me.ComboBox_TimeFrom.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "23:59"})
        Me.ComboBox_TimeFrom.Location = New System.Drawing.Point(964, 143)
        Me.ComboBox_TimeFrom.Name = "ComboBox_TimeFrom"
        Me.ComboBox_TimeFrom.Size = New System.Drawing.Size(89, 39)
        Me.ComboBox_TimeFrom.TabIndex = 156
        Me.ComboBox_TimeFrom.Text = "00:00"
        '
        'LabelCT
        '
        Me.LabelCT.AutoSize = True
        Me.LabelCT.BackColor = System.Drawing.Color.Transparent
        Me.LabelCT.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCT.ForeColor = System.Drawing.Color.Orange
        Me.LabelCT.Location = New System.Drawing.Point(769, 102)
        Me.LabelCT.Name = "LabelCT"
        Me.LabelCT.Size = New System.Drawing.Size(309, 31)
        Me.LabelCT.TabIndex = 157
        Me.LabelCT.Text = "Allowed Charging Times"
        '
        'Labelfrom
        '
        Me.Labelfrom.AutoSize = True
        Me.Labelfrom.BackColor = System.Drawing.Color.Transparent
        Me.Labelfrom.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelfrom.ForeColor = System.Drawing.Color.White
        Me.Labelfrom.Location = New System.Drawing.Point(769, 143)
        Me.Labelfrom.Name = "Labelfrom"
        Me.Labelfrom.Size = New System.Drawing.Size(188, 31)
        Me.Labelfrom.TabIndex = 158
        Me.Labelfrom.Text = "Permitted from"
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.White
        Me.LabelTo.Location = New System.Drawing.Point(769, 188)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(158, 31)
        Me.LabelTo.TabIndex = 160
        Me.LabelTo.Text = "Permitted to"
        '
        'ComboBox_TimeTo
        '
        Me.ComboBox_TimeTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_TimeTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_TimeTo.FormattingEnabled = True
        Me.ComboBox_TimeTo.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "23:59"})
        Me.ComboBox_TimeTo.Location = New System.Drawing.Point(964, 188)
        Me.ComboBox_TimeTo.Name = "ComboBox_TimeTo"
        Me.ComboBox_TimeTo.Size = New System.Drawing.Size(89, 39)
        Me.ComboBox_TimeTo.TabIndex = 159
        Me.ComboBox_TimeTo.Text = "23:59"
        '
        'Panel_CH_Time
        '
        Me.Panel_CH_Time.Controls.Add(Me.PictureBox_Batt)
        Me.Panel_CH_Time.Controls.Add(Me.LabelTime)
        Me.Panel_CH_Time.ForeColor = System.Drawing.Color.White
        Me.Panel_CH_Time.Location = New System.Drawing.Point(1418, 71)
        Me.Panel_CH_Time.Name = "Panel_CH_Time"
        Me.Panel_CH_Time.Size = New System.Drawing.Size(883, 123)
        Me.Panel_CH_Time.TabIndex = 161
        Me.Panel_CH_Time.Visible = False
        '
        'PictureBox_Batt
        '
        Me.PictureBox_Batt.Image = Global.GARBENIX.uno.My.Resources.Resources.uhr
        Me.PictureBox_Batt.Location = New System.Drawing.Point(27, 16)
        Me.PictureBox_Batt.Name = "PictureBox_Batt"
        Me.PictureBox_Batt.Size = New System.Drawing.Size(53, 46)
        Me.PictureBox_Batt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Batt.TabIndex = 687
        Me.PictureBox_Batt.TabStop = False
        '
        'LabelTime
        '
        Me.LabelTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelTime.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTime.ForeColor = System.Drawing.Color.White
        Me.LabelTime.Location = New System.Drawing.Point(88, 11)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(779, 102)
        Me.LabelTime.TabIndex = 152
        Me.LabelTime.Text = "In this mode, the go-e wallbox charges within the times set under ""Allowed charging" &
    " times"" with the charging current set in the main menu widget."
        '
        'Panel_BatterySOC
        '
        Me.Panel_BatterySOC.Controls.Add(Me.LabelBatt)
        Me.Panel_BatterySOC.Controls.Add(Me.PictureBox1)
        Me.Panel_BatterySOC.Controls.Add(Me.Label9)
        Me.Panel_BatterySOC.Controls.Add(Me.NumericUpDownSOCTO)
        Me.Panel_BatterySOC.Controls.Add(Me.LabelSOCBelow)
        Me.Panel_BatterySOC.Controls.Add(Me.Label8)
        Me.Panel_BatterySOC.Controls.Add(Me.NumericUpDownSOCFROM)
        Me.Panel_BatterySOC.Controls.Add(Me.LabelSOCabove)
        Me.Panel_BatterySOC.ForeColor = System.Drawing.Color.White
        Me.Panel_BatterySOC.Location = New System.Drawing.Point(1418, 215)
        Me.Panel_BatterySOC.Name = "Panel_BatterySOC"
        Me.Panel_BatterySOC.Size = New System.Drawing.Size(901, 224)
        Me.Panel_BatterySOC.TabIndex = 162
        Me.Panel_BatterySOC.Visible = False
        '
        'LabelBatt
        '
        Me.LabelBatt.BackColor = System.Drawing.Color.Transparent
        Me.LabelBatt.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBatt.ForeColor = System.Drawing.Color.White
        Me.LabelBatt.Location = New System.Drawing.Point(93, 14)
        Me.LabelBatt.Name = "LabelBatt"
        Me.LabelBatt.Size = New System.Drawing.Size(779, 102)
        Me.LabelBatt.TabIndex = 689
        Me.LabelBatt.Text = "In this mode, the go-e wallbox switches on or off depending on the house battery " &
    "SOC. The charging power can be changed continuously using the widget."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.GARBENIX.uno.My.Resources.Resources.akku0
        Me.PictureBox1.Location = New System.Drawing.Point(34, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 27)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 688
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(682, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 31)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "%"
        '
        'NumericUpDownSOCTO
        '
        Me.NumericUpDownSOCTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSOCTO.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownSOCTO.Location = New System.Drawing.Point(569, 168)
        Me.NumericUpDownSOCTO.Name = "NumericUpDownSOCTO"
        Me.NumericUpDownSOCTO.Size = New System.Drawing.Size(91, 38)
        Me.NumericUpDownSOCTO.TabIndex = 156
        Me.NumericUpDownSOCTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownSOCTO.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'LabelSOCBelow
        '
        Me.LabelSOCBelow.AutoSize = True
        Me.LabelSOCBelow.BackColor = System.Drawing.Color.Transparent
        Me.LabelSOCBelow.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSOCBelow.ForeColor = System.Drawing.Color.White
        Me.LabelSOCBelow.Location = New System.Drawing.Point(93, 170)
        Me.LabelSOCBelow.Name = "LabelSOCBelow"
        Me.LabelSOCBelow.Size = New System.Drawing.Size(406, 31)
        Me.LabelSOCBelow.TabIndex = 155
        Me.LabelSOCBelow.Text = "Switch off, if battery SOC is below:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(682, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 31)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "%"
        '
        'NumericUpDownSOCFROM
        '
        Me.NumericUpDownSOCFROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSOCFROM.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownSOCFROM.Location = New System.Drawing.Point(569, 124)
        Me.NumericUpDownSOCFROM.Name = "NumericUpDownSOCFROM"
        Me.NumericUpDownSOCFROM.Size = New System.Drawing.Size(91, 38)
        Me.NumericUpDownSOCFROM.TabIndex = 153
        Me.NumericUpDownSOCFROM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownSOCFROM.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LabelSOCabove
        '
        Me.LabelSOCabove.AutoSize = True
        Me.LabelSOCabove.BackColor = System.Drawing.Color.Transparent
        Me.LabelSOCabove.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSOCabove.ForeColor = System.Drawing.Color.White
        Me.LabelSOCabove.Location = New System.Drawing.Point(93, 126)
        Me.LabelSOCabove.Name = "LabelSOCabove"
        Me.LabelSOCabove.Size = New System.Drawing.Size(406, 31)
        Me.LabelSOCabove.TabIndex = 152
        Me.LabelSOCabove.Text = "Switch on, if battery SOC is above:"
        '
        'Panel_DCPower
        '
        Me.Panel_DCPower.Controls.Add(Me.Label14)
        Me.Panel_DCPower.Controls.Add(Me.NumericUpDown_Hausreserve)
        Me.Panel_DCPower.Controls.Add(Me.LabelHR1)
        Me.Panel_DCPower.Controls.Add(Me.PictureBoxSOLAR)
        Me.Panel_DCPower.Controls.Add(Me.LabelDC)
        Me.Panel_DCPower.ForeColor = System.Drawing.Color.White
        Me.Panel_DCPower.Location = New System.Drawing.Point(1418, 453)
        Me.Panel_DCPower.Name = "Panel_DCPower"
        Me.Panel_DCPower.Size = New System.Drawing.Size(915, 165)
        Me.Panel_DCPower.TabIndex = 163
        Me.Panel_DCPower.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(462, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 31)
        Me.Label14.TabIndex = 689
        Me.Label14.Text = "kW"
        '
        'NumericUpDown_Hausreserve
        '
        Me.NumericUpDown_Hausreserve.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Hausreserve.DecimalPlaces = 3
        Me.NumericUpDown_Hausreserve.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_Hausreserve.Location = New System.Drawing.Point(313, 96)
        Me.NumericUpDown_Hausreserve.Name = "NumericUpDown_Hausreserve"
        Me.NumericUpDown_Hausreserve.Size = New System.Drawing.Size(134, 38)
        Me.NumericUpDown_Hausreserve.TabIndex = 688
        Me.NumericUpDown_Hausreserve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_Hausreserve.Value = New Decimal(New Integer() {500, 0, 0, 196608})
        '
        'LabelHR1
        '
        Me.LabelHR1.AutoSize = True
        Me.LabelHR1.BackColor = System.Drawing.Color.Transparent
        Me.LabelHR1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHR1.ForeColor = System.Drawing.Color.White
        Me.LabelHR1.Location = New System.Drawing.Point(93, 98)
        Me.LabelHR1.Name = "LabelHR1"
        Me.LabelHR1.Size = New System.Drawing.Size(185, 31)
        Me.LabelHR1.TabIndex = 687
        Me.LabelHR1.Text = "House reserve:"
        '
        'PictureBoxSOLAR
        '
        Me.PictureBoxSOLAR.Image = Global.GARBENIX.uno.My.Resources.Resources.GARBENIX_IMAGE_Solar
        Me.PictureBoxSOLAR.Location = New System.Drawing.Point(30, 11)
        Me.PictureBoxSOLAR.Name = "PictureBoxSOLAR"
        Me.PictureBoxSOLAR.Size = New System.Drawing.Size(57, 46)
        Me.PictureBoxSOLAR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxSOLAR.TabIndex = 686
        Me.PictureBoxSOLAR.TabStop = False
        '
        'LabelDC
        '
        Me.LabelDC.BackColor = System.Drawing.Color.Transparent
        Me.LabelDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDC.ForeColor = System.Drawing.Color.White
        Me.LabelDC.Location = New System.Drawing.Point(93, 11)
        Me.LabelDC.Name = "LabelDC"
        Me.LabelDC.Size = New System.Drawing.Size(819, 85)
        Me.LabelDC.TabIndex = 153
        Me.LabelDC.Text = "In this mode, the charging power is set depending on the DC power. A fixed house c" &
    "onsumption (house reserve) can be set."
        '
        'Panel_Smartmeter
        '
        Me.Panel_Smartmeter.Controls.Add(Me.CheckBox_GOE_LOADIFBATTFULL)
        Me.Panel_Smartmeter.Controls.Add(Me.PictureBoxGRID)
        Me.Panel_Smartmeter.Controls.Add(Me.LabelGrid)
        Me.Panel_Smartmeter.ForeColor = System.Drawing.Color.White
        Me.Panel_Smartmeter.Location = New System.Drawing.Point(1340, 636)
        Me.Panel_Smartmeter.Name = "Panel_Smartmeter"
        Me.Panel_Smartmeter.Size = New System.Drawing.Size(876, 104)
        Me.Panel_Smartmeter.TabIndex = 164
        Me.Panel_Smartmeter.Visible = False
        '
        'CheckBox_GOE_LOADIFBATTFULL
        '
        Me.CheckBox_GOE_LOADIFBATTFULL.AutoSize = True
        Me.CheckBox_GOE_LOADIFBATTFULL.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_GOE_LOADIFBATTFULL.ForeColor = System.Drawing.Color.White
        Me.CheckBox_GOE_LOADIFBATTFULL.Location = New System.Drawing.Point(567, 45)
        Me.CheckBox_GOE_LOADIFBATTFULL.Name = "CheckBox_GOE_LOADIFBATTFULL"
        Me.CheckBox_GOE_LOADIFBATTFULL.Size = New System.Drawing.Size(303, 35)
        Me.CheckBox_GOE_LOADIFBATTFULL.TabIndex = 686
        Me.CheckBox_GOE_LOADIFBATTFULL.Text = "only if the battery is full"
        Me.CheckBox_GOE_LOADIFBATTFULL.UseVisualStyleBackColor = True
        '
        'PictureBoxGRID
        '
        Me.PictureBoxGRID.Image = Global.GARBENIX.uno.My.Resources.Resources.GARBENIX_IMAGE_Grid
        Me.PictureBoxGRID.Location = New System.Drawing.Point(32, 17)
        Me.PictureBoxGRID.Name = "PictureBoxGRID"
        Me.PictureBoxGRID.Size = New System.Drawing.Size(41, 48)
        Me.PictureBoxGRID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxGRID.TabIndex = 685
        Me.PictureBoxGRID.TabStop = False
        '
        'LabelGrid
        '
        Me.LabelGrid.BackColor = System.Drawing.Color.Transparent
        Me.LabelGrid.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGrid.ForeColor = System.Drawing.Color.White
        Me.LabelGrid.Location = New System.Drawing.Point(88, 11)
        Me.LabelGrid.Name = "LabelGrid"
        Me.LabelGrid.Size = New System.Drawing.Size(756, 102)
        Me.LabelGrid.TabIndex = 153
        Me.LabelGrid.Text = "In this mode, the charging power is adjusted depending on the power that is fed i" &
    "nto the grid."
        '
        'LabelMaxCurr
        '
        Me.LabelMaxCurr.AutoSize = True
        Me.LabelMaxCurr.BackColor = System.Drawing.Color.Transparent
        Me.LabelMaxCurr.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaxCurr.ForeColor = System.Drawing.Color.White
        Me.LabelMaxCurr.Location = New System.Drawing.Point(81, 188)
        Me.LabelMaxCurr.Name = "LabelMaxCurr"
        Me.LabelMaxCurr.Size = New System.Drawing.Size(330, 31)
        Me.LabelMaxCurr.TabIndex = 166
        Me.LabelMaxCurr.Text = "Maximum charging current:"
        '
        'ComboBox_MaxCurrent
        '
        Me.ComboBox_MaxCurrent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_MaxCurrent.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_MaxCurrent.FormattingEnabled = True
        Me.ComboBox_MaxCurrent.Items.AddRange(New Object() {"16 Ampere", "32 Ampere"})
        Me.ComboBox_MaxCurrent.Location = New System.Drawing.Point(434, 188)
        Me.ComboBox_MaxCurrent.Name = "ComboBox_MaxCurrent"
        Me.ComboBox_MaxCurrent.Size = New System.Drawing.Size(181, 39)
        Me.ComboBox_MaxCurrent.TabIndex = 4
        Me.ComboBox_MaxCurrent.TabStop = False
        Me.ComboBox_MaxCurrent.Text = "16 Ampere"
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(3, 5)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(869, 97)
        Me.Panel_Back.TabIndex = 167
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(23, 25)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 143
        Me.PictureBox_Back.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = Global.GARBENIX.uno.My.Resources.Resources.go_e2
        Me.PictureBox9.Location = New System.Drawing.Point(1152, 102)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(78, 137)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 146
        Me.PictureBox9.TabStop = False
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
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Image = Global.GARBENIX.uno.My.Resources.Resources.foto
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Name = "SendScreenshotToXxxyourmailcomToolStripMenuItem"
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Size = New System.Drawing.Size(656, 44)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to xxx@yourmail.com"
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = Global.GARBENIX.uno.My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 664)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'Panel_Price
        '
        Me.Panel_Price.Controls.Add(Me.Label2)
        Me.Panel_Price.Controls.Add(Me.NumericUpDown_PriceAmpere)
        Me.Panel_Price.Controls.Add(Me.Label_Price4)
        Me.Panel_Price.Controls.Add(Me.Label_Price3)
        Me.Panel_Price.Controls.Add(Me.NumericUpDown_Price1)
        Me.Panel_Price.Controls.Add(Me.Label_Price2)
        Me.Panel_Price.Controls.Add(Me.Label1)
        Me.Panel_Price.Controls.Add(Me.NumericUpDown_Price)
        Me.Panel_Price.Controls.Add(Me.Label_Price1)
        Me.Panel_Price.Controls.Add(Me.PictureBox2)
        Me.Panel_Price.Controls.Add(Me.Label_price)
        Me.Panel_Price.ForeColor = System.Drawing.Color.White
        Me.Panel_Price.Location = New System.Drawing.Point(64, 411)
        Me.Panel_Price.Name = "Panel_Price"
        Me.Panel_Price.Size = New System.Drawing.Size(878, 247)
        Me.Panel_Price.TabIndex = 703
        Me.Panel_Price.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(723, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 31)
        Me.Label2.TabIndex = 696
        Me.Label2.Text = "Ampere"
        '
        'NumericUpDown_PriceAmpere
        '
        Me.NumericUpDown_PriceAmpere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_PriceAmpere.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_PriceAmpere.Location = New System.Drawing.Point(616, 196)
        Me.NumericUpDown_PriceAmpere.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NumericUpDown_PriceAmpere.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.NumericUpDown_PriceAmpere.Name = "NumericUpDown_PriceAmpere"
        Me.NumericUpDown_PriceAmpere.Size = New System.Drawing.Size(101, 38)
        Me.NumericUpDown_PriceAmpere.TabIndex = 695
        Me.NumericUpDown_PriceAmpere.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_PriceAmpere.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label_Price4
        '
        Me.Label_Price4.AutoSize = True
        Me.Label_Price4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price4.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price4.ForeColor = System.Drawing.Color.White
        Me.Label_Price4.Location = New System.Drawing.Point(93, 199)
        Me.Label_Price4.Name = "Label_Price4"
        Me.Label_Price4.Size = New System.Drawing.Size(504, 31)
        Me.Label_Price4.TabIndex = 694
        Me.Label_Price4.Text = "Laden mit maximal möglichen Phasen und "
        '
        'Label_Price3
        '
        Me.Label_Price3.AutoSize = True
        Me.Label_Price3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price3.ForeColor = System.Drawing.Color.White
        Me.Label_Price3.Location = New System.Drawing.Point(723, 154)
        Me.Label_Price3.Name = "Label_Price3"
        Me.Label_Price3.Size = New System.Drawing.Size(142, 31)
        Me.Label_Price3.TabIndex = 692
        Me.Label_Price3.Text = "Cents liegt."
        '
        'NumericUpDown_Price1
        '
        Me.NumericUpDown_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Price1.DecimalPlaces = 2
        Me.NumericUpDown_Price1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_Price1.Location = New System.Drawing.Point(616, 152)
        Me.NumericUpDown_Price1.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown_Price1.Name = "NumericUpDown_Price1"
        Me.NumericUpDown_Price1.Size = New System.Drawing.Size(101, 38)
        Me.NumericUpDown_Price1.TabIndex = 691
        Me.NumericUpDown_Price1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_Price1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_Price2
        '
        Me.Label_Price2.AutoSize = True
        Me.Label_Price2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price2.ForeColor = System.Drawing.Color.White
        Me.Label_Price2.Location = New System.Drawing.Point(93, 154)
        Me.Label_Price2.Name = "Label_Price2"
        Me.Label_Price2.Size = New System.Drawing.Size(483, 31)
        Me.Label_Price2.TabIndex = 690
        Me.Label_Price2.Text = "Nur laden, wenn der Stundenpreis unter:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(723, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 31)
        Me.Label1.TabIndex = 689
        Me.Label1.Text = "(2-8)"
        '
        'NumericUpDown_Price
        '
        Me.NumericUpDown_Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Price.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_Price.Location = New System.Drawing.Point(616, 109)
        Me.NumericUpDown_Price.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown_Price.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_Price.Name = "NumericUpDown_Price"
        Me.NumericUpDown_Price.Size = New System.Drawing.Size(101, 38)
        Me.NumericUpDown_Price.TabIndex = 688
        Me.NumericUpDown_Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_Price.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_Price1
        '
        Me.Label_Price1.AutoSize = True
        Me.Label_Price1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price1.ForeColor = System.Drawing.Color.White
        Me.Label_Price1.Location = New System.Drawing.Point(93, 111)
        Me.Label_Price1.Name = "Label_Price1"
        Me.Label_Price1.Size = New System.Drawing.Size(458, 31)
        Me.Label_Price1.TabIndex = 687
        Me.Label_Price1.Text = "Charge if hourly price ranking is under:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.GARBENIX.uno.My.Resources.Resources.GARBENIX_IMAGE_Grid
        Me.PictureBox2.Location = New System.Drawing.Point(30, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 686
        Me.PictureBox2.TabStop = False
        '
        'Label_price
        '
        Me.Label_price.BackColor = System.Drawing.Color.Transparent
        Me.Label_price.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_price.ForeColor = System.Drawing.Color.White
        Me.Label_price.Location = New System.Drawing.Point(93, 11)
        Me.Label_price.Name = "Label_price"
        Me.Label_price.Size = New System.Drawing.Size(770, 102)
        Me.Label_price.TabIndex = 153
        Me.Label_price.Text = "As soon as the price falls below a certain threshold (ranking 1-7), the wallbox i" &
    "s activated with full power. Ranking 1 = lowest price. Ranking 7 = still below a" &
    "verage price."
        '
        'CheckBox_FullChargeLater
        '
        Me.CheckBox_FullChargeLater.AutoSize = True
        Me.CheckBox_FullChargeLater.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_FullChargeLater.ForeColor = System.Drawing.Color.White
        Me.CheckBox_FullChargeLater.Location = New System.Drawing.Point(775, 234)
        Me.CheckBox_FullChargeLater.Name = "CheckBox_FullChargeLater"
        Me.CheckBox_FullChargeLater.Size = New System.Drawing.Size(299, 35)
        Me.CheckBox_FullChargeLater.TabIndex = 704
        Me.CheckBox_FullChargeLater.Text = "Full charge 22:00-06:00"
        Me.CheckBox_FullChargeLater.UseVisualStyleBackColor = True
        '
        'Button_Awattar
        '
        Me.Button_Awattar.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_Awattar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Awattar.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Awattar.ForeColor = System.Drawing.Color.White
        Me.Button_Awattar.Location = New System.Drawing.Point(948, 411)
        Me.Button_Awattar.Name = "Button_Awattar"
        Me.Button_Awattar.Size = New System.Drawing.Size(299, 110)
        Me.Button_Awattar.TabIndex = 709
        Me.Button_Awattar.Text = "Hourly Prices"
        Me.Button_Awattar.UseVisualStyleBackColor = False
        Me.Button_Awattar.Visible = False
        '
        'FRM_Goe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.CheckBox_FullChargeLater)
        Me.Controls.Add(Me.Panel_Price)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.ButtonTESTANDSAVE)
        Me.Controls.Add(Me.Panel_DCPower)
        Me.Controls.Add(Me.Button_Use)
        Me.Controls.Add(Me.Panel_BatterySOC)
        Me.Controls.Add(Me.Panel_Back)
        Me.Controls.Add(Me.LabelMaxCurr)
        Me.Controls.Add(Me.ComboBox_MaxCurrent)
        Me.Controls.Add(Me.Panel_Smartmeter)
        Me.Controls.Add(Me.Panel_CH_Time)
        Me.Controls.Add(Me.LabelTo)
        Me.Controls.Add(Me.ComboBox_TimeTo)
        Me.Controls.Add(Me.Labelfrom)
        Me.Controls.Add(Me.LabelCT)
        Me.Controls.Add(Me.ComboBox_TimeFrom)
        Me.Controls.Add(Me.ButtonTEST)
        Me.Controls.Add(Me.CheckBox_NureinePhase)
        Me.Controls.Add(Me.CheckBoxFRC)
        Me.Controls.Add(Me.TextBoxGOEIP)
        Me.Controls.Add(Me.Label_TempText1)
        Me.Controls.Add(Me.LabelGeneral)
        Me.Controls.Add(Me.ComboBoxGOEMode)
        Me.Controls.Add(Me.LabelMod)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.Button_Awattar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Goe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Goe"
        Me.Panel_CH_Time.ResumeLayout(False)
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_BatterySOC.ResumeLayout(False)
        Me.Panel_BatterySOC.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSOCTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSOCFROM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DCPower.ResumeLayout(False)
        Me.Panel_DCPower.PerformLayout()
        CType(Me.NumericUpDown_Hausreserve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Smartmeter.ResumeLayout(False)
        Me.Panel_Smartmeter.PerformLayout()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Price.ResumeLayout(False)
        Me.Panel_Price.PerformLayout()
        CType(Me.NumericUpDown_PriceAmpere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Price1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtonTESTANDSAVE As Button
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents Label_Titel As Label
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents Button_Use As Button
    Friend WithEvents ComboBoxGOEMode As ComboBox
    Friend WithEvents LabelMod As Label
    Friend WithEvents LabelGeneral As Label
    Friend WithEvents TextBoxGOEIP As TextBox
    Friend WithEvents Label_TempText1 As Label
    Friend WithEvents CheckBoxFRC As CheckBox
    Friend WithEvents CheckBox_NureinePhase As CheckBox
    Friend WithEvents ButtonTEST As Button
    Friend WithEvents ComboBox_TimeFrom As ComboBox
    Friend WithEvents LabelCT As Label
    Friend WithEvents Labelfrom As Label
    Friend WithEvents LabelTo As Label
    Friend WithEvents ComboBox_TimeTo As ComboBox
    Friend WithEvents Panel_CH_Time As Panel
    Friend WithEvents LabelTime As Label
    Friend WithEvents Panel_BatterySOC As Panel
    Friend WithEvents LabelSOCabove As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents NumericUpDownSOCTO As NumericUpDown
    Friend WithEvents LabelSOCBelow As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents NumericUpDownSOCFROM As NumericUpDown
    Friend WithEvents Panel_DCPower As Panel
    Friend WithEvents LabelDC As Label
    Friend WithEvents Panel_Smartmeter As Panel
    Friend WithEvents LabelGrid As Label
    Friend WithEvents PictureBoxGRID As PictureBox
    Friend WithEvents PictureBoxSOLAR As PictureBox
    Friend WithEvents PictureBox_Batt As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LabelMaxCurr As Label
    Friend WithEvents ComboBox_MaxCurrent As ComboBox
    Friend WithEvents Panel_Back As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents NumericUpDown_Hausreserve As NumericUpDown
    Friend WithEvents LabelHR1 As Label
    Friend WithEvents LabelBatt As Label
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents Panel_Price As Panel
    Friend WithEvents NumericUpDown_Price As NumericUpDown
    Friend WithEvents Label_Price1 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label_price As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_Price3 As Label
    Friend WithEvents NumericUpDown_Price1 As NumericUpDown
    Friend WithEvents Label_Price2 As Label
    Friend WithEvents CheckBox_GOE_LOADIFBATTFULL As CheckBox
    Friend WithEvents CheckBox_FullChargeLater As CheckBox
    Friend WithEvents Button_Awattar As Button
    Friend WithEvents Label_Price4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents NumericUpDown_PriceAmpere As NumericUpDown
End Class
