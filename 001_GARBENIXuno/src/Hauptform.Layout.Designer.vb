Partial Class Hauptform
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hauptform))
        Me.ButtonStatus = New System.Windows.Forms.Button()
        Me.Label_Time = New System.Windows.Forms.Label()
        Me.ButtonBatt = New System.Windows.Forms.Button()
        Me.Timer_Werte = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonDC = New System.Windows.Forms.Button()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.ButtonHauslast = New System.Windows.Forms.Button()
        Me.ButtonGrid = New System.Windows.Forms.Button()
        Me.ButtonGOE = New System.Windows.Forms.Button()
        Me.ButtonREPORTS = New System.Windows.Forms.Button()
        Me.ButtonToday = New System.Windows.Forms.Button()
        Me.ButtonSMARTHOME = New System.Windows.Forms.Button()
        Me.Label_Output = New System.Windows.Forms.Label()
        Me.Panel_Sureplus = New System.Windows.Forms.Panel()
        Me.LabelSPLabel3 = New System.Windows.Forms.Label()
        Me.LabelSPLabel2 = New System.Windows.Forms.Label()
        Me.LabelSPLabel1 = New System.Windows.Forms.Label()
        Me.Label_SP2 = New System.Windows.Forms.Label()
        Me.Label_SP1 = New System.Windows.Forms.Label()
        Me.Label_SP = New System.Windows.Forms.Label()
        Me.ButtonSettings = New System.Windows.Forms.Button()
        Me.Timer_Aktualisierung = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Leistungsbalken = New System.Windows.Forms.Panel()
        Me.Label_Mid = New System.Windows.Forms.Label()
        Me.Label_Min = New System.Windows.Forms.Label()
        Me.Label_MAX = New System.Windows.Forms.Label()
        Me.Panel_EFPB_Balcony = New System.Windows.Forms.Panel()
        Me.Label_EFPB_Battery = New System.Windows.Forms.Label()
        Me.Panel_EFPB_Battery = New System.Windows.Forms.Panel()
        Me.Panel_EFPB_Grid = New System.Windows.Forms.Panel()
        Me.Panel_EFPB_Houseload = New System.Windows.Forms.Panel()
        Me.Label_EFPB_Grid = New System.Windows.Forms.Label()
        Me.Label_EFPB_Houseload = New System.Windows.Forms.Label()
        Me.Label_EFPB_DC = New System.Windows.Forms.Label()
        Me.Panel_EFPB_DC = New System.Windows.Forms.Panel()
        Me.Label_MBUSPercent = New System.Windows.Forms.Label()
        Me.Panel_Grafik = New System.Windows.Forms.Panel()
        Me.Pfeil2_TOU = New System.Windows.Forms.PictureBox()
        Me.Pfeil1_TOU = New System.Windows.Forms.PictureBox()
        Me.Pfeil_TOU = New System.Windows.Forms.PictureBox()
        Me.Pfeil_Balcony = New System.Windows.Forms.PictureBox()
        Me.Linie_Balcony = New System.Windows.Forms.Panel()
        Me.Label_FG_BALCONY = New System.Windows.Forms.Label()
        Me.PictureBoxBALCONY = New System.Windows.Forms.PictureBox()
        Me.Label_FG_Goe = New System.Windows.Forms.Label()
        Me.Linie_GOE_2 = New System.Windows.Forms.Panel()
        Me.Pfeil_GOE = New System.Windows.Forms.PictureBox()
        Me.Linie_GOE_1 = New System.Windows.Forms.Panel()
        Me.PictureBox_GOE = New System.Windows.Forms.PictureBox()
        Me.Label_SF_BattProzent = New System.Windows.Forms.Label()
        Me.Pfeil_HOUSE_GRID = New System.Windows.Forms.PictureBox()
        Me.Linie_HOUSE_GRID = New System.Windows.Forms.Panel()
        Me.Pfeil_GRID_HOUSE = New System.Windows.Forms.PictureBox()
        Me.Linie_GRID_HOUSE = New System.Windows.Forms.Panel()
        Me.Pfeil_DC_HOUSE = New System.Windows.Forms.PictureBox()
        Me.Pfeil_DC_GRID = New System.Windows.Forms.PictureBox()
        Me.Pfeil_BATT_HOUSE = New System.Windows.Forms.PictureBox()
        Me.Linie_BATT_HOUSE = New System.Windows.Forms.Panel()
        Me.Pfeil_DC_BATT = New System.Windows.Forms.PictureBox()
        Me.Linie_DC_HOUSE_2 = New System.Windows.Forms.Panel()
        Me.Linie_DC_GRID_2 = New System.Windows.Forms.Panel()
        Me.Linie_DC_HOUSE_1 = New System.Windows.Forms.Panel()
        Me.Linie_DC_GRID_1 = New System.Windows.Forms.Panel()
        Me.Linie_DC_BAT_1 = New System.Windows.Forms.Panel()
        Me.Linie_DC_BAT_2 = New System.Windows.Forms.Panel()
        Me.Linie_DC_BAT_3 = New System.Windows.Forms.Panel()
        Me.Label_FG_Haus = New System.Windows.Forms.Label()
        Me.Label_FG_Grid = New System.Windows.Forms.Label()
        Me.Label_FG_DC = New System.Windows.Forms.Label()
        Me.PictureBox_Batt = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSOLAR = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGRID = New System.Windows.Forms.PictureBox()
        Me.PictureBoxHOUSE = New System.Windows.Forms.PictureBox()
        Me.Label_FG_Batterie = New System.Windows.Forms.Label()
        Me.Linie_TOU = New System.Windows.Forms.Panel()
        Me.Panel_MBProgress = New System.Windows.Forms.Panel()
        Me.ButtonToday2 = New System.Windows.Forms.Button()
        Me.Panel_Goe = New System.Windows.Forms.Panel()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_Main = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_GoeKilowatt = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label_Phases = New System.Windows.Forms.Label()
        Me.Label_Goe_Phases = New System.Windows.Forms.Label()
        Me.PfeilGOEPhasesUp = New System.Windows.Forms.PictureBox()
        Me.PfeilGOEPhasesDown = New System.Windows.Forms.PictureBox()
        Me.Label_Current = New System.Windows.Forms.Label()
        Me.Label_Goe_Amps = New System.Windows.Forms.Label()
        Me.PfeilGOEAmpUp = New System.Windows.Forms.PictureBox()
        Me.PfeilGOEAmpDown = New System.Windows.Forms.PictureBox()
        Me.Button_Goe_on = New System.Windows.Forms.Button()
        Me.Button_Goe_off = New System.Windows.Forms.Button()
        Me.Button_Goe_Auto = New System.Windows.Forms.Button()
        Me.Label_APP = New System.Windows.Forms.Label()
        Me.Label_KIOSK = New System.Windows.Forms.Label()
        Me.Timer_Demo = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Logging = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Batteriestand = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Modbus = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Wifi = New System.Windows.Forms.PictureBox()
        Me.Timer_SpracheNachSettings = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip_EPEX = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_Hourly = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label_HexDebug = New System.Windows.Forms.Label()
        Me.Label_ShowTemp = New System.Windows.Forms.Label()
        Me.Panel_Sureplus.SuspendLayout()
        Me.Panel_Leistungsbalken.SuspendLayout()
        Me.Panel_Grafik.SuspendLayout()
        CType(Me.Pfeil2_TOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil1_TOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_TOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_Balcony, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBALCONY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_GOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_GOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_HOUSE_GRID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_GRID_HOUSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_DC_HOUSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_DC_GRID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_BATT_HOUSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pfeil_DC_BATT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxHOUSE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Goe.SuspendLayout()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PfeilGOEPhasesUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PfeilGOEPhasesDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PfeilGOEAmpUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PfeilGOEAmpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Batteriestand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Modbus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Wifi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_EPEX.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonStatus
        '
        Me.ButtonStatus.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStatus.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStatus.ForeColor = System.Drawing.Color.White
        Me.ButtonStatus.Location = New System.Drawing.Point(36, 546)
        Me.ButtonStatus.Name = "ButtonStatus"
        Me.ButtonStatus.Size = New System.Drawing.Size(297, 110)
        Me.ButtonStatus.TabIndex = 17
        Me.ButtonStatus.Text = "System"
        Me.ButtonStatus.UseVisualStyleBackColor = False
        '
        'Label_Time
        '
        Me.Label_Time.AutoSize = True
        Me.Label_Time.BackColor = System.Drawing.Color.Transparent
        Me.Label_Time.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Time.ForeColor = System.Drawing.Color.White
        Me.Label_Time.Location = New System.Drawing.Point(29, 29)
        Me.Label_Time.Name = "Label_Time"
        Me.Label_Time.Size = New System.Drawing.Size(97, 39)
        Me.Label_Time.TabIndex = 50
        Me.Label_Time.Text = "10:10"
        '
        'ButtonBatt
        '
        Me.ButtonBatt.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonBatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBatt.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBatt.ForeColor = System.Drawing.Color.White
        Me.ButtonBatt.Location = New System.Drawing.Point(642, 87)
        Me.ButtonBatt.Name = "ButtonBatt"
        Me.ButtonBatt.Size = New System.Drawing.Size(300, 300)
        Me.ButtonBatt.TabIndex = 51
        Me.ButtonBatt.Text = "100"
        Me.ButtonBatt.UseVisualStyleBackColor = False
        '
        'Timer_Werte
        '
        Me.Timer_Werte.Interval = 2000
        '
        'ButtonDC
        '
        Me.ButtonDC.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonDC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonDC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 99.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC.ForeColor = System.Drawing.Color.White
        Me.ButtonDC.Location = New System.Drawing.Point(36, 87)
        Me.ButtonDC.Name = "ButtonDC"
        Me.ButtonDC.Size = New System.Drawing.Size(600, 300)
        Me.ButtonDC.TabIndex = 53
        Me.ButtonDC.Text = "14.697"
        Me.ButtonDC.UseVisualStyleBackColor = False
        '
        'Label_Titel
        '
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(132, 27)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(989, 39)
        Me.Label_Titel.TabIndex = 56
        Me.Label_Titel.Text = "WhiteCube home Photovoltaik"
        Me.Label_Titel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonHauslast
        '
        Me.ButtonHauslast.BackColor = System.Drawing.Color.Orange
        Me.ButtonHauslast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHauslast.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonHauslast.ForeColor = System.Drawing.Color.White
        Me.ButtonHauslast.Location = New System.Drawing.Point(948, 87)
        Me.ButtonHauslast.Name = "ButtonHauslast"
        Me.ButtonHauslast.Size = New System.Drawing.Size(300, 147)
        Me.ButtonHauslast.TabIndex = 61
        Me.ButtonHauslast.Text = "1.567"
        Me.ButtonHauslast.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonHauslast.UseVisualStyleBackColor = False
        '
        'ButtonGrid
        '
        Me.ButtonGrid.BackColor = System.Drawing.Color.OrangeRed
        Me.ButtonGrid.ContextMenuStrip = Me.ContextMenuStrip_EPEX
        Me.ButtonGrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGrid.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonGrid.ForeColor = System.Drawing.Color.White
        Me.ButtonGrid.Location = New System.Drawing.Point(948, 240)
        Me.ButtonGrid.Name = "ButtonGrid"
        Me.ButtonGrid.Size = New System.Drawing.Size(300, 147)
        Me.ButtonGrid.TabIndex = 62
        Me.ButtonGrid.Text = "9.999"
        Me.ButtonGrid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonGrid.UseVisualStyleBackColor = False
        '
        'ButtonGOE
        '
        Me.ButtonGOE.BackColor = System.Drawing.Color.Gray
        Me.ButtonGOE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGOE.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonGOE.ForeColor = System.Drawing.Color.White
        Me.ButtonGOE.Location = New System.Drawing.Point(339, 546)
        Me.ButtonGOE.Name = "ButtonGOE"
        Me.ButtonGOE.Size = New System.Drawing.Size(297, 110)
        Me.ButtonGOE.TabIndex = 64
        Me.ButtonGOE.Text = "go-e"
        Me.ButtonGOE.UseVisualStyleBackColor = False
        '
        'ButtonREPORTS
        '
        Me.ButtonREPORTS.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonREPORTS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonREPORTS.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonREPORTS.ForeColor = System.Drawing.Color.White
        Me.ButtonREPORTS.Location = New System.Drawing.Point(642, 546)
        Me.ButtonREPORTS.Name = "ButtonREPORTS"
        Me.ButtonREPORTS.Size = New System.Drawing.Size(300, 110)
        Me.ButtonREPORTS.TabIndex = 67
        Me.ButtonREPORTS.Text = "Reports"
        Me.ButtonREPORTS.UseVisualStyleBackColor = False
        '
        'ButtonToday
        '
        Me.ButtonToday.BackColor = System.Drawing.Color.Orange
        Me.ButtonToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonToday.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonToday.ForeColor = System.Drawing.Color.White
        Me.ButtonToday.Location = New System.Drawing.Point(36, 393)
        Me.ButtonToday.Name = "ButtonToday"
        Me.ButtonToday.Size = New System.Drawing.Size(297, 147)
        Me.ButtonToday.TabIndex = 68
        Me.ButtonToday.Text = "Today"
        Me.ButtonToday.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonToday.UseVisualStyleBackColor = False
        '
        'ButtonSMARTHOME
        '
        Me.ButtonSMARTHOME.BackColor = System.Drawing.Color.Orange
        Me.ButtonSMARTHOME.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSMARTHOME.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSMARTHOME.ForeColor = System.Drawing.Color.White
        Me.ButtonSMARTHOME.Location = New System.Drawing.Point(948, 546)
        Me.ButtonSMARTHOME.Name = "ButtonSMARTHOME"
        Me.ButtonSMARTHOME.Size = New System.Drawing.Size(299, 110)
        Me.ButtonSMARTHOME.TabIndex = 69
        Me.ButtonSMARTHOME.Text = "Smart Home"
        Me.ButtonSMARTHOME.UseVisualStyleBackColor = False
        '
        'Label_Output
        '
        Me.Label_Output.AutoSize = True
        Me.Label_Output.BackColor = System.Drawing.Color.Transparent
        Me.Label_Output.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Output.ForeColor = System.Drawing.Color.White
        Me.Label_Output.Location = New System.Drawing.Point(234, 674)
        Me.Label_Output.Name = "Label_Output"
        Me.Label_Output.Size = New System.Drawing.Size(285, 19)
        Me.Label_Output.TabIndex = 70
        Me.Label_Output.Text = "©2023 sample.example Software - all rights reserved"
        '
        'Panel_Sureplus
        '
        Me.Panel_Sureplus.Controls.Add(Me.LabelSPLabel3)
        Me.Panel_Sureplus.Controls.Add(Me.LabelSPLabel2)
        Me.Panel_Sureplus.Controls.Add(Me.LabelSPLabel1)
        Me.Panel_Sureplus.Controls.Add(Me.Label_SP2)
        Me.Panel_Sureplus.Controls.Add(Me.Label_SP1)
        Me.Panel_Sureplus.Controls.Add(Me.Label_SP)
        Me.Panel_Sureplus.Location = New System.Drawing.Point(642, 397)
        Me.Panel_Sureplus.Name = "Panel_Sureplus"
        Me.Panel_Sureplus.Size = New System.Drawing.Size(615, 143)
        Me.Panel_Sureplus.TabIndex = 76
        '
        'LabelSPLabel3
        '
        Me.LabelSPLabel3.BackColor = System.Drawing.Color.Black
        Me.LabelSPLabel3.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPLabel3.ForeColor = System.Drawing.Color.MediumSeaGreen
        Me.LabelSPLabel3.Location = New System.Drawing.Point(409, 11)
        Me.LabelSPLabel3.Name = "LabelSPLabel3"
        Me.LabelSPLabel3.Size = New System.Drawing.Size(195, 28)
        Me.LabelSPLabel3.TabIndex = 682
        Me.LabelSPLabel3.Text = "Switch state"
        Me.LabelSPLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelSPLabel2
        '
        Me.LabelSPLabel2.AutoSize = True
        Me.LabelSPLabel2.BackColor = System.Drawing.Color.Black
        Me.LabelSPLabel2.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPLabel2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelSPLabel2.Location = New System.Drawing.Point(206, 11)
        Me.LabelSPLabel2.Name = "LabelSPLabel2"
        Me.LabelSPLabel2.Size = New System.Drawing.Size(159, 28)
        Me.LabelSPLabel2.TabIndex = 681
        Me.LabelSPLabel2.Text = "Surplus mode"
        Me.LabelSPLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelSPLabel1
        '
        Me.LabelSPLabel1.AutoSize = True
        Me.LabelSPLabel1.BackColor = System.Drawing.Color.Black
        Me.LabelSPLabel1.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSPLabel1.ForeColor = System.Drawing.Color.Orange
        Me.LabelSPLabel1.Location = New System.Drawing.Point(9, 11)
        Me.LabelSPLabel1.Name = "LabelSPLabel1"
        Me.LabelSPLabel1.Size = New System.Drawing.Size(149, 28)
        Me.LabelSPLabel1.TabIndex = 680
        Me.LabelSPLabel1.Text = "Surplus logic"
        Me.LabelSPLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_SP2
        '
        Me.Label_SP2.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SP2.ForeColor = System.Drawing.Color.White
        Me.Label_SP2.Location = New System.Drawing.Point(541, 49)
        Me.Label_SP2.Name = "Label_SP2"
        Me.Label_SP2.Size = New System.Drawing.Size(57, 97)
        Me.Label_SP2.TabIndex = 679
        Me.Label_SP2.Text = "OFF"
        Me.Label_SP2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_SP1
        '
        Me.Label_SP1.AutoSize = True
        Me.Label_SP1.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SP1.ForeColor = System.Drawing.Color.White
        Me.Label_SP1.Location = New System.Drawing.Point(212, 49)
        Me.Label_SP1.Name = "Label_SP1"
        Me.Label_SP1.Size = New System.Drawing.Size(120, 25)
        Me.Label_SP1.TabIndex = 677
        Me.Label_SP1.Text = "Smartmeter"
        '
        'Label_SP
        '
        Me.Label_SP.AutoSize = True
        Me.Label_SP.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SP.ForeColor = System.Drawing.Color.White
        Me.Label_SP.Location = New System.Drawing.Point(16, 49)
        Me.Label_SP.Name = "Label_SP"
        Me.Label_SP.Size = New System.Drawing.Size(91, 25)
        Me.Label_SP.TabIndex = 676
        Me.Label_SP.Text = "Heizstab"
        '
        'ButtonSettings
        '
        Me.ButtonSettings.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSettings.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSettings.ForeColor = System.Drawing.Color.White
        Me.ButtonSettings.Location = New System.Drawing.Point(422, 583)
        Me.ButtonSettings.Name = "ButtonSettings"
        Me.ButtonSettings.Size = New System.Drawing.Size(297, 110)
        Me.ButtonSettings.TabIndex = 78
        Me.ButtonSettings.Text = "Settings"
        Me.ButtonSettings.UseVisualStyleBackColor = False
        '
        'Timer_Aktualisierung
        '
        Me.Timer_Aktualisierung.Interval = 1000
        '
        'Panel_Leistungsbalken
        '
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_Mid)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_Min)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_MAX)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Panel_EFPB_Balcony)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_EFPB_Battery)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Panel_EFPB_Battery)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Panel_EFPB_Grid)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Panel_EFPB_Houseload)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_EFPB_Grid)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_EFPB_Houseload)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Label_EFPB_DC)
        Me.Panel_Leistungsbalken.Controls.Add(Me.Panel_EFPB_DC)
        Me.Panel_Leistungsbalken.Location = New System.Drawing.Point(675, 226)
        Me.Panel_Leistungsbalken.Name = "Panel_Leistungsbalken"
        Me.Panel_Leistungsbalken.Size = New System.Drawing.Size(615, 143)
        Me.Panel_Leistungsbalken.TabIndex = 79
        Me.Panel_Leistungsbalken.Visible = False
        '
        'Label_Mid
        '
        Me.Label_Mid.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mid.ForeColor = System.Drawing.Color.Gray
        Me.Label_Mid.Location = New System.Drawing.Point(337, 126)
        Me.Label_Mid.Name = "Label_Mid"
        Me.Label_Mid.Size = New System.Drawing.Size(67, 50)
        Me.Label_Mid.TabIndex = 684
        Me.Label_Mid.Text = "22.999"
        Me.Label_Mid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Min
        '
        Me.Label_Min.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Min.ForeColor = System.Drawing.Color.Gray
        Me.Label_Min.Location = New System.Drawing.Point(143, 126)
        Me.Label_Min.Name = "Label_Min"
        Me.Label_Min.Size = New System.Drawing.Size(67, 50)
        Me.Label_Min.TabIndex = 683
        Me.Label_Min.Text = "0"
        '
        'Label_MAX
        '
        Me.Label_MAX.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MAX.ForeColor = System.Drawing.Color.Gray
        Me.Label_MAX.Location = New System.Drawing.Point(567, 126)
        Me.Label_MAX.Name = "Label_MAX"
        Me.Label_MAX.Size = New System.Drawing.Size(54, 50)
        Me.Label_MAX.TabIndex = 682
        Me.Label_MAX.Text = "22.999"
        Me.Label_MAX.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel_EFPB_Balcony
        '
        Me.Panel_EFPB_Balcony.BackColor = System.Drawing.Color.Moccasin
        Me.Panel_EFPB_Balcony.ForeColor = System.Drawing.Color.Orange
        Me.Panel_EFPB_Balcony.Location = New System.Drawing.Point(274, 45)
        Me.Panel_EFPB_Balcony.Name = "Panel_EFPB_Balcony"
        Me.Panel_EFPB_Balcony.Size = New System.Drawing.Size(50, 20)
        Me.Panel_EFPB_Balcony.TabIndex = 679
        '
        'Label_EFPB_Battery
        '
        Me.Label_EFPB_Battery.BackColor = System.Drawing.Color.Black
        Me.Label_EFPB_Battery.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EFPB_Battery.ForeColor = System.Drawing.Color.White
        Me.Label_EFPB_Battery.Location = New System.Drawing.Point(-1, 100)
        Me.Label_EFPB_Battery.Name = "Label_EFPB_Battery"
        Me.Label_EFPB_Battery.Size = New System.Drawing.Size(138, 28)
        Me.Label_EFPB_Battery.TabIndex = 681
        Me.Label_EFPB_Battery.Text = "From Battery:"
        Me.Label_EFPB_Battery.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_EFPB_Battery
        '
        Me.Panel_EFPB_Battery.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel_EFPB_Battery.ForeColor = System.Drawing.Color.Gray
        Me.Panel_EFPB_Battery.Location = New System.Drawing.Point(151, 103)
        Me.Panel_EFPB_Battery.Name = "Panel_EFPB_Battery"
        Me.Panel_EFPB_Battery.Size = New System.Drawing.Size(158, 20)
        Me.Panel_EFPB_Battery.TabIndex = 680
        '
        'Panel_EFPB_Grid
        '
        Me.Panel_EFPB_Grid.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel_EFPB_Grid.ForeColor = System.Drawing.Color.Gray
        Me.Panel_EFPB_Grid.Location = New System.Drawing.Point(151, 74)
        Me.Panel_EFPB_Grid.Name = "Panel_EFPB_Grid"
        Me.Panel_EFPB_Grid.Size = New System.Drawing.Size(210, 20)
        Me.Panel_EFPB_Grid.TabIndex = 679
        '
        'Panel_EFPB_Houseload
        '
        Me.Panel_EFPB_Houseload.BackColor = System.Drawing.Color.Orange
        Me.Panel_EFPB_Houseload.ForeColor = System.Drawing.Color.Orange
        Me.Panel_EFPB_Houseload.Location = New System.Drawing.Point(151, 45)
        Me.Panel_EFPB_Houseload.Name = "Panel_EFPB_Houseload"
        Me.Panel_EFPB_Houseload.Size = New System.Drawing.Size(118, 20)
        Me.Panel_EFPB_Houseload.TabIndex = 678
        '
        'Label_EFPB_Grid
        '
        Me.Label_EFPB_Grid.BackColor = System.Drawing.Color.Black
        Me.Label_EFPB_Grid.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EFPB_Grid.ForeColor = System.Drawing.Color.White
        Me.Label_EFPB_Grid.Location = New System.Drawing.Point(-1, 71)
        Me.Label_EFPB_Grid.Name = "Label_EFPB_Grid"
        Me.Label_EFPB_Grid.Size = New System.Drawing.Size(138, 28)
        Me.Label_EFPB_Grid.TabIndex = 677
        Me.Label_EFPB_Grid.Text = "to Grid:"
        Me.Label_EFPB_Grid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_EFPB_Houseload
        '
        Me.Label_EFPB_Houseload.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EFPB_Houseload.ForeColor = System.Drawing.Color.White
        Me.Label_EFPB_Houseload.Location = New System.Drawing.Point(-1, 42)
        Me.Label_EFPB_Houseload.Name = "Label_EFPB_Houseload"
        Me.Label_EFPB_Houseload.Size = New System.Drawing.Size(138, 28)
        Me.Label_EFPB_Houseload.TabIndex = 676
        Me.Label_EFPB_Houseload.Text = "Houseload:"
        Me.Label_EFPB_Houseload.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_EFPB_DC
        '
        Me.Label_EFPB_DC.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EFPB_DC.ForeColor = System.Drawing.Color.White
        Me.Label_EFPB_DC.Location = New System.Drawing.Point(-6, 13)
        Me.Label_EFPB_DC.Name = "Label_EFPB_DC"
        Me.Label_EFPB_DC.Size = New System.Drawing.Size(143, 28)
        Me.Label_EFPB_DC.TabIndex = 675
        Me.Label_EFPB_DC.Text = "DC Power:"
        Me.Label_EFPB_DC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_EFPB_DC
        '
        Me.Panel_EFPB_DC.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel_EFPB_DC.ForeColor = System.Drawing.Color.Gray
        Me.Panel_EFPB_DC.Location = New System.Drawing.Point(151, 16)
        Me.Panel_EFPB_DC.Name = "Panel_EFPB_DC"
        Me.Panel_EFPB_DC.Size = New System.Drawing.Size(440, 20)
        Me.Panel_EFPB_DC.TabIndex = 674
        '
        'Label_MBUSPercent
        '
        Me.Label_MBUSPercent.AutoSize = True
        Me.Label_MBUSPercent.BackColor = System.Drawing.Color.Transparent
        Me.Label_MBUSPercent.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MBUSPercent.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_MBUSPercent.Location = New System.Drawing.Point(1141, 676)
        Me.Label_MBUSPercent.Name = "Label_MBUSPercent"
        Me.Label_MBUSPercent.Size = New System.Drawing.Size(23, 16)
        Me.Label_MBUSPercent.TabIndex = 84
        Me.Label_MBUSPercent.Text = "___"
        '
        'Panel_Grafik
        '
        Me.Panel_Grafik.Controls.Add(Me.Pfeil2_TOU)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil1_TOU)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_TOU)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_Balcony)
        Me.Panel_Grafik.Controls.Add(Me.Linie_Balcony)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_BALCONY)
        Me.Panel_Grafik.Controls.Add(Me.PictureBoxBALCONY)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_Goe)
        Me.Panel_Grafik.Controls.Add(Me.Linie_GOE_2)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_GOE)
        Me.Panel_Grafik.Controls.Add(Me.Linie_GOE_1)
        Me.Panel_Grafik.Controls.Add(Me.PictureBox_GOE)
        Me.Panel_Grafik.Controls.Add(Me.Label_SF_BattProzent)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_HOUSE_GRID)
        Me.Panel_Grafik.Controls.Add(Me.Linie_HOUSE_GRID)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_GRID_HOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Linie_GRID_HOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_DC_HOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_DC_GRID)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_BATT_HOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Linie_BATT_HOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Pfeil_DC_BATT)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_HOUSE_2)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_GRID_2)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_HOUSE_1)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_GRID_1)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_BAT_1)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_BAT_2)
        Me.Panel_Grafik.Controls.Add(Me.Linie_DC_BAT_3)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_Haus)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_Grid)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_DC)
        Me.Panel_Grafik.Controls.Add(Me.PictureBox_Batt)
        Me.Panel_Grafik.Controls.Add(Me.PictureBoxSOLAR)
        Me.Panel_Grafik.Controls.Add(Me.PictureBoxGRID)
        Me.Panel_Grafik.Controls.Add(Me.PictureBoxHOUSE)
        Me.Panel_Grafik.Controls.Add(Me.Label_FG_Batterie)
        Me.Panel_Grafik.Controls.Add(Me.Linie_TOU)
        Me.Panel_Grafik.Location = New System.Drawing.Point(625, 9)
        Me.Panel_Grafik.Name = "Panel_Grafik"
        Me.Panel_Grafik.Size = New System.Drawing.Size(615, 143)
        Me.Panel_Grafik.TabIndex = 85
        Me.Panel_Grafik.Visible = False
        '
        'Pfeil2_TOU
        '
        Me.Pfeil2_TOU.Image = My.Resources.Resources.Pfeil_links
        Me.Pfeil2_TOU.Location = New System.Drawing.Point(454, 80)
        Me.Pfeil2_TOU.Name = "Pfeil2_TOU"
        Me.Pfeil2_TOU.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil2_TOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil2_TOU.TabIndex = 725
        Me.Pfeil2_TOU.TabStop = False
        Me.Pfeil2_TOU.Tag = "475"
        '
        'Pfeil1_TOU
        '
        Me.Pfeil1_TOU.Image = My.Resources.Resources.Pfeil_links
        Me.Pfeil1_TOU.Location = New System.Drawing.Point(346, 80)
        Me.Pfeil1_TOU.Name = "Pfeil1_TOU"
        Me.Pfeil1_TOU.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil1_TOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil1_TOU.TabIndex = 724
        Me.Pfeil1_TOU.TabStop = False
        Me.Pfeil1_TOU.Tag = "475"
        '
        'Pfeil_TOU
        '
        Me.Pfeil_TOU.Image = My.Resources.Resources.Pfeil_links
        Me.Pfeil_TOU.Location = New System.Drawing.Point(187, 80)
        Me.Pfeil_TOU.Name = "Pfeil_TOU"
        Me.Pfeil_TOU.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_TOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_TOU.TabIndex = 723
        Me.Pfeil_TOU.TabStop = False
        Me.Pfeil_TOU.Tag = "475"
        '
        'Pfeil_Balcony
        '
        Me.Pfeil_Balcony.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_Balcony.Location = New System.Drawing.Point(329, 89)
        Me.Pfeil_Balcony.Name = "Pfeil_Balcony"
        Me.Pfeil_Balcony.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_Balcony.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_Balcony.TabIndex = 721
        Me.Pfeil_Balcony.TabStop = False
        Me.Pfeil_Balcony.Tag = "329"
        '
        'Linie_Balcony
        '
        Me.Linie_Balcony.BackColor = System.Drawing.Color.Orange
        Me.Linie_Balcony.ForeColor = System.Drawing.Color.Black
        Me.Linie_Balcony.Location = New System.Drawing.Point(313, 95)
        Me.Linie_Balcony.Name = "Linie_Balcony"
        Me.Linie_Balcony.Size = New System.Drawing.Size(45, 3)
        Me.Linie_Balcony.TabIndex = 720
        '
        'Label_FG_BALCONY
        '
        Me.Label_FG_BALCONY.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_BALCONY.ForeColor = System.Drawing.Color.White
        Me.Label_FG_BALCONY.Location = New System.Drawing.Point(241, 115)
        Me.Label_FG_BALCONY.Name = "Label_FG_BALCONY"
        Me.Label_FG_BALCONY.Size = New System.Drawing.Size(99, 19)
        Me.Label_FG_BALCONY.TabIndex = 719
        Me.Label_FG_BALCONY.Text = "--"
        Me.Label_FG_BALCONY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBoxBALCONY
        '
        Me.PictureBoxBALCONY.Image = My.Resources.Resources.GARBENIX_IMAGE_Balcony
        Me.PictureBoxBALCONY.Location = New System.Drawing.Point(267, 82)
        Me.PictureBoxBALCONY.Name = "PictureBoxBALCONY"
        Me.PictureBoxBALCONY.Size = New System.Drawing.Size(46, 34)
        Me.PictureBoxBALCONY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxBALCONY.TabIndex = 718
        Me.PictureBoxBALCONY.TabStop = False
        '
        'Label_FG_Goe
        '
        Me.Label_FG_Goe.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_Goe.ForeColor = System.Drawing.Color.White
        Me.Label_FG_Goe.Location = New System.Drawing.Point(451, 67)
        Me.Label_FG_Goe.Name = "Label_FG_Goe"
        Me.Label_FG_Goe.Size = New System.Drawing.Size(98, 19)
        Me.Label_FG_Goe.TabIndex = 717
        Me.Label_FG_Goe.Text = "--"
        Me.Label_FG_Goe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Linie_GOE_2
        '
        Me.Linie_GOE_2.BackColor = System.Drawing.Color.Orange
        Me.Linie_GOE_2.ForeColor = System.Drawing.Color.Black
        Me.Linie_GOE_2.Location = New System.Drawing.Point(401, 53)
        Me.Linie_GOE_2.Name = "Linie_GOE_2"
        Me.Linie_GOE_2.Size = New System.Drawing.Size(3, 18)
        Me.Linie_GOE_2.TabIndex = 716
        '
        'Pfeil_GOE
        '
        Me.Pfeil_GOE.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_GOE.Location = New System.Drawing.Point(430, 48)
        Me.Pfeil_GOE.Name = "Pfeil_GOE"
        Me.Pfeil_GOE.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_GOE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_GOE.TabIndex = 715
        Me.Pfeil_GOE.TabStop = False
        Me.Pfeil_GOE.Tag = "430"
        '
        'Linie_GOE_1
        '
        Me.Linie_GOE_1.BackColor = System.Drawing.Color.Orange
        Me.Linie_GOE_1.ForeColor = System.Drawing.Color.Black
        Me.Linie_GOE_1.Location = New System.Drawing.Point(401, 53)
        Me.Linie_GOE_1.Name = "Linie_GOE_1"
        Me.Linie_GOE_1.Size = New System.Drawing.Size(69, 3)
        Me.Linie_GOE_1.TabIndex = 714
        '
        'PictureBox_GOE
        '
        Me.PictureBox_GOE.Image = My.Resources.Resources.GARBENIX_IMAGE_Car
        Me.PictureBox_GOE.Location = New System.Drawing.Point(475, 35)
        Me.PictureBox_GOE.Name = "PictureBox_GOE"
        Me.PictureBox_GOE.Size = New System.Drawing.Size(54, 38)
        Me.PictureBox_GOE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_GOE.TabIndex = 713
        Me.PictureBox_GOE.TabStop = False
        '
        'Label_SF_BattProzent
        '
        Me.Label_SF_BattProzent.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SF_BattProzent.ForeColor = System.Drawing.Color.White
        Me.Label_SF_BattProzent.Location = New System.Drawing.Point(43, 69)
        Me.Label_SF_BattProzent.Name = "Label_SF_BattProzent"
        Me.Label_SF_BattProzent.Size = New System.Drawing.Size(37, 15)
        Me.Label_SF_BattProzent.TabIndex = 712
        Me.Label_SF_BattProzent.Text = "--"
        Me.Label_SF_BattProzent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Pfeil_HOUSE_GRID
        '
        Me.Pfeil_HOUSE_GRID.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_HOUSE_GRID.Location = New System.Drawing.Point(478, 101)
        Me.Pfeil_HOUSE_GRID.Name = "Pfeil_HOUSE_GRID"
        Me.Pfeil_HOUSE_GRID.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_HOUSE_GRID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_HOUSE_GRID.TabIndex = 711
        Me.Pfeil_HOUSE_GRID.TabStop = False
        Me.Pfeil_HOUSE_GRID.Tag = "478"
        '
        'Linie_HOUSE_GRID
        '
        Me.Linie_HOUSE_GRID.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Linie_HOUSE_GRID.ForeColor = System.Drawing.Color.Black
        Me.Linie_HOUSE_GRID.Location = New System.Drawing.Point(432, 107)
        Me.Linie_HOUSE_GRID.Name = "Linie_HOUSE_GRID"
        Me.Linie_HOUSE_GRID.Size = New System.Drawing.Size(98, 3)
        Me.Linie_HOUSE_GRID.TabIndex = 710
        '
        'Pfeil_GRID_HOUSE
        '
        Me.Pfeil_GRID_HOUSE.Image = My.Resources.Resources.Pfeil_links
        Me.Pfeil_GRID_HOUSE.Location = New System.Drawing.Point(475, 89)
        Me.Pfeil_GRID_HOUSE.Name = "Pfeil_GRID_HOUSE"
        Me.Pfeil_GRID_HOUSE.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_GRID_HOUSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_GRID_HOUSE.TabIndex = 708
        Me.Pfeil_GRID_HOUSE.TabStop = False
        Me.Pfeil_GRID_HOUSE.Tag = "475"
        '
        'Linie_GRID_HOUSE
        '
        Me.Linie_GRID_HOUSE.BackColor = System.Drawing.Color.OrangeRed
        Me.Linie_GRID_HOUSE.ForeColor = System.Drawing.Color.Black
        Me.Linie_GRID_HOUSE.Location = New System.Drawing.Point(432, 95)
        Me.Linie_GRID_HOUSE.Name = "Linie_GRID_HOUSE"
        Me.Linie_GRID_HOUSE.Size = New System.Drawing.Size(98, 3)
        Me.Linie_GRID_HOUSE.TabIndex = 707
        '
        'Pfeil_DC_HOUSE
        '
        Me.Pfeil_DC_HOUSE.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_DC_HOUSE.Location = New System.Drawing.Point(325, 47)
        Me.Pfeil_DC_HOUSE.Name = "Pfeil_DC_HOUSE"
        Me.Pfeil_DC_HOUSE.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_DC_HOUSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_DC_HOUSE.TabIndex = 706
        Me.Pfeil_DC_HOUSE.TabStop = False
        Me.Pfeil_DC_HOUSE.Tag = "325"
        '
        'Pfeil_DC_GRID
        '
        Me.Pfeil_DC_GRID.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_DC_GRID.Location = New System.Drawing.Point(418, 20)
        Me.Pfeil_DC_GRID.Name = "Pfeil_DC_GRID"
        Me.Pfeil_DC_GRID.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_DC_GRID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_DC_GRID.TabIndex = 705
        Me.Pfeil_DC_GRID.TabStop = False
        Me.Pfeil_DC_GRID.Tag = "418"
        '
        'Pfeil_BATT_HOUSE
        '
        Me.Pfeil_BATT_HOUSE.Image = My.Resources.Resources.Pfeil_rechts
        Me.Pfeil_BATT_HOUSE.Location = New System.Drawing.Point(221, 101)
        Me.Pfeil_BATT_HOUSE.Name = "Pfeil_BATT_HOUSE"
        Me.Pfeil_BATT_HOUSE.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_BATT_HOUSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_BATT_HOUSE.TabIndex = 704
        Me.Pfeil_BATT_HOUSE.TabStop = False
        Me.Pfeil_BATT_HOUSE.Tag = "221"
        '
        'Linie_BATT_HOUSE
        '
        Me.Linie_BATT_HOUSE.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Linie_BATT_HOUSE.ForeColor = System.Drawing.Color.Black
        Me.Linie_BATT_HOUSE.Location = New System.Drawing.Point(100, 107)
        Me.Linie_BATT_HOUSE.Name = "Linie_BATT_HOUSE"
        Me.Linie_BATT_HOUSE.Size = New System.Drawing.Size(258, 3)
        Me.Linie_BATT_HOUSE.TabIndex = 701
        '
        'Pfeil_DC_BATT
        '
        Me.Pfeil_DC_BATT.Image = My.Resources.Resources.Pfeil_links
        Me.Pfeil_DC_BATT.Location = New System.Drawing.Point(167, 34)
        Me.Pfeil_DC_BATT.Name = "Pfeil_DC_BATT"
        Me.Pfeil_DC_BATT.Size = New System.Drawing.Size(15, 14)
        Me.Pfeil_DC_BATT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pfeil_DC_BATT.TabIndex = 700
        Me.Pfeil_DC_BATT.TabStop = False
        Me.Pfeil_DC_BATT.Tag = "167"
        '
        'Linie_DC_HOUSE_2
        '
        Me.Linie_DC_HOUSE_2.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_HOUSE_2.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_HOUSE_2.Location = New System.Drawing.Point(392, 53)
        Me.Linie_DC_HOUSE_2.Name = "Linie_DC_HOUSE_2"
        Me.Linie_DC_HOUSE_2.Size = New System.Drawing.Size(3, 18)
        Me.Linie_DC_HOUSE_2.TabIndex = 699
        '
        'Linie_DC_GRID_2
        '
        Me.Linie_DC_GRID_2.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_GRID_2.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_GRID_2.Location = New System.Drawing.Point(563, 28)
        Me.Linie_DC_GRID_2.Name = "Linie_DC_GRID_2"
        Me.Linie_DC_GRID_2.Size = New System.Drawing.Size(3, 17)
        Me.Linie_DC_GRID_2.TabIndex = 698
        '
        'Linie_DC_HOUSE_1
        '
        Me.Linie_DC_HOUSE_1.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_HOUSE_1.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_HOUSE_1.Location = New System.Drawing.Point(275, 53)
        Me.Linie_DC_HOUSE_1.Name = "Linie_DC_HOUSE_1"
        Me.Linie_DC_HOUSE_1.Size = New System.Drawing.Size(120, 3)
        Me.Linie_DC_HOUSE_1.TabIndex = 697
        '
        'Linie_DC_GRID_1
        '
        Me.Linie_DC_GRID_1.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_GRID_1.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_GRID_1.Location = New System.Drawing.Point(275, 26)
        Me.Linie_DC_GRID_1.Name = "Linie_DC_GRID_1"
        Me.Linie_DC_GRID_1.Size = New System.Drawing.Size(291, 3)
        Me.Linie_DC_GRID_1.TabIndex = 696
        '
        'Linie_DC_BAT_1
        '
        Me.Linie_DC_BAT_1.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_BAT_1.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_BAT_1.Location = New System.Drawing.Point(147, 40)
        Me.Linie_DC_BAT_1.Name = "Linie_DC_BAT_1"
        Me.Linie_DC_BAT_1.Size = New System.Drawing.Size(49, 3)
        Me.Linie_DC_BAT_1.TabIndex = 695
        '
        'Linie_DC_BAT_2
        '
        Me.Linie_DC_BAT_2.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_BAT_2.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_BAT_2.Location = New System.Drawing.Point(147, 41)
        Me.Linie_DC_BAT_2.Name = "Linie_DC_BAT_2"
        Me.Linie_DC_BAT_2.Size = New System.Drawing.Size(3, 33)
        Me.Linie_DC_BAT_2.TabIndex = 694
        '
        'Linie_DC_BAT_3
        '
        Me.Linie_DC_BAT_3.BackColor = System.Drawing.Color.Orange
        Me.Linie_DC_BAT_3.ForeColor = System.Drawing.Color.Black
        Me.Linie_DC_BAT_3.Location = New System.Drawing.Point(99, 71)
        Me.Linie_DC_BAT_3.Name = "Linie_DC_BAT_3"
        Me.Linie_DC_BAT_3.Size = New System.Drawing.Size(50, 3)
        Me.Linie_DC_BAT_3.TabIndex = 693
        '
        'Label_FG_Haus
        '
        Me.Label_FG_Haus.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_Haus.ForeColor = System.Drawing.Color.White
        Me.Label_FG_Haus.Location = New System.Drawing.Point(345, 115)
        Me.Label_FG_Haus.Name = "Label_FG_Haus"
        Me.Label_FG_Haus.Size = New System.Drawing.Size(96, 19)
        Me.Label_FG_Haus.TabIndex = 689
        Me.Label_FG_Haus.Text = "--"
        Me.Label_FG_Haus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_FG_Grid
        '
        Me.Label_FG_Grid.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_Grid.ForeColor = System.Drawing.Color.White
        Me.Label_FG_Grid.Location = New System.Drawing.Point(514, 99)
        Me.Label_FG_Grid.Name = "Label_FG_Grid"
        Me.Label_FG_Grid.Size = New System.Drawing.Size(98, 19)
        Me.Label_FG_Grid.TabIndex = 688
        Me.Label_FG_Grid.Text = "--"
        Me.Label_FG_Grid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_FG_DC
        '
        Me.Label_FG_DC.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_DC.ForeColor = System.Drawing.Color.White
        Me.Label_FG_DC.Location = New System.Drawing.Point(183, 53)
        Me.Label_FG_DC.Name = "Label_FG_DC"
        Me.Label_FG_DC.Size = New System.Drawing.Size(99, 19)
        Me.Label_FG_DC.TabIndex = 687
        Me.Label_FG_DC.Text = "--"
        Me.Label_FG_DC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox_Batt
        '
        Me.PictureBox_Batt.Image = My.Resources.Resources.akku0
        Me.PictureBox_Batt.Location = New System.Drawing.Point(36, 63)
        Me.PictureBox_Batt.Name = "PictureBox_Batt"
        Me.PictureBox_Batt.Size = New System.Drawing.Size(53, 27)
        Me.PictureBox_Batt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Batt.TabIndex = 686
        Me.PictureBox_Batt.TabStop = False
        '
        'PictureBoxSOLAR
        '
        Me.PictureBoxSOLAR.Image = My.Resources.Resources.GARBENIX_IMAGE_Solar
        Me.PictureBoxSOLAR.Location = New System.Drawing.Point(208, 5)
        Me.PictureBoxSOLAR.Name = "PictureBoxSOLAR"
        Me.PictureBoxSOLAR.Size = New System.Drawing.Size(57, 46)
        Me.PictureBoxSOLAR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxSOLAR.TabIndex = 685
        Me.PictureBoxSOLAR.TabStop = False
        '
        'PictureBoxGRID
        '
        Me.PictureBoxGRID.Image = My.Resources.Resources.GARBENIX_IMAGE_Grid
        Me.PictureBoxGRID.Location = New System.Drawing.Point(543, 52)
        Me.PictureBoxGRID.Name = "PictureBoxGRID"
        Me.PictureBoxGRID.Size = New System.Drawing.Size(41, 48)
        Me.PictureBoxGRID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxGRID.TabIndex = 684
        Me.PictureBoxGRID.TabStop = False
        '
        'PictureBoxHOUSE
        '
        Me.PictureBoxHOUSE.Image = My.Resources.Resources.GARBENIX_IMAGE_House
        Me.PictureBoxHOUSE.Location = New System.Drawing.Point(369, 77)
        Me.PictureBoxHOUSE.Name = "PictureBoxHOUSE"
        Me.PictureBoxHOUSE.Size = New System.Drawing.Size(48, 38)
        Me.PictureBoxHOUSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxHOUSE.TabIndex = 683
        Me.PictureBoxHOUSE.TabStop = False
        '
        'Label_FG_Batterie
        '
        Me.Label_FG_Batterie.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FG_Batterie.ForeColor = System.Drawing.Color.White
        Me.Label_FG_Batterie.Location = New System.Drawing.Point(17, 94)
        Me.Label_FG_Batterie.Name = "Label_FG_Batterie"
        Me.Label_FG_Batterie.Size = New System.Drawing.Size(85, 25)
        Me.Label_FG_Batterie.TabIndex = 680
        Me.Label_FG_Batterie.Text = "--"
        Me.Label_FG_Batterie.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Linie_TOU
        '
        Me.Linie_TOU.BackColor = System.Drawing.Color.DodgerBlue
        Me.Linie_TOU.ForeColor = System.Drawing.Color.Black
        Me.Linie_TOU.Location = New System.Drawing.Point(100, 86)
        Me.Linie_TOU.Name = "Linie_TOU"
        Me.Linie_TOU.Size = New System.Drawing.Size(430, 3)
        Me.Linie_TOU.TabIndex = 722
        '
        'Panel_MBProgress
        '
        Me.Panel_MBProgress.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel_MBProgress.ForeColor = System.Drawing.Color.Black
        Me.Panel_MBProgress.Location = New System.Drawing.Point(1144, 699)
        Me.Panel_MBProgress.Name = "Panel_MBProgress"
        Me.Panel_MBProgress.Size = New System.Drawing.Size(100, 3)
        Me.Panel_MBProgress.TabIndex = 694
        '
        'ButtonToday2
        '
        Me.ButtonToday2.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonToday2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonToday2.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonToday2.ForeColor = System.Drawing.Color.White
        Me.ButtonToday2.Location = New System.Drawing.Point(339, 393)
        Me.ButtonToday2.Name = "ButtonToday2"
        Me.ButtonToday2.Size = New System.Drawing.Size(297, 147)
        Me.ButtonToday2.TabIndex = 695
        Me.ButtonToday2.Text = "Today"
        Me.ButtonToday2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonToday2.UseVisualStyleBackColor = False
        '
        'Panel_Goe
        '
        Me.Panel_Goe.Controls.Add(Me.Panel_Back)
        Me.Panel_Goe.Controls.Add(Me.Label2)
        Me.Panel_Goe.Controls.Add(Me.Label_GoeKilowatt)
        Me.Panel_Goe.Controls.Add(Me.PictureBox9)
        Me.Panel_Goe.Controls.Add(Me.Label_Phases)
        Me.Panel_Goe.Controls.Add(Me.Label_Goe_Phases)
        Me.Panel_Goe.Controls.Add(Me.PfeilGOEPhasesUp)
        Me.Panel_Goe.Controls.Add(Me.PfeilGOEPhasesDown)
        Me.Panel_Goe.Controls.Add(Me.Label_Current)
        Me.Panel_Goe.Controls.Add(Me.Label_Goe_Amps)
        Me.Panel_Goe.Controls.Add(Me.PfeilGOEAmpUp)
        Me.Panel_Goe.Controls.Add(Me.PfeilGOEAmpDown)
        Me.Panel_Goe.Controls.Add(Me.Button_Goe_on)
        Me.Panel_Goe.Controls.Add(Me.Button_Goe_off)
        Me.Panel_Goe.Controls.Add(Me.Button_Goe_Auto)
        Me.Panel_Goe.Location = New System.Drawing.Point(1263, 29)
        Me.Panel_Goe.Name = "Panel_Goe"
        Me.Panel_Goe.Size = New System.Drawing.Size(1280, 720)
        Me.Panel_Goe.TabIndex = 696
        Me.Panel_Goe.Visible = False
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Main)
        Me.Panel_Back.Location = New System.Drawing.Point(3, 5)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(594, 118)
        Me.Panel_Back.TabIndex = 146
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(23, 25)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 145
        Me.PictureBox_Back.TabStop = False
        '
        'Label_Main
        '
        Me.Label_Main.AutoSize = True
        Me.Label_Main.BackColor = System.Drawing.Color.Transparent
        Me.Label_Main.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Main.ForeColor = System.Drawing.Color.White
        Me.Label_Main.Location = New System.Drawing.Point(77, 24)
        Me.Label_Main.Name = "Label_Main"
        Me.Label_Main.Size = New System.Drawing.Size(92, 39)
        Me.Label_Main.TabIndex = 144
        Me.Label_Main.Text = "Main"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(32, 674)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 19)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "GARBENIX.uno"
        '
        'Label_GoeKilowatt
        '
        Me.Label_GoeKilowatt.BackColor = System.Drawing.Color.Transparent
        Me.Label_GoeKilowatt.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GoeKilowatt.ForeColor = System.Drawing.Color.White
        Me.Label_GoeKilowatt.Location = New System.Drawing.Point(495, 401)
        Me.Label_GoeKilowatt.Name = "Label_GoeKilowatt"
        Me.Label_GoeKilowatt.Size = New System.Drawing.Size(297, 31)
        Me.Label_GoeKilowatt.TabIndex = 124
        Me.Label_GoeKilowatt.Text = "0,0 kW"
        Me.Label_GoeKilowatt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.go_e2
        Me.PictureBox9.Location = New System.Drawing.Point(608, 246)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(78, 137)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 121
        Me.PictureBox9.TabStop = False
        '
        'Label_Phases
        '
        Me.Label_Phases.BackColor = System.Drawing.Color.Transparent
        Me.Label_Phases.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Phases.ForeColor = System.Drawing.Color.Orange
        Me.Label_Phases.Location = New System.Drawing.Point(824, 131)
        Me.Label_Phases.Name = "Label_Phases"
        Me.Label_Phases.Size = New System.Drawing.Size(325, 64)
        Me.Label_Phases.TabIndex = 120
        Me.Label_Phases.Text = "Phases"
        Me.Label_Phases.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Goe_Phases
        '
        Me.Label_Goe_Phases.BackColor = System.Drawing.Color.Transparent
        Me.Label_Goe_Phases.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Goe_Phases.ForeColor = System.Drawing.Color.White
        Me.Label_Goe_Phases.Location = New System.Drawing.Point(810, 290)
        Me.Label_Goe_Phases.Name = "Label_Goe_Phases"
        Me.Label_Goe_Phases.Size = New System.Drawing.Size(339, 80)
        Me.Label_Goe_Phases.TabIndex = 119
        Me.Label_Goe_Phases.Text = "1 Phase"
        Me.Label_Goe_Phases.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PfeilGOEPhasesUp
        '
        Me.PfeilGOEPhasesUp.Image = My.Resources.Resources.Pfeil_oben
        Me.PfeilGOEPhasesUp.Location = New System.Drawing.Point(955, 231)
        Me.PfeilGOEPhasesUp.Name = "PfeilGOEPhasesUp"
        Me.PfeilGOEPhasesUp.Size = New System.Drawing.Size(50, 50)
        Me.PfeilGOEPhasesUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PfeilGOEPhasesUp.TabIndex = 118
        Me.PfeilGOEPhasesUp.TabStop = False
        '
        'PfeilGOEPhasesDown
        '
        Me.PfeilGOEPhasesDown.Image = My.Resources.Resources.Pfeil_unten
        Me.PfeilGOEPhasesDown.Location = New System.Drawing.Point(955, 375)
        Me.PfeilGOEPhasesDown.Name = "PfeilGOEPhasesDown"
        Me.PfeilGOEPhasesDown.Size = New System.Drawing.Size(50, 50)
        Me.PfeilGOEPhasesDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PfeilGOEPhasesDown.TabIndex = 117
        Me.PfeilGOEPhasesDown.TabStop = False
        '
        'Label_Current
        '
        Me.Label_Current.BackColor = System.Drawing.Color.Transparent
        Me.Label_Current.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Current.ForeColor = System.Drawing.Color.Orange
        Me.Label_Current.Location = New System.Drawing.Point(121, 131)
        Me.Label_Current.Name = "Label_Current"
        Me.Label_Current.Size = New System.Drawing.Size(340, 64)
        Me.Label_Current.TabIndex = 116
        Me.Label_Current.Text = "Current"
        Me.Label_Current.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Goe_Amps
        '
        Me.Label_Goe_Amps.BackColor = System.Drawing.Color.Transparent
        Me.Label_Goe_Amps.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Goe_Amps.ForeColor = System.Drawing.Color.White
        Me.Label_Goe_Amps.Location = New System.Drawing.Point(81, 290)
        Me.Label_Goe_Amps.Name = "Label_Goe_Amps"
        Me.Label_Goe_Amps.Size = New System.Drawing.Size(427, 80)
        Me.Label_Goe_Amps.TabIndex = 115
        Me.Label_Goe_Amps.Text = "10 Ampere"
        Me.Label_Goe_Amps.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PfeilGOEAmpUp
        '
        Me.PfeilGOEAmpUp.Image = My.Resources.Resources.Pfeil_oben
        Me.PfeilGOEAmpUp.Location = New System.Drawing.Point(270, 231)
        Me.PfeilGOEAmpUp.Name = "PfeilGOEAmpUp"
        Me.PfeilGOEAmpUp.Size = New System.Drawing.Size(50, 50)
        Me.PfeilGOEAmpUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PfeilGOEAmpUp.TabIndex = 84
        Me.PfeilGOEAmpUp.TabStop = False
        '
        'PfeilGOEAmpDown
        '
        Me.PfeilGOEAmpDown.Image = My.Resources.Resources.Pfeil_unten
        Me.PfeilGOEAmpDown.Location = New System.Drawing.Point(270, 375)
        Me.PfeilGOEAmpDown.Name = "PfeilGOEAmpDown"
        Me.PfeilGOEAmpDown.Size = New System.Drawing.Size(50, 50)
        Me.PfeilGOEAmpDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PfeilGOEAmpDown.TabIndex = 83
        Me.PfeilGOEAmpDown.TabStop = False
        '
        'Button_Goe_on
        '
        Me.Button_Goe_on.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_Goe_on.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Goe_on.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Goe_on.ForeColor = System.Drawing.Color.White
        Me.Button_Goe_on.Location = New System.Drawing.Point(813, 476)
        Me.Button_Goe_on.Name = "Button_Goe_on"
        Me.Button_Goe_on.Size = New System.Drawing.Size(340, 150)
        Me.Button_Goe_on.TabIndex = 81
        Me.Button_Goe_on.Text = "always on"
        Me.Button_Goe_on.UseVisualStyleBackColor = False
        '
        'Button_Goe_off
        '
        Me.Button_Goe_off.BackColor = System.Drawing.Color.Gray
        Me.Button_Goe_off.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Goe_off.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Goe_off.ForeColor = System.Drawing.Color.White
        Me.Button_Goe_off.Location = New System.Drawing.Point(467, 476)
        Me.Button_Goe_off.Name = "Button_Goe_off"
        Me.Button_Goe_off.Size = New System.Drawing.Size(340, 150)
        Me.Button_Goe_off.TabIndex = 80
        Me.Button_Goe_off.Text = "always off"
        Me.Button_Goe_off.UseVisualStyleBackColor = False
        '
        'Button_Goe_Auto
        '
        Me.Button_Goe_Auto.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button_Goe_Auto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Goe_Auto.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Goe_Auto.ForeColor = System.Drawing.Color.White
        Me.Button_Goe_Auto.Location = New System.Drawing.Point(121, 476)
        Me.Button_Goe_Auto.Name = "Button_Goe_Auto"
        Me.Button_Goe_Auto.Size = New System.Drawing.Size(340, 150)
        Me.Button_Goe_Auto.TabIndex = 79
        Me.Button_Goe_Auto.Text = "surplus mode"
        Me.Button_Goe_Auto.UseVisualStyleBackColor = False
        '
        'Label_APP
        '
        Me.Label_APP.AutoSize = True
        Me.Label_APP.BackColor = System.Drawing.Color.Transparent
        Me.Label_APP.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_APP.ForeColor = System.Drawing.Color.White
        Me.Label_APP.Location = New System.Drawing.Point(1075, 677)
        Me.Label_APP.Name = "Label_APP"
        Me.Label_APP.Size = New System.Drawing.Size(30, 16)
        Me.Label_APP.TabIndex = 697
        Me.Label_APP.Text = "APP"
        Me.Label_APP.Visible = False
        '
        'Label_KIOSK
        '
        Me.Label_KIOSK.AutoSize = True
        Me.Label_KIOSK.BackColor = System.Drawing.Color.Transparent
        Me.Label_KIOSK.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KIOSK.ForeColor = System.Drawing.Color.White
        Me.Label_KIOSK.Location = New System.Drawing.Point(1023, 677)
        Me.Label_KIOSK.Name = "Label_KIOSK"
        Me.Label_KIOSK.Size = New System.Drawing.Size(40, 16)
        Me.Label_KIOSK.TabIndex = 698
        Me.Label_KIOSK.Text = "KIOSK"
        Me.Label_KIOSK.Visible = False
        '
        'Timer_Demo
        '
        Me.Timer_Demo.Enabled = True
        Me.Timer_Demo.Interval = 1200000
        '
        'Timer_Logging
        '
        Me.Timer_Logging.Enabled = True
        Me.Timer_Logging.Interval = 25000
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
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
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 664)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 701
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(996, 29)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(49, 33)
        Me.Image1.TabIndex = 700
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'PictureBox_Batteriestand
        '
        Me.PictureBox_Batteriestand.Image = My.Resources.Resources.akku0
        Me.PictureBox_Batteriestand.Location = New System.Drawing.Point(1139, 36)
        Me.PictureBox_Batteriestand.Name = "PictureBox_Batteriestand"
        Me.PictureBox_Batteriestand.Size = New System.Drawing.Size(54, 27)
        Me.PictureBox_Batteriestand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Batteriestand.TabIndex = 699
        Me.PictureBox_Batteriestand.TabStop = False
        '
        'PictureBox_Modbus
        '
        Me.PictureBox_Modbus.Image = My.Resources.Resources.modbus
        Me.PictureBox_Modbus.Location = New System.Drawing.Point(1192, 676)
        Me.PictureBox_Modbus.Name = "PictureBox_Modbus"
        Me.PictureBox_Modbus.Size = New System.Drawing.Size(50, 17)
        Me.PictureBox_Modbus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Modbus.TabIndex = 57
        Me.PictureBox_Modbus.TabStop = False
        '
        'PictureBox_Wifi
        '
        Me.PictureBox_Wifi.Image = My.Resources.Resources.wifi3
        Me.PictureBox_Wifi.Location = New System.Drawing.Point(1206, 29)
        Me.PictureBox_Wifi.Name = "PictureBox_Wifi"
        Me.PictureBox_Wifi.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Wifi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Wifi.TabIndex = 52
        Me.PictureBox_Wifi.TabStop = False
        '
        'Timer_SpracheNachSettings
        '
        Me.Timer_SpracheNachSettings.Interval = 500
        '
        'ContextMenuStrip_EPEX
        '
        Me.ContextMenuStrip_EPEX.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Hourly})
        Me.ContextMenuStrip_EPEX.Name = "ContextMenuStrip_Screenshots"
        Me.ContextMenuStrip_EPEX.Size = New System.Drawing.Size(364, 48)
        '
        'ToolStripMenuItem_Hourly
        '
        Me.ToolStripMenuItem_Hourly.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItem_Hourly.Image = My.Resources.Resources.foto
        Me.ToolStripMenuItem_Hourly.Name = "ToolStripMenuItem_Hourly"
        Me.ToolStripMenuItem_Hourly.Size = New System.Drawing.Size(363, 44)
        Me.ToolStripMenuItem_Hourly.Text = "Show hourly prices"
        '
        'Label_HexDebug
        '
        Me.Label_HexDebug.AutoSize = True
        Me.Label_HexDebug.BackColor = System.Drawing.Color.Transparent
        Me.Label_HexDebug.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_HexDebug.ForeColor = System.Drawing.Color.White
        Me.Label_HexDebug.Location = New System.Drawing.Point(725, 674)
        Me.Label_HexDebug.Name = "Label_HexDebug"
        Me.Label_HexDebug.Size = New System.Drawing.Size(72, 19)
        Me.Label_HexDebug.TabIndex = 702
        Me.Label_HexDebug.Text = "Hexdebug"
        Me.Label_HexDebug.Visible = False
        '
        'Label_ShowTemp
        '
        Me.Label_ShowTemp.AutoSize = True
        Me.Label_ShowTemp.BackColor = System.Drawing.Color.Transparent
        Me.Label_ShowTemp.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ShowTemp.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_ShowTemp.Location = New System.Drawing.Point(164, 28)
        Me.Label_ShowTemp.Name = "Label_ShowTemp"
        Me.Label_ShowTemp.Size = New System.Drawing.Size(85, 39)
        Me.Label_ShowTemp.TabIndex = 703
        Me.Label_ShowTemp.Text = "13°C"
        Me.Label_ShowTemp.Visible = False
        '
        'Hauptform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Label_ShowTemp)
        Me.Controls.Add(Me.Label_HexDebug)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Panel_Goe)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.PictureBox_Batteriestand)
        Me.Controls.Add(Me.Label_KIOSK)
        Me.Controls.Add(Me.Label_APP)
        Me.Controls.Add(Me.ButtonREPORTS)
        Me.Controls.Add(Me.ButtonSMARTHOME)
        Me.Controls.Add(Me.Panel_MBProgress)
        Me.Controls.Add(Me.Panel_Grafik)
        Me.Controls.Add(Me.Label_MBUSPercent)
        Me.Controls.Add(Me.Panel_Leistungsbalken)
        Me.Controls.Add(Me.ButtonSettings)
        Me.Controls.Add(Me.Label_Output)
        Me.Controls.Add(Me.ButtonToday)
        Me.Controls.Add(Me.ButtonGrid)
        Me.Controls.Add(Me.ButtonHauslast)
        Me.Controls.Add(Me.PictureBox_Modbus)
        Me.Controls.Add(Me.Label_Titel)
        Me.Controls.Add(Me.ButtonDC)
        Me.Controls.Add(Me.PictureBox_Wifi)
        Me.Controls.Add(Me.ButtonBatt)
        Me.Controls.Add(Me.ButtonStatus)
        Me.Controls.Add(Me.ButtonGOE)
        Me.Controls.Add(Me.ButtonToday2)
        Me.Controls.Add(Me.Panel_Sureplus)
        Me.Controls.Add(Me.Label_Time)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Hauptform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GARBENIX.uno"
        Me.Panel_Sureplus.ResumeLayout(False)
        Me.Panel_Sureplus.PerformLayout()
        Me.Panel_Leistungsbalken.ResumeLayout(False)
        Me.Panel_Grafik.ResumeLayout(False)
        CType(Me.Pfeil2_TOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil1_TOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_TOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_Balcony, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBALCONY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_GOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_GOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_HOUSE_GRID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_GRID_HOUSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_DC_HOUSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_DC_GRID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_BATT_HOUSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pfeil_DC_BATT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Batt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSOLAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGRID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxHOUSE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Goe.ResumeLayout(False)
        Me.Panel_Goe.PerformLayout()
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PfeilGOEPhasesUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PfeilGOEPhasesDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PfeilGOEAmpUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PfeilGOEAmpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Batteriestand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Modbus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Wifi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_EPEX.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
