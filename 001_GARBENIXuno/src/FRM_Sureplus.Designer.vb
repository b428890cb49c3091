<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Sureplus
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Sureplus))
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Button_Use = New System.Windows.Forms.Button()
        Me.Panel_BatterySOC = New System.Windows.Forms.Panel()
        Me.LabelBattMode = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownSOCTO = New System.Windows.Forms.NumericUpDown()
        Me.LabelBattBelow = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownSOCFROM = New System.Windows.Forms.NumericUpDown()
        Me.LabelBattAbove = New System.Windows.Forms.Label()
        Me.Panel_DCPower = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NumericUpDown_EnergyDC = New System.Windows.Forms.NumericUpDown()
        Me.LabelHausreserveDC = New System.Windows.Forms.Label()
        Me.PictureBoxSOLAR = New System.Windows.Forms.PictureBox()
        Me.LabelDCMode = New System.Windows.Forms.Label()
        Me.Panel_Smartmeter = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDown_EnergyGrid = New System.Windows.Forms.NumericUpDown()
        Me.LabelHausReserveGrid = New System.Windows.Forms.Label()
        Me.PictureBoxGRID = New System.Windows.Forms.PictureBox()
        Me.LabelGridMode = New System.Windows.Forms.Label()
        Me.Panel_CH_Time = New System.Windows.Forms.Panel()
        Me.PictureBox_Batt = New System.Windows.Forms.PictureBox()
        Me.Label_TimeMode = New System.Windows.Forms.Label()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.ComboBox_TimeTo = New System.Windows.Forms.ComboBox()
        Me.LabelFrom = New System.Windows.Forms.Label()
        Me.LabelAllow = New System.Windows.Forms.Label()
        Me.ComboBox_TimeFrom = New System.Windows.Forms.ComboBox()
        Me.ButtonTEST = New System.Windows.Forms.Button()
        Me.TextBoxSwitchIP = New System.Windows.Forms.TextBox()
        Me.Label_IP = New System.Windows.Forms.Label()
        Me.Label_LogicNumber = New System.Windows.Forms.Label()
        Me.ComboBoxSurePlusMode = New System.Windows.Forms.ComboBox()
        Me.LabelMode = New System.Windows.Forms.Label()
        Me.ButtonTESTANDSAVE = New System.Windows.Forms.Button()
        Me.LabelChannel = New System.Windows.Forms.Label()
        Me.ComboBoxDEVCHANNEL = New System.Windows.Forms.ComboBox()
        Me.LabelType = New System.Windows.Forms.Label()
        Me.ComboBoxDEVTYPE = New System.Windows.Forms.ComboBox()
        Me.LabelMinimum = New System.Windows.Forms.Label()
        Me.LabelMinutes = New System.Windows.Forms.Label()
        Me.NumericUpDown_MinumumRuntime = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelClickTo = New System.Windows.Forms.Label()
        Me.LabelActLog = New System.Windows.Forms.Label()
        Me.PanelLogic5 = New System.Windows.Forms.Panel()
        Me.Label_Logic5 = New System.Windows.Forms.Label()
        Me.PanelLogic4 = New System.Windows.Forms.Panel()
        Me.Label_Logic4 = New System.Windows.Forms.Label()
        Me.PanelLogic3 = New System.Windows.Forms.Panel()
        Me.Label_Logic3 = New System.Windows.Forms.Label()
        Me.PanelLogic2 = New System.Windows.Forms.Panel()
        Me.Label_Logic2 = New System.Windows.Forms.Label()
        Me.PanelLogic1 = New System.Windows.Forms.Panel()
        Me.Label_Logic1 = New System.Windows.Forms.Label()
        Me.TextBox_Name = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.Timer_Schaltstatus = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.Panel_Price = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Price = New System.Windows.Forms.NumericUpDown()
        Me.Label_Price2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label_Price = New System.Windows.Forms.Label()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_BatterySOC.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSOCTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSOCFROM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DCPower.SuspendLayout()
        CType(Me.NumericUpDown_EnergyDC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Smartmeter.SuspendLayout()
        CType(Me.NumericUpDown_EnergyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_CH_Time.SuspendLayout()
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_MinumumRuntime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelLogic5.SuspendLayout()
        Me.PanelLogic4.SuspendLayout()
        Me.PanelLogic3.SuspendLayout()
        Me.PanelLogic2.SuspendLayout()
        Me.PanelLogic1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Price.SuspendLayout()
        CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(4, 7)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(433, 78)
        Me.Panel_Back.TabIndex = 141
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(21, 25)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 62
        Me.PictureBox_Back.TabStop = False
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(75, 24)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(126, 39)
        Me.Label_Titel.TabIndex = 60
        Me.Label_Titel.Text = "Surplus"
        '
        'Button_Use
        '
        Me.Button_Use.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_Use.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Use.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Use.ForeColor = System.Drawing.Color.White
        Me.Button_Use.Location = New System.Drawing.Point(587, 342)
        Me.Button_Use.Name = "Button_Use"
        Me.Button_Use.Size = New System.Drawing.Size(120, 81)
        Me.Button_Use.TabIndex = 9
        Me.Button_Use.Text = "Set"
        Me.Button_Use.UseVisualStyleBackColor = False
        '
        'Panel_BatterySOC
        '
        Me.Panel_BatterySOC.Controls.Add(Me.LabelBattMode)
        Me.Panel_BatterySOC.Controls.Add(Me.PictureBox1)
        Me.Panel_BatterySOC.Controls.Add(Me.Label9)
        Me.Panel_BatterySOC.Controls.Add(Me.NumericUpDownSOCTO)
        Me.Panel_BatterySOC.Controls.Add(Me.LabelBattBelow)
        Me.Panel_BatterySOC.Controls.Add(Me.Label8)
        Me.Panel_BatterySOC.Controls.Add(Me.NumericUpDownSOCFROM)
        Me.Panel_BatterySOC.Controls.Add(Me.LabelBattAbove)
        Me.Panel_BatterySOC.ForeColor = System.Drawing.Color.White
        Me.Panel_BatterySOC.Location = New System.Drawing.Point(16, 435)
        Me.Panel_BatterySOC.Name = "Panel_BatterySOC"
        Me.Panel_BatterySOC.Size = New System.Drawing.Size(907, 224)
        Me.Panel_BatterySOC.TabIndex = 185
        Me.Panel_BatterySOC.Visible = False
        '
        'LabelBattMode
        '
        Me.LabelBattMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattMode.ForeColor = System.Drawing.Color.White
        Me.LabelBattMode.Location = New System.Drawing.Point(93, 14)
        Me.LabelBattMode.Name = "LabelBattMode"
        Me.LabelBattMode.Size = New System.Drawing.Size(811, 102)
        Me.LabelBattMode.TabIndex = 689
        Me.LabelBattMode.Text = "In this mode, the devices switch on as soon as the specified battery level has be" &
    "en reached and switch off again as soon as the specified battery level has been " &
    "fallen below again."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.akku0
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
        Me.Label9.Location = New System.Drawing.Point(667, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 31)
        Me.Label9.TabIndex = 157
        Me.Label9.Text = "%"
        '
        'NumericUpDownSOCTO
        '
        Me.NumericUpDownSOCTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSOCTO.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownSOCTO.Location = New System.Drawing.Point(571, 168)
        Me.NumericUpDownSOCTO.Name = "NumericUpDownSOCTO"
        Me.NumericUpDownSOCTO.Size = New System.Drawing.Size(91, 38)
        Me.NumericUpDownSOCTO.TabIndex = 156
        Me.NumericUpDownSOCTO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownSOCTO.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'LabelBattBelow
        '
        Me.LabelBattBelow.AutoSize = True
        Me.LabelBattBelow.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattBelow.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattBelow.ForeColor = System.Drawing.Color.White
        Me.LabelBattBelow.Location = New System.Drawing.Point(93, 170)
        Me.LabelBattBelow.Name = "LabelBattBelow"
        Me.LabelBattBelow.Size = New System.Drawing.Size(406, 31)
        Me.LabelBattBelow.TabIndex = 155
        Me.LabelBattBelow.Text = "Switch off, if battery SOC is below:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(667, 126)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 31)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "%"
        '
        'NumericUpDownSOCFROM
        '
        Me.NumericUpDownSOCFROM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDownSOCFROM.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDownSOCFROM.Location = New System.Drawing.Point(571, 124)
        Me.NumericUpDownSOCFROM.Name = "NumericUpDownSOCFROM"
        Me.NumericUpDownSOCFROM.Size = New System.Drawing.Size(91, 38)
        Me.NumericUpDownSOCFROM.TabIndex = 153
        Me.NumericUpDownSOCFROM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDownSOCFROM.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LabelBattAbove
        '
        Me.LabelBattAbove.AutoSize = True
        Me.LabelBattAbove.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattAbove.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattAbove.ForeColor = System.Drawing.Color.White
        Me.LabelBattAbove.Location = New System.Drawing.Point(93, 126)
        Me.LabelBattAbove.Name = "LabelBattAbove"
        Me.LabelBattAbove.Size = New System.Drawing.Size(406, 31)
        Me.LabelBattAbove.TabIndex = 152
        Me.LabelBattAbove.Text = "Switch on, if battery SOC is above:"
        '
        'Panel_DCPower
        '
        Me.Panel_DCPower.Controls.Add(Me.Label14)
        Me.Panel_DCPower.Controls.Add(Me.NumericUpDown_EnergyDC)
        Me.Panel_DCPower.Controls.Add(Me.LabelHausreserveDC)
        Me.Panel_DCPower.Controls.Add(Me.PictureBoxSOLAR)
        Me.Panel_DCPower.Controls.Add(Me.LabelDCMode)
        Me.Panel_DCPower.ForeColor = System.Drawing.Color.White
        Me.Panel_DCPower.Location = New System.Drawing.Point(1352, 400)
        Me.Panel_DCPower.Name = "Panel_DCPower"
        Me.Panel_DCPower.Size = New System.Drawing.Size(866, 153)
        Me.Panel_DCPower.TabIndex = 186
        Me.Panel_DCPower.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(624, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 31)
        Me.Label14.TabIndex = 689
        Me.Label14.Text = "kW"
        '
        'NumericUpDown_EnergyDC
        '
        Me.NumericUpDown_EnergyDC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_EnergyDC.DecimalPlaces = 3
        Me.NumericUpDown_EnergyDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_EnergyDC.Location = New System.Drawing.Point(475, 94)
        Me.NumericUpDown_EnergyDC.Name = "NumericUpDown_EnergyDC"
        Me.NumericUpDown_EnergyDC.Size = New System.Drawing.Size(134, 38)
        Me.NumericUpDown_EnergyDC.TabIndex = 688
        Me.NumericUpDown_EnergyDC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_EnergyDC.Value = New Decimal(New Integer() {500, 0, 0, 196608})
        '
        'LabelHausreserveDC
        '
        Me.LabelHausreserveDC.AutoSize = True
        Me.LabelHausreserveDC.BackColor = System.Drawing.Color.Transparent
        Me.LabelHausreserveDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHausreserveDC.ForeColor = System.Drawing.Color.White
        Me.LabelHausreserveDC.Location = New System.Drawing.Point(93, 96)
        Me.LabelHausreserveDC.Name = "LabelHausreserveDC"
        Me.LabelHausreserveDC.Size = New System.Drawing.Size(368, 31)
        Me.LabelHausreserveDC.TabIndex = 687
        Me.LabelHausreserveDC.Text = "Energy required for the device:"
        '
        'PictureBoxSOLAR
        '
        Me.PictureBoxSOLAR.Image = My.Resources.GARBENIX_IMAGE_Solar
        Me.PictureBoxSOLAR.Location = New System.Drawing.Point(30, 11)
        Me.PictureBoxSOLAR.Name = "PictureBoxSOLAR"
        Me.PictureBoxSOLAR.Size = New System.Drawing.Size(57, 46)
        Me.PictureBoxSOLAR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxSOLAR.TabIndex = 686
        Me.PictureBoxSOLAR.TabStop = False
        '
        'LabelDCMode
        '
        Me.LabelDCMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCMode.ForeColor = System.Drawing.Color.White
        Me.LabelDCMode.Location = New System.Drawing.Point(93, 11)
        Me.LabelDCMode.Name = "LabelDCMode"
        Me.LabelDCMode.Size = New System.Drawing.Size(779, 85)
        Me.LabelDCMode.TabIndex = 153
        Me.LabelDCMode.Text = "In this mode, the devices switch on as soon as the specified energy is available " &
    "via DC power."
        '
        'Panel_Smartmeter
        '
        Me.Panel_Smartmeter.Controls.Add(Me.Label20)
        Me.Panel_Smartmeter.Controls.Add(Me.NumericUpDown_EnergyGrid)
        Me.Panel_Smartmeter.Controls.Add(Me.LabelHausReserveGrid)
        Me.Panel_Smartmeter.Controls.Add(Me.PictureBoxGRID)
        Me.Panel_Smartmeter.Controls.Add(Me.LabelGridMode)
        Me.Panel_Smartmeter.ForeColor = System.Drawing.Color.White
        Me.Panel_Smartmeter.Location = New System.Drawing.Point(1301, 255)
        Me.Panel_Smartmeter.Name = "Panel_Smartmeter"
        Me.Panel_Smartmeter.Size = New System.Drawing.Size(907, 179)
        Me.Panel_Smartmeter.TabIndex = 187
        Me.Panel_Smartmeter.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(620, 96)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 31)
        Me.Label20.TabIndex = 692
        Me.Label20.Text = "kW"
        '
        'NumericUpDown_EnergyGrid
        '
        Me.NumericUpDown_EnergyGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_EnergyGrid.DecimalPlaces = 3
        Me.NumericUpDown_EnergyGrid.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_EnergyGrid.Location = New System.Drawing.Point(471, 94)
        Me.NumericUpDown_EnergyGrid.Name = "NumericUpDown_EnergyGrid"
        Me.NumericUpDown_EnergyGrid.Size = New System.Drawing.Size(134, 38)
        Me.NumericUpDown_EnergyGrid.TabIndex = 691
        Me.NumericUpDown_EnergyGrid.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_EnergyGrid.Value = New Decimal(New Integer() {500, 0, 0, 196608})
        '
        'LabelHausReserveGrid
        '
        Me.LabelHausReserveGrid.AutoSize = True
        Me.LabelHausReserveGrid.BackColor = System.Drawing.Color.Transparent
        Me.LabelHausReserveGrid.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHausReserveGrid.ForeColor = System.Drawing.Color.White
        Me.LabelHausReserveGrid.Location = New System.Drawing.Point(89, 96)
        Me.LabelHausReserveGrid.Name = "LabelHausReserveGrid"
        Me.LabelHausReserveGrid.Size = New System.Drawing.Size(368, 31)
        Me.LabelHausReserveGrid.TabIndex = 690
        Me.LabelHausReserveGrid.Text = "Energy required for the device:"
        '
        'PictureBoxGRID
        '
        Me.PictureBoxGRID.Image = My.Resources.GARBENIX_IMAGE_Grid
        Me.PictureBoxGRID.Location = New System.Drawing.Point(32, 17)
        Me.PictureBoxGRID.Name = "PictureBoxGRID"
        Me.PictureBoxGRID.Size = New System.Drawing.Size(41, 48)
        Me.PictureBoxGRID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxGRID.TabIndex = 685
        Me.PictureBoxGRID.TabStop = False
        '
        'LabelGridMode
        '
        Me.LabelGridMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelGridMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGridMode.ForeColor = System.Drawing.Color.White
        Me.LabelGridMode.Location = New System.Drawing.Point(88, 11)
        Me.LabelGridMode.Name = "LabelGridMode"
        Me.LabelGridMode.Size = New System.Drawing.Size(816, 102)
        Me.LabelGridMode.TabIndex = 153
        Me.LabelGridMode.Text = "In this mode, the devices switch on as soon as the specified energy is available " &
    "as grid feed-in (only if the battery is full)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel_CH_Time
        '
        Me.Panel_CH_Time.Controls.Add(Me.PictureBox_Batt)
        Me.Panel_CH_Time.Controls.Add(Me.Label_TimeMode)
        Me.Panel_CH_Time.ForeColor = System.Drawing.Color.White
        Me.Panel_CH_Time.Location = New System.Drawing.Point(1301, 106)
        Me.Panel_CH_Time.Name = "Panel_CH_Time"
        Me.Panel_CH_Time.Size = New System.Drawing.Size(883, 123)
        Me.Panel_CH_Time.TabIndex = 184
        Me.Panel_CH_Time.Visible = False
        '
        'PictureBox_Batt
        '
        Me.PictureBox_Batt.Image = My.Resources.uhr
        Me.PictureBox_Batt.Location = New System.Drawing.Point(27, 16)
        Me.PictureBox_Batt.Name = "PictureBox_Batt"
        Me.PictureBox_Batt.Size = New System.Drawing.Size(53, 46)
        Me.PictureBox_Batt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Batt.TabIndex = 687
        Me.PictureBox_Batt.TabStop = False
        '
        'Label_TimeMode
        '
        Me.Label_TimeMode.BackColor = System.Drawing.Color.Transparent
        Me.Label_TimeMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TimeMode.ForeColor = System.Drawing.Color.White
        Me.Label_TimeMode.Location = New System.Drawing.Point(88, 11)
        Me.Label_TimeMode.Name = "Label_TimeMode"
        Me.Label_TimeMode.Size = New System.Drawing.Size(779, 102)
        Me.Label_TimeMode.TabIndex = 152
        Me.Label_TimeMode.Text = "In this mode, the devices switch on during the permitted time period and switch o" &
    "ff again outside the permitted time period."
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.White
        Me.LabelTo.Location = New System.Drawing.Point(735, 218)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(158, 31)
        Me.LabelTo.TabIndex = 183
        Me.LabelTo.Text = "Permitted to"
        '
        'ComboBox_TimeTo
        '
        Me.ComboBox_TimeTo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_TimeTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_TimeTo.FormattingEnabled = True
        Me.ComboBox_TimeTo.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "23:59"})
        Me.ComboBox_TimeTo.Location = New System.Drawing.Point(930, 218)
        Me.ComboBox_TimeTo.Name = "ComboBox_TimeTo"
        Me.ComboBox_TimeTo.Size = New System.Drawing.Size(89, 39)
        Me.ComboBox_TimeTo.TabIndex = 182
        Me.ComboBox_TimeTo.Text = "23:59"
        '
        'LabelFrom
        '
        Me.LabelFrom.AutoSize = True
        Me.LabelFrom.BackColor = System.Drawing.Color.Transparent
        Me.LabelFrom.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFrom.ForeColor = System.Drawing.Color.White
        Me.LabelFrom.Location = New System.Drawing.Point(735, 173)
        Me.LabelFrom.Name = "LabelFrom"
        Me.LabelFrom.Size = New System.Drawing.Size(188, 31)
        Me.LabelFrom.TabIndex = 181
        Me.LabelFrom.Text = "Permitted from"
        '
        'LabelAllow
        '
        Me.LabelAllow.AutoSize = True
        Me.LabelAllow.BackColor = System.Drawing.Color.Transparent
        Me.LabelAllow.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAllow.ForeColor = System.Drawing.Color.Orange
        Me.LabelAllow.Location = New System.Drawing.Point(735, 130)
        Me.LabelAllow.Name = "LabelAllow"
        Me.LabelAllow.Size = New System.Drawing.Size(358, 31)
        Me.LabelAllow.TabIndex = 180
        Me.LabelAllow.Text = "Allowed Switching-on Times"
        '
        'ComboBox_TimeFrom
        '
        Me.ComboBox_TimeFrom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_TimeFrom.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_TimeFrom.FormattingEnabled = True
        Me.ComboBox_TimeFrom.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00", "23:59"})
        Me.ComboBox_TimeFrom.Location = New System.Drawing.Point(930, 173)
        Me.ComboBox_TimeFrom.Name = "ComboBox_TimeFrom"
        Me.ComboBox_TimeFrom.Size = New System.Drawing.Size(89, 39)
        Me.ComboBox_TimeFrom.TabIndex = 179
        Me.ComboBox_TimeFrom.Text = "00:00"
        '
        'ButtonTEST
        '
        Me.ButtonTEST.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonTEST.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTEST.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTEST.ForeColor = System.Drawing.Color.White
        Me.ButtonTEST.Location = New System.Drawing.Point(930, 435)
        Me.ButtonTEST.Name = "ButtonTEST"
        Me.ButtonTEST.Size = New System.Drawing.Size(329, 111)
        Me.ButtonTEST.TabIndex = 7
        Me.ButtonTEST.Text = "Test & Save"
        Me.ButtonTEST.UseVisualStyleBackColor = False
        '
        'TextBoxSwitchIP
        '
        Me.TextBoxSwitchIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSwitchIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBoxSwitchIP.Location = New System.Drawing.Point(299, 262)
        Me.TextBoxSwitchIP.Name = "TextBoxSwitchIP"
        Me.TextBoxSwitchIP.Size = New System.Drawing.Size(211, 38)
        Me.TextBoxSwitchIP.TabIndex = 3
        Me.TextBoxSwitchIP.Text = "192.168.178.123"
        '
        'Label_IP
        '
        Me.Label_IP.AutoSize = True
        Me.Label_IP.BackColor = System.Drawing.Color.Transparent
        Me.Label_IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IP.ForeColor = System.Drawing.Color.White
        Me.Label_IP.Location = New System.Drawing.Point(47, 264)
        Me.Label_IP.Name = "Label_IP"
        Me.Label_IP.Size = New System.Drawing.Size(224, 31)
        Me.Label_IP.TabIndex = 174
        Me.Label_IP.Text = "Device IP-address:"
        '
        'Label_LogicNumber
        '
        Me.Label_LogicNumber.AutoSize = True
        Me.Label_LogicNumber.BackColor = System.Drawing.Color.Transparent
        Me.Label_LogicNumber.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LogicNumber.ForeColor = System.Drawing.Color.Orange
        Me.Label_LogicNumber.Location = New System.Drawing.Point(47, 130)
        Me.Label_LogicNumber.Name = "Label_LogicNumber"
        Me.Label_LogicNumber.Size = New System.Drawing.Size(154, 31)
        Me.Label_LogicNumber.TabIndex = 173
        Me.Label_LogicNumber.Text = "Edit Logic 1"
        '
        'ComboBoxSurePlusMode
        '
        Me.ComboBoxSurePlusMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxSurePlusMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxSurePlusMode.FormattingEnabled = True
        Me.ComboBoxSurePlusMode.Items.AddRange(New Object() {"off", "Battery SOC", "DC Power", "Smartmeter", "Timespan", "Depends on price"})
        Me.ComboBoxSurePlusMode.Location = New System.Drawing.Point(299, 342)
        Me.ComboBoxSurePlusMode.Name = "ComboBoxSurePlusMode"
        Me.ComboBoxSurePlusMode.Size = New System.Drawing.Size(282, 39)
        Me.ComboBoxSurePlusMode.TabIndex = 5
        Me.ComboBoxSurePlusMode.Text = "off"
        '
        'LabelMode
        '
        Me.LabelMode.AutoSize = True
        Me.LabelMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelMode.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMode.ForeColor = System.Drawing.Color.Orange
        Me.LabelMode.Location = New System.Drawing.Point(47, 345)
        Me.LabelMode.Name = "LabelMode"
        Me.LabelMode.Size = New System.Drawing.Size(190, 31)
        Me.LabelMode.TabIndex = 170
        Me.LabelMode.Text = "Surplus Mode:"
        '
        'ButtonTESTANDSAVE
        '
        Me.ButtonTESTANDSAVE.BackColor = System.Drawing.Color.Orange
        Me.ButtonTESTANDSAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTESTANDSAVE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTESTANDSAVE.ForeColor = System.Drawing.Color.White
        Me.ButtonTESTANDSAVE.Location = New System.Drawing.Point(930, 551)
        Me.ButtonTESTANDSAVE.Name = "ButtonTESTANDSAVE"
        Me.ButtonTESTANDSAVE.Size = New System.Drawing.Size(329, 110)
        Me.ButtonTESTANDSAVE.TabIndex = 8
        Me.ButtonTESTANDSAVE.Text = "Close"
        Me.ButtonTESTANDSAVE.UseVisualStyleBackColor = False
        '
        'LabelChannel
        '
        Me.LabelChannel.AutoSize = True
        Me.LabelChannel.BackColor = System.Drawing.Color.Transparent
        Me.LabelChannel.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChannel.ForeColor = System.Drawing.Color.White
        Me.LabelChannel.Location = New System.Drawing.Point(516, 265)
        Me.LabelChannel.Name = "LabelChannel"
        Me.LabelChannel.Size = New System.Drawing.Size(114, 31)
        Me.LabelChannel.TabIndex = 191
        Me.LabelChannel.Text = "Channel:"
        '
        'ComboBoxDEVCHANNEL
        '
        Me.ComboBoxDEVCHANNEL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDEVCHANNEL.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDEVCHANNEL.FormattingEnabled = True
        Me.ComboBoxDEVCHANNEL.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBoxDEVCHANNEL.Location = New System.Drawing.Point(640, 262)
        Me.ComboBoxDEVCHANNEL.Name = "ComboBoxDEVCHANNEL"
        Me.ComboBoxDEVCHANNEL.Size = New System.Drawing.Size(67, 39)
        Me.ComboBoxDEVCHANNEL.TabIndex = 4
        Me.ComboBoxDEVCHANNEL.Text = "0"
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelType.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelType.ForeColor = System.Drawing.Color.White
        Me.LabelType.Location = New System.Drawing.Point(47, 220)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(155, 31)
        Me.LabelType.TabIndex = 189
        Me.LabelType.Text = "Device type:"
        '
        'ComboBoxDEVTYPE
        '
        Me.ComboBoxDEVTYPE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDEVTYPE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDEVTYPE.FormattingEnabled = True
        Me.ComboBoxDEVTYPE.Items.AddRange(New Object() {"- (off)", "Shelly PLUS / PRO", "myStrom", "Shelly Plug S", "Daikin", "HTTP-URL (Alexa):"})
        Me.ComboBoxDEVTYPE.Location = New System.Drawing.Point(299, 217)
        Me.ComboBoxDEVTYPE.Name = "ComboBoxDEVTYPE"
        Me.ComboBoxDEVTYPE.Size = New System.Drawing.Size(408, 39)
        Me.ComboBoxDEVTYPE.TabIndex = 2
        Me.ComboBoxDEVTYPE.Text = "- (off)"
        '
        'LabelMinimum
        '
        Me.LabelMinimum.AutoSize = True
        Me.LabelMinimum.BackColor = System.Drawing.Color.Transparent
        Me.LabelMinimum.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinimum.ForeColor = System.Drawing.Color.White
        Me.LabelMinimum.Location = New System.Drawing.Point(730, 344)
        Me.LabelMinimum.Name = "LabelMinimum"
        Me.LabelMinimum.Size = New System.Drawing.Size(289, 62)
        Me.LabelMinimum.TabIndex = 193
        Me.LabelMinimum.Text = "Minimum runtime to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "prevent device damage:"
        '
        'LabelMinutes
        '
        Me.LabelMinutes.AutoSize = True
        Me.LabelMinutes.BackColor = System.Drawing.Color.Transparent
        Me.LabelMinutes.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinutes.ForeColor = System.Drawing.Color.White
        Me.LabelMinutes.Location = New System.Drawing.Point(1148, 375)
        Me.LabelMinutes.Name = "LabelMinutes"
        Me.LabelMinutes.Size = New System.Drawing.Size(106, 31)
        Me.LabelMinutes.TabIndex = 194
        Me.LabelMinutes.Text = "minutes"
        '
        'NumericUpDown_MinumumRuntime
        '
        Me.NumericUpDown_MinumumRuntime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_MinumumRuntime.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_MinumumRuntime.Location = New System.Drawing.Point(1034, 368)
        Me.NumericUpDown_MinumumRuntime.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.NumericUpDown_MinumumRuntime.Name = "NumericUpDown_MinumumRuntime"
        Me.NumericUpDown_MinumumRuntime.Size = New System.Drawing.Size(101, 38)
        Me.NumericUpDown_MinumumRuntime.TabIndex = 692
        Me.NumericUpDown_MinumumRuntime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_MinumumRuntime.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelClickTo)
        Me.Panel1.Controls.Add(Me.LabelActLog)
        Me.Panel1.Controls.Add(Me.PanelLogic5)
        Me.Panel1.Controls.Add(Me.PanelLogic4)
        Me.Panel1.Controls.Add(Me.PanelLogic3)
        Me.Panel1.Controls.Add(Me.PanelLogic2)
        Me.Panel1.Controls.Add(Me.PanelLogic1)
        Me.Panel1.Location = New System.Drawing.Point(534, 31)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(725, 69)
        Me.Panel1.TabIndex = 693
        '
        'LabelClickTo
        '
        Me.LabelClickTo.AutoSize = True
        Me.LabelClickTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelClickTo.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClickTo.ForeColor = System.Drawing.Color.White
        Me.LabelClickTo.Location = New System.Drawing.Point(3, 36)
        Me.LabelClickTo.Name = "LabelClickTo"
        Me.LabelClickTo.Size = New System.Drawing.Size(139, 25)
        Me.LabelClickTo.TabIndex = 699
        Me.LabelClickTo.Text = "Click to select"
        '
        'LabelActLog
        '
        Me.LabelActLog.AutoSize = True
        Me.LabelActLog.BackColor = System.Drawing.Color.Transparent
        Me.LabelActLog.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelActLog.ForeColor = System.Drawing.Color.Orange
        Me.LabelActLog.Location = New System.Drawing.Point(3, 3)
        Me.LabelActLog.Name = "LabelActLog"
        Me.LabelActLog.Size = New System.Drawing.Size(179, 31)
        Me.LabelActLog.TabIndex = 694
        Me.LabelActLog.Text = "Active Logics:"
        '
        'PanelLogic5
        '
        Me.PanelLogic5.BackColor = System.Drawing.Color.DimGray
        Me.PanelLogic5.Controls.Add(Me.Label_Logic5)
        Me.PanelLogic5.Location = New System.Drawing.Point(618, 3)
        Me.PanelLogic5.Name = "PanelLogic5"
        Me.PanelLogic5.Size = New System.Drawing.Size(100, 60)
        Me.PanelLogic5.TabIndex = 698
        Me.PanelLogic5.Tag = "5"
        '
        'Label_Logic5
        '
        Me.Label_Logic5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Logic5.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Logic5.ForeColor = System.Drawing.Color.White
        Me.Label_Logic5.Location = New System.Drawing.Point(6, 15)
        Me.Label_Logic5.Name = "Label_Logic5"
        Me.Label_Logic5.Size = New System.Drawing.Size(89, 31)
        Me.Label_Logic5.TabIndex = 696
        Me.Label_Logic5.Tag = "5"
        Me.Label_Logic5.Text = "OFF"
        Me.Label_Logic5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelLogic4
        '
        Me.PanelLogic4.BackColor = System.Drawing.Color.DimGray
        Me.PanelLogic4.Controls.Add(Me.Label_Logic4)
        Me.PanelLogic4.Location = New System.Drawing.Point(512, 3)
        Me.PanelLogic4.Name = "PanelLogic4"
        Me.PanelLogic4.Size = New System.Drawing.Size(100, 60)
        Me.PanelLogic4.TabIndex = 697
        Me.PanelLogic4.Tag = "4"
        '
        'Label_Logic4
        '
        Me.Label_Logic4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Logic4.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Logic4.ForeColor = System.Drawing.Color.White
        Me.Label_Logic4.Location = New System.Drawing.Point(6, 15)
        Me.Label_Logic4.Name = "Label_Logic4"
        Me.Label_Logic4.Size = New System.Drawing.Size(89, 31)
        Me.Label_Logic4.TabIndex = 696
        Me.Label_Logic4.Tag = "4"
        Me.Label_Logic4.Text = "OFF"
        Me.Label_Logic4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelLogic3
        '
        Me.PanelLogic3.BackColor = System.Drawing.Color.DimGray
        Me.PanelLogic3.Controls.Add(Me.Label_Logic3)
        Me.PanelLogic3.Location = New System.Drawing.Point(406, 3)
        Me.PanelLogic3.Name = "PanelLogic3"
        Me.PanelLogic3.Size = New System.Drawing.Size(100, 60)
        Me.PanelLogic3.TabIndex = 696
        Me.PanelLogic3.Tag = "3"
        '
        'Label_Logic3
        '
        Me.Label_Logic3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Logic3.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Logic3.ForeColor = System.Drawing.Color.White
        Me.Label_Logic3.Location = New System.Drawing.Point(6, 15)
        Me.Label_Logic3.Name = "Label_Logic3"
        Me.Label_Logic3.Size = New System.Drawing.Size(89, 31)
        Me.Label_Logic3.TabIndex = 696
        Me.Label_Logic3.Tag = "3"
        Me.Label_Logic3.Text = "OFF"
        Me.Label_Logic3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelLogic2
        '
        Me.PanelLogic2.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.PanelLogic2.Controls.Add(Me.Label_Logic2)
        Me.PanelLogic2.Location = New System.Drawing.Point(300, 3)
        Me.PanelLogic2.Name = "PanelLogic2"
        Me.PanelLogic2.Size = New System.Drawing.Size(100, 60)
        Me.PanelLogic2.TabIndex = 695
        Me.PanelLogic2.Tag = "2"
        '
        'Label_Logic2
        '
        Me.Label_Logic2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Logic2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Logic2.ForeColor = System.Drawing.Color.White
        Me.Label_Logic2.Location = New System.Drawing.Point(6, 15)
        Me.Label_Logic2.Name = "Label_Logic2"
        Me.Label_Logic2.Size = New System.Drawing.Size(89, 31)
        Me.Label_Logic2.TabIndex = 696
        Me.Label_Logic2.Tag = "2"
        Me.Label_Logic2.Text = "OFF"
        Me.Label_Logic2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelLogic1
        '
        Me.PanelLogic1.BackColor = System.Drawing.Color.Orange
        Me.PanelLogic1.Controls.Add(Me.Label_Logic1)
        Me.PanelLogic1.Location = New System.Drawing.Point(194, 3)
        Me.PanelLogic1.Name = "PanelLogic1"
        Me.PanelLogic1.Size = New System.Drawing.Size(100, 60)
        Me.PanelLogic1.TabIndex = 694
        Me.PanelLogic1.Tag = "1"
        '
        'Label_Logic1
        '
        Me.Label_Logic1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Logic1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Logic1.ForeColor = System.Drawing.Color.White
        Me.Label_Logic1.Location = New System.Drawing.Point(6, 15)
        Me.Label_Logic1.Name = "Label_Logic1"
        Me.Label_Logic1.Size = New System.Drawing.Size(89, 31)
        Me.Label_Logic1.TabIndex = 695
        Me.Label_Logic1.Tag = "1"
        Me.Label_Logic1.Text = "OFF"
        Me.Label_Logic1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox_Name
        '
        Me.TextBox_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Name.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextBox_Name.Location = New System.Drawing.Point(299, 173)
        Me.TextBox_Name.Name = "TextBox_Name"
        Me.TextBox_Name.Size = New System.Drawing.Size(408, 38)
        Me.TextBox_Name.TabIndex = 1
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.White
        Me.LabelName.Location = New System.Drawing.Point(47, 175)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(89, 31)
        Me.LabelName.TabIndex = 694
        Me.LabelName.Text = "Name:"
        '
        'Timer_Schaltstatus
        '
        Me.Timer_Schaltstatus.Interval = 3000
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.ShellyIcon_4Pro
        Me.PictureBox9.Location = New System.Drawing.Point(1059, 163)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(200, 200)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 169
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
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Image = My.Resources.foto
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Name = "SendScreenshotToXxxyourmailcomToolStripMenuItem"
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Size = New System.Drawing.Size(656, 44)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to xxx@yourmail.com"
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = My.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 664)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'Panel_Price
        '
        Me.Panel_Price.Controls.Add(Me.Label1)
        Me.Panel_Price.Controls.Add(Me.NumericUpDown_Price)
        Me.Panel_Price.Controls.Add(Me.Label_Price2)
        Me.Panel_Price.Controls.Add(Me.PictureBox2)
        Me.Panel_Price.Controls.Add(Me.Label_Price)
        Me.Panel_Price.ForeColor = System.Drawing.Color.White
        Me.Panel_Price.Location = New System.Drawing.Point(713, 272)
        Me.Panel_Price.Name = "Panel_Price"
        Me.Panel_Price.Size = New System.Drawing.Size(878, 195)
        Me.Panel_Price.TabIndex = 704
        Me.Panel_Price.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(712, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 31)
        Me.Label1.TabIndex = 689
        Me.Label1.Text = "(2-8)"
        '
        'NumericUpDown_Price
        '
        Me.NumericUpDown_Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown_Price.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.NumericUpDown_Price.Location = New System.Drawing.Point(605, 127)
        Me.NumericUpDown_Price.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.NumericUpDown_Price.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_Price.Name = "NumericUpDown_Price"
        Me.NumericUpDown_Price.Size = New System.Drawing.Size(101, 38)
        Me.NumericUpDown_Price.TabIndex = 688
        Me.NumericUpDown_Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown_Price.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label_Price2
        '
        Me.Label_Price2.AutoSize = True
        Me.Label_Price2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price2.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price2.ForeColor = System.Drawing.Color.White
        Me.Label_Price2.Location = New System.Drawing.Point(93, 129)
        Me.Label_Price2.Name = "Label_Price2"
        Me.Label_Price2.Size = New System.Drawing.Size(494, 31)
        Me.Label_Price2.TabIndex = 687
        Me.Label_Price2.Text = "Switch on, if hourly price ranking is under:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.GARBENIX_IMAGE_Grid
        Me.PictureBox2.Location = New System.Drawing.Point(30, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 686
        Me.PictureBox2.TabStop = False
        '
        'Label_Price
        '
        Me.Label_Price.BackColor = System.Drawing.Color.Transparent
        Me.Label_Price.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Price.ForeColor = System.Drawing.Color.White
        Me.Label_Price.Location = New System.Drawing.Point(93, 11)
        Me.Label_Price.Name = "Label_Price"
        Me.Label_Price.Size = New System.Drawing.Size(770, 102)
        Me.Label_Price.TabIndex = 153
        Me.Label_Price.Text = "As soon as the price falls below a certain threshold (ranking 1-7), the surplus d" &
    "evice is activated. Ranking 1 = lowest price. Ranking 7 = still below average pr" &
    "ice."
        '
        'FRM_Sureplus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Panel_Price)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.TextBox_Name)
        Me.Controls.Add(Me.LabelName)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.NumericUpDown_MinumumRuntime)
        Me.Controls.Add(Me.LabelMinutes)
        Me.Controls.Add(Me.LabelMinimum)
        Me.Controls.Add(Me.LabelChannel)
        Me.Controls.Add(Me.ComboBoxDEVCHANNEL)
        Me.Controls.Add(Me.LabelType)
        Me.Controls.Add(Me.ComboBoxDEVTYPE)
        Me.Controls.Add(Me.Button_Use)
        Me.Controls.Add(Me.Panel_BatterySOC)
        Me.Controls.Add(Me.Panel_DCPower)
        Me.Controls.Add(Me.Panel_Smartmeter)
        Me.Controls.Add(Me.Panel_CH_Time)
        Me.Controls.Add(Me.LabelTo)
        Me.Controls.Add(Me.ComboBox_TimeTo)
        Me.Controls.Add(Me.LabelFrom)
        Me.Controls.Add(Me.LabelAllow)
        Me.Controls.Add(Me.ComboBox_TimeFrom)
        Me.Controls.Add(Me.ButtonTEST)
        Me.Controls.Add(Me.TextBoxSwitchIP)
        Me.Controls.Add(Me.Label_IP)
        Me.Controls.Add(Me.Label_LogicNumber)
        Me.Controls.Add(Me.ComboBoxSurePlusMode)
        Me.Controls.Add(Me.LabelMode)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.ButtonTESTANDSAVE)
        Me.Controls.Add(Me.Panel_Back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Sureplus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Sureplus"
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_BatterySOC.ResumeLayout(False)
        Me.Panel_BatterySOC.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSOCTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSOCFROM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DCPower.ResumeLayout(False)
        Me.Panel_DCPower.PerformLayout()
        CType(Me.NumericUpDown_EnergyDC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Smartmeter.ResumeLayout(False)
        Me.Panel_Smartmeter.PerformLayout()
        CType(Me.NumericUpDown_EnergyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_CH_Time.ResumeLayout(False)
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_MinumumRuntime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelLogic5.ResumeLayout(False)
        Me.PanelLogic4.ResumeLayout(False)
        Me.PanelLogic3.ResumeLayout(False)
        Me.PanelLogic2.ResumeLayout(False)
        Me.PanelLogic1.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Price.ResumeLayout(False)
        Me.Panel_Price.PerformLayout()
        CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_Back As Panel
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents Label_Titel As Label
    Friend WithEvents Button_Use As Button
    Friend WithEvents Panel_BatterySOC As Panel
    Friend WithEvents LabelBattMode As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents NumericUpDownSOCTO As NumericUpDown
    Friend WithEvents LabelBattBelow As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents NumericUpDownSOCFROM As NumericUpDown
    Friend WithEvents LabelBattAbove As Label
    Friend WithEvents Panel_DCPower As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents NumericUpDown_EnergyDC As NumericUpDown
    Friend WithEvents LabelHausreserveDC As Label
    Friend WithEvents PictureBoxSOLAR As PictureBox
    Friend WithEvents LabelDCMode As Label
    Friend WithEvents Panel_Smartmeter As Panel
    Friend WithEvents PictureBoxGRID As PictureBox
    Friend WithEvents LabelGridMode As Label
    Friend WithEvents Panel_CH_Time As Panel
    Friend WithEvents PictureBox_Batt As PictureBox
    Friend WithEvents Label_TimeMode As Label
    Friend WithEvents LabelTo As Label
    Friend WithEvents ComboBox_TimeTo As ComboBox
    Friend WithEvents LabelFrom As Label
    Friend WithEvents LabelAllow As Label
    Friend WithEvents ComboBox_TimeFrom As ComboBox
    Friend WithEvents ButtonTEST As Button
    Friend WithEvents TextBoxSwitchIP As TextBox
    Friend WithEvents Label_IP As Label
    Friend WithEvents Label_LogicNumber As Label
    Friend WithEvents ComboBoxSurePlusMode As ComboBox
    Friend WithEvents LabelMode As Label
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents ButtonTESTANDSAVE As Button
    Friend WithEvents LabelChannel As Label
    Friend WithEvents ComboBoxDEVCHANNEL As ComboBox
    Friend WithEvents LabelType As Label
    Friend WithEvents ComboBoxDEVTYPE As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents NumericUpDown_EnergyGrid As NumericUpDown
    Friend WithEvents LabelHausReserveGrid As Label
    Friend WithEvents LabelMinimum As Label
    Friend WithEvents LabelMinutes As Label
    Friend WithEvents NumericUpDown_MinumumRuntime As NumericUpDown
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LabelActLog As Label
    Friend WithEvents PanelLogic5 As Panel
    Friend WithEvents PanelLogic4 As Panel
    Friend WithEvents PanelLogic3 As Panel
    Friend WithEvents PanelLogic2 As Panel
    Friend WithEvents PanelLogic1 As Panel
    Friend WithEvents TextBox_Name As TextBox
    Friend WithEvents LabelName As Label
    Friend WithEvents Timer_Schaltstatus As Timer
    Friend WithEvents LabelClickTo As Label
    Friend WithEvents Label_Logic5 As Label
    Friend WithEvents Label_Logic4 As Label
    Friend WithEvents Label_Logic3 As Label
    Friend WithEvents Label_Logic2 As Label
    Friend WithEvents Label_Logic1 As Label
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents Panel_Price As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents NumericUpDown_Price As NumericUpDown
    Friend WithEvents Label_Price2 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label_Price As Label
End Class
