Partial Class FRM_Reports
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Reports))
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Panel_back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.ButtonDC = New System.Windows.Forms.Button()
        Me.ButtonBattery = New System.Windows.Forms.Button()
        Me.ButtonGoe = New System.Windows.Forms.Button()
        Me.ButtonSmartmeter = New System.Windows.Forms.Button()
        Me.ButtonStrings = New System.Windows.Forms.Button()
        Me.PanelControl = New System.Windows.Forms.Panel()
        Me.Panel_Berechne = New System.Windows.Forms.Panel()
        Me.Label_BerechneSub = New System.Windows.Forms.Label()
        Me.Label_Berechne = New System.Windows.Forms.Label()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.CheckBoxZOOM = New System.Windows.Forms.CheckBox()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Label_Date = New System.Windows.Forms.Label()
        Me.ButtonArchive = New System.Windows.Forms.Button()
        Me.ButtonToday = New System.Windows.Forms.Button()
        Me.Panel_Kalender = New System.Windows.Forms.Panel()
        Me.ButtonYear = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.Label_Year = New System.Windows.Forms.Label()
        Me.PfeilYearDown = New System.Windows.Forms.Button()
        Me.PfeilYearUp = New System.Windows.Forms.Button()
        Me.Label_Month = New System.Windows.Forms.Label()
        Me.PfeilMonthDown = New System.Windows.Forms.Button()
        Me.PfeilMonthUp = New System.Windows.Forms.Button()
        Me.LabelYear = New System.Windows.Forms.Label()
        Me.LabelMonth = New System.Windows.Forms.Label()
        Me.LabelDay = New System.Windows.Forms.Label()
        Me.Label_Day = New System.Windows.Forms.Label()
        Me.PfeilDayDown = New System.Windows.Forms.Button()
        Me.PfeilDayUp = New System.Windows.Forms.Button()
        Me.ButtonRechts = New System.Windows.Forms.Button()
        Me.ButtonLinks = New System.Windows.Forms.Button()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_Strings = New System.Windows.Forms.Panel()
        Me.ButtonString3_8 = New System.Windows.Forms.Button()
        Me.ButtonString3_7 = New System.Windows.Forms.Button()
        Me.ButtonString3_6 = New System.Windows.Forms.Button()
        Me.ButtonString3_5 = New System.Windows.Forms.Button()
        Me.ButtonString3_4 = New System.Windows.Forms.Button()
        Me.ButtonString3_3 = New System.Windows.Forms.Button()
        Me.ButtonString3_2 = New System.Windows.Forms.Button()
        Me.ButtonString3_1 = New System.Windows.Forms.Button()
        Me.ButtonString2_8 = New System.Windows.Forms.Button()
        Me.ButtonString2_7 = New System.Windows.Forms.Button()
        Me.ButtonString2_6 = New System.Windows.Forms.Button()
        Me.ButtonString2_5 = New System.Windows.Forms.Button()
        Me.ButtonString2_4 = New System.Windows.Forms.Button()
        Me.ButtonString2_3 = New System.Windows.Forms.Button()
        Me.ButtonString2_2 = New System.Windows.Forms.Button()
        Me.ButtonString2_1 = New System.Windows.Forms.Button()
        Me.ButtonString1_8 = New System.Windows.Forms.Button()
        Me.ButtonString1_7 = New System.Windows.Forms.Button()
        Me.ButtonString1_6 = New System.Windows.Forms.Button()
        Me.ButtonString1_5 = New System.Windows.Forms.Button()
        Me.ButtonString1_4 = New System.Windows.Forms.Button()
        Me.ButtonString1_3 = New System.Windows.Forms.Button()
        Me.ButtonString1_2 = New System.Windows.Forms.Button()
        Me.ButtonString1_1 = New System.Windows.Forms.Button()
        Me.LabelInverter3 = New System.Windows.Forms.Label()
        Me.LabelInverter2 = New System.Windows.Forms.Label()
        Me.LabelInverter1 = New System.Windows.Forms.Label()
        Me.Panel_Buttons2 = New System.Windows.Forms.Panel()
        Me.ButtonDevicePlus = New System.Windows.Forms.Button()
        Me.ButtonDeviceMinus = New System.Windows.Forms.Button()
        Me.Label_Smarthomedevice = New System.Windows.Forms.Label()
        Me.ComboBox_SmartHome = New System.Windows.Forms.ComboBox()
        Me.Button_Smarthome = New System.Windows.Forms.Button()
        Me.Button_ButtonsLeft = New System.Windows.Forms.Button()
        Me.Button_ButtonsRight = New System.Windows.Forms.Button()
        Me.Button_Preis = New System.Windows.Forms.Button()
        Me.Panel_Preis = New System.Windows.Forms.Panel()
        Me.PictureBox_PreisSettingsBezug = New System.Windows.Forms.PictureBox()
        Me.PictureBox_PreisSettingsEinspeisung = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label_KostenErsparnisValue = New System.Windows.Forms.Label()
        Me.Label_KostenErsparnis = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label_KostenTatsaechlicheValue = New System.Windows.Forms.Label()
        Me.Label_KostenOhnePVValue = New System.Windows.Forms.Label()
        Me.Label_KostenVerbrauchValue = New System.Windows.Forms.Label()
        Me.Label_KostenTatsaechliche = New System.Windows.Forms.Label()
        Me.Label_KostenOhnePV = New System.Windows.Forms.Label()
        Me.Label_KostenVerbrauch = New System.Windows.Forms.Label()
        Me.Label_KostenTitel = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label_Einspeisepreis = New System.Windows.Forms.Label()
        Me.Label_Bezugspreis = New System.Windows.Forms.Label()
        Me.Panel_back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl.SuspendLayout()
        Me.Panel_Berechne.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Kalender.SuspendLayout()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        Me.Panel_Strings.SuspendLayout()
        Me.Panel_Buttons2.SuspendLayout()
        Me.Panel_Preis.SuspendLayout()
        CType(Me.PictureBox_PreisSettingsBezug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_PreisSettingsEinspeisung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(80, 29)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(130, 39)
        Me.Label_Titel.TabIndex = 60
        Me.Label_Titel.Text = "Reports"
        '
        'Panel_back
        '
        Me.Panel_back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_back.Controls.Add(Me.Label_Titel)
        Me.Panel_back.Location = New System.Drawing.Point(0, 0)
        Me.Panel_back.Name = "Panel_back"
        Me.Panel_back.Size = New System.Drawing.Size(276, 96)
        Me.Panel_back.TabIndex = 139
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(26, 30)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 61
        Me.PictureBox_Back.TabStop = False
        '
        'ButtonDC
        '
        Me.ButtonDC.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonDC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDC.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDC.ForeColor = System.Drawing.Color.White
        Me.ButtonDC.Location = New System.Drawing.Point(36, 585)
        Me.ButtonDC.Name = "ButtonDC"
        Me.ButtonDC.Size = New System.Drawing.Size(208, 110)
        Me.ButtonDC.TabIndex = 144
        Me.ButtonDC.Text = "DC"
        Me.ButtonDC.UseVisualStyleBackColor = False
        '
        'ButtonBattery
        '
        Me.ButtonBattery.BackColor = System.Drawing.Color.OrangeRed
        Me.ButtonBattery.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBattery.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBattery.ForeColor = System.Drawing.Color.White
        Me.ButtonBattery.Location = New System.Drawing.Point(525, 585)
        Me.ButtonBattery.Name = "ButtonBattery"
        Me.ButtonBattery.Size = New System.Drawing.Size(244, 110)
        Me.ButtonBattery.TabIndex = 143
        Me.ButtonBattery.Text = "Battery"
        Me.ButtonBattery.UseVisualStyleBackColor = False
        '
        'ButtonGoe
        '
        Me.ButtonGoe.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonGoe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonGoe.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGoe.ForeColor = System.Drawing.Color.White
        Me.ButtonGoe.Location = New System.Drawing.Point(204, 3)
        Me.ButtonGoe.Name = "ButtonGoe"
        Me.ButtonGoe.Size = New System.Drawing.Size(196, 110)
        Me.ButtonGoe.TabIndex = 142
        Me.ButtonGoe.Text = "GO-E"
        Me.ButtonGoe.UseVisualStyleBackColor = False
        '
        'ButtonSmartmeter
        '
        Me.ButtonSmartmeter.BackColor = System.Drawing.Color.Orange
        Me.ButtonSmartmeter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSmartmeter.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSmartmeter.ForeColor = System.Drawing.Color.White
        Me.ButtonSmartmeter.Location = New System.Drawing.Point(775, 585)
        Me.ButtonSmartmeter.Name = "ButtonSmartmeter"
        Me.ButtonSmartmeter.Size = New System.Drawing.Size(274, 110)
        Me.ButtonSmartmeter.TabIndex = 141
        Me.ButtonSmartmeter.Text = "Smartmeter"
        Me.ButtonSmartmeter.UseVisualStyleBackColor = False
        '
        'ButtonStrings
        '
        Me.ButtonStrings.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonStrings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStrings.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStrings.ForeColor = System.Drawing.Color.White
        Me.ButtonStrings.Location = New System.Drawing.Point(250, 585)
        Me.ButtonStrings.Name = "ButtonStrings"
        Me.ButtonStrings.Size = New System.Drawing.Size(269, 110)
        Me.ButtonStrings.TabIndex = 140
        Me.ButtonStrings.Text = "Strings"
        Me.ButtonStrings.UseVisualStyleBackColor = False
        '
        'PanelControl
        '
        Me.PanelControl.Controls.Add(Me.Panel_Berechne)
        Me.PanelControl.Controls.Add(Me.PictureBox_UnoLogo)
        Me.PanelControl.Controls.Add(Me.CheckBoxZOOM)
        Me.PanelControl.Location = New System.Drawing.Point(12, 118)
        Me.PanelControl.Name = "PanelControl"
        Me.PanelControl.Size = New System.Drawing.Size(1256, 450)
        Me.PanelControl.TabIndex = 145
        '
        'Panel_Berechne
        '
        Me.Panel_Berechne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Berechne.Controls.Add(Me.Label_BerechneSub)
        Me.Panel_Berechne.Controls.Add(Me.Label_Berechne)
        Me.Panel_Berechne.ForeColor = System.Drawing.Color.White
        Me.Panel_Berechne.Location = New System.Drawing.Point(56, 165)
        Me.Panel_Berechne.Name = "Panel_Berechne"
        Me.Panel_Berechne.Size = New System.Drawing.Size(1144, 152)
        Me.Panel_Berechne.TabIndex = 703
        Me.Panel_Berechne.Visible = False
        '
        'Label_BerechneSub
        '
        Me.Label_BerechneSub.BackColor = System.Drawing.Color.Transparent
        Me.Label_BerechneSub.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BerechneSub.ForeColor = System.Drawing.Color.White
        Me.Label_BerechneSub.Location = New System.Drawing.Point(15, 95)
        Me.Label_BerechneSub.Name = "Label_BerechneSub"
        Me.Label_BerechneSub.Size = New System.Drawing.Size(1117, 45)
        Me.Label_BerechneSub.TabIndex = 164
        Me.Label_BerechneSub.Text = "01. Jänner 20xx"
        Me.Label_BerechneSub.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Berechne
        '
        Me.Label_Berechne.BackColor = System.Drawing.Color.Transparent
        Me.Label_Berechne.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Berechne.ForeColor = System.Drawing.Color.White
        Me.Label_Berechne.Location = New System.Drawing.Point(11, 9)
        Me.Label_Berechne.Name = "Label_Berechne"
        Me.Label_Berechne.Size = New System.Drawing.Size(1117, 81)
        Me.Label_Berechne.TabIndex = 163
        Me.Label_Berechne.Text = "Calculating yearly report ... 1/365"
        Me.Label_Berechne.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_UnoLogo.Image = My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(1058, 14)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'CheckBoxZOOM
        '
        Me.CheckBoxZOOM.AutoSize = True
        Me.CheckBoxZOOM.Checked = True
        Me.CheckBoxZOOM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxZOOM.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBoxZOOM.ForeColor = System.Drawing.Color.White
        Me.CheckBoxZOOM.Location = New System.Drawing.Point(1127, 58)
        Me.CheckBoxZOOM.Name = "CheckBoxZOOM"
        Me.CheckBoxZOOM.Size = New System.Drawing.Size(111, 35)
        Me.CheckBoxZOOM.TabIndex = 154
        Me.CheckBoxZOOM.Text = "ZOOM"
        Me.CheckBoxZOOM.UseVisualStyleBackColor = True
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Title.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title.ForeColor = System.Drawing.Color.Orange
        Me.Label_Title.Location = New System.Drawing.Point(308, 19)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(198, 46)
        Me.Label_Title.TabIndex = 148
        Me.Label_Title.Text = "DC-Power"
        '
        'Label_Date
        '
        Me.Label_Date.AutoSize = True
        Me.Label_Date.BackColor = System.Drawing.Color.Transparent
        Me.Label_Date.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Date.ForeColor = System.Drawing.Color.White
        Me.Label_Date.Location = New System.Drawing.Point(310, 65)
        Me.Label_Date.Name = "Label_Date"
        Me.Label_Date.Size = New System.Drawing.Size(236, 31)
        Me.Label_Date.TabIndex = 147
        Me.Label_Date.Text = "03. Dezember 2023"
        '
        'ButtonArchive
        '
        Me.ButtonArchive.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonArchive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonArchive.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonArchive.ForeColor = System.Drawing.Color.White
        Me.ButtonArchive.Location = New System.Drawing.Point(979, 19)
        Me.ButtonArchive.Name = "ButtonArchive"
        Me.ButtonArchive.Size = New System.Drawing.Size(180, 85)
        Me.ButtonArchive.TabIndex = 149
        Me.ButtonArchive.Text = "Archive"
        Me.ButtonArchive.UseVisualStyleBackColor = False
        '
        'ButtonToday
        '
        Me.ButtonToday.BackColor = System.Drawing.Color.Orange
        Me.ButtonToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonToday.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonToday.ForeColor = System.Drawing.Color.White
        Me.ButtonToday.Location = New System.Drawing.Point(793, 19)
        Me.ButtonToday.Name = "ButtonToday"
        Me.ButtonToday.Size = New System.Drawing.Size(180, 85)
        Me.ButtonToday.TabIndex = 150
        Me.ButtonToday.Text = "Today"
        Me.ButtonToday.UseVisualStyleBackColor = False
        '
        'Panel_Kalender
        '
        Me.Panel_Kalender.Controls.Add(Me.ButtonYear)
        Me.Panel_Kalender.Controls.Add(Me.ButtonOK)
        Me.Panel_Kalender.Controls.Add(Me.Label_Year)
        Me.Panel_Kalender.Controls.Add(Me.PfeilYearDown)
        Me.Panel_Kalender.Controls.Add(Me.PfeilYearUp)
        Me.Panel_Kalender.Controls.Add(Me.Label_Month)
        Me.Panel_Kalender.Controls.Add(Me.PfeilMonthDown)
        Me.Panel_Kalender.Controls.Add(Me.PfeilMonthUp)
        Me.Panel_Kalender.Controls.Add(Me.LabelYear)
        Me.Panel_Kalender.Controls.Add(Me.LabelMonth)
        Me.Panel_Kalender.Controls.Add(Me.LabelDay)
        Me.Panel_Kalender.Controls.Add(Me.Label_Day)
        Me.Panel_Kalender.Controls.Add(Me.PfeilDayDown)
        Me.Panel_Kalender.Controls.Add(Me.PfeilDayUp)
        Me.Panel_Kalender.Location = New System.Drawing.Point(1275, 75)
        Me.Panel_Kalender.Name = "Panel_Kalender"
        Me.Panel_Kalender.Size = New System.Drawing.Size(1256, 450)
        Me.Panel_Kalender.TabIndex = 156
        Me.Panel_Kalender.Visible = False
        '
        'ButtonYear
        '
        Me.ButtonYear.BackColor = System.Drawing.Color.Orange
        Me.ButtonYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonYear.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonYear.ForeColor = System.Drawing.Color.White
        Me.ButtonYear.Location = New System.Drawing.Point(958, 246)
        Me.ButtonYear.Name = "ButtonYear"
        Me.ButtonYear.Size = New System.Drawing.Size(262, 150)
        Me.ButtonYear.TabIndex = 164
        Me.ButtonYear.Text = "Year"
        Me.ButtonYear.UseVisualStyleBackColor = False
        '
        'ButtonOK
        '
        Me.ButtonOK.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOK.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOK.ForeColor = System.Drawing.Color.White
        Me.ButtonOK.Location = New System.Drawing.Point(958, 90)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(262, 150)
        Me.ButtonOK.TabIndex = 163
        Me.ButtonOK.Text = "Day"
        Me.ButtonOK.UseVisualStyleBackColor = False
        '
        'Label_Year
        '
        Me.Label_Year.BackColor = System.Drawing.Color.Transparent
        Me.Label_Year.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Year.ForeColor = System.Drawing.Color.White
        Me.Label_Year.Location = New System.Drawing.Point(632, 179)
        Me.Label_Year.Name = "Label_Year"
        Me.Label_Year.Size = New System.Drawing.Size(300, 130)
        Me.Label_Year.TabIndex = 162
        Me.Label_Year.Text = "2023"
        Me.Label_Year.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PfeilYearDown
        '
        Me.PfeilYearDown.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilYearDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilYearDown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilYearDown.ForeColor = System.Drawing.Color.White
        Me.PfeilYearDown.Image = My.Resources.Resources.Pfeil_unten
        Me.PfeilYearDown.Location = New System.Drawing.Point(737, 314)
        Me.PfeilYearDown.Name = "PfeilYearDown"
        Me.PfeilYearDown.Size = New System.Drawing.Size(85, 85)
        Me.PfeilYearDown.TabIndex = 160
        Me.PfeilYearDown.UseVisualStyleBackColor = False
        '
        'PfeilYearUp
        '
        Me.PfeilYearUp.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilYearUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilYearUp.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilYearUp.ForeColor = System.Drawing.Color.White
        Me.PfeilYearUp.Image = My.Resources.Resources.Pfeil_oben
        Me.PfeilYearUp.Location = New System.Drawing.Point(737, 90)
        Me.PfeilYearUp.Name = "PfeilYearUp"
        Me.PfeilYearUp.Size = New System.Drawing.Size(85, 85)
        Me.PfeilYearUp.TabIndex = 161
        Me.PfeilYearUp.UseVisualStyleBackColor = False
        '
        'Label_Month
        '
        Me.Label_Month.BackColor = System.Drawing.Color.Transparent
        Me.Label_Month.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Month.ForeColor = System.Drawing.Color.White
        Me.Label_Month.Location = New System.Drawing.Point(329, 181)
        Me.Label_Month.Name = "Label_Month"
        Me.Label_Month.Size = New System.Drawing.Size(300, 130)
        Me.Label_Month.TabIndex = 159
        Me.Label_Month.Text = "12"
        Me.Label_Month.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PfeilMonthDown
        '
        Me.PfeilMonthDown.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilMonthDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilMonthDown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilMonthDown.ForeColor = System.Drawing.Color.White
        Me.PfeilMonthDown.Image = My.Resources.Resources.Pfeil_unten
        Me.PfeilMonthDown.Location = New System.Drawing.Point(435, 314)
        Me.PfeilMonthDown.Name = "PfeilMonthDown"
        Me.PfeilMonthDown.Size = New System.Drawing.Size(85, 85)
        Me.PfeilMonthDown.TabIndex = 157
        Me.PfeilMonthDown.UseVisualStyleBackColor = False
        '
        'PfeilMonthUp
        '
        Me.PfeilMonthUp.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilMonthUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilMonthUp.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilMonthUp.ForeColor = System.Drawing.Color.White
        Me.PfeilMonthUp.Image = My.Resources.Resources.Pfeil_oben
        Me.PfeilMonthUp.Location = New System.Drawing.Point(435, 94)
        Me.PfeilMonthUp.Name = "PfeilMonthUp"
        Me.PfeilMonthUp.Size = New System.Drawing.Size(85, 85)
        Me.PfeilMonthUp.TabIndex = 158
        Me.PfeilMonthUp.UseVisualStyleBackColor = False
        '
        'LabelYear
        '
        Me.LabelYear.AutoSize = True
        Me.LabelYear.BackColor = System.Drawing.Color.Transparent
        Me.LabelYear.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelYear.ForeColor = System.Drawing.Color.Orange
        Me.LabelYear.Location = New System.Drawing.Point(731, 29)
        Me.LabelYear.Name = "LabelYear"
        Me.LabelYear.Size = New System.Drawing.Size(98, 46)
        Me.LabelYear.TabIndex = 156
        Me.LabelYear.Text = "Year"
        '
        'LabelMonth
        '
        Me.LabelMonth.AutoSize = True
        Me.LabelMonth.BackColor = System.Drawing.Color.Transparent
        Me.LabelMonth.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMonth.ForeColor = System.Drawing.Color.Orange
        Me.LabelMonth.Location = New System.Drawing.Point(412, 29)
        Me.LabelMonth.Name = "LabelMonth"
        Me.LabelMonth.Size = New System.Drawing.Size(140, 46)
        Me.LabelMonth.TabIndex = 155
        Me.LabelMonth.Text = "Month"
        '
        'LabelDay
        '
        Me.LabelDay.AutoSize = True
        Me.LabelDay.BackColor = System.Drawing.Color.Transparent
        Me.LabelDay.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDay.ForeColor = System.Drawing.Color.Orange
        Me.LabelDay.Location = New System.Drawing.Point(144, 29)
        Me.LabelDay.Name = "LabelDay"
        Me.LabelDay.Size = New System.Drawing.Size(88, 46)
        Me.LabelDay.TabIndex = 154
        Me.LabelDay.Text = "Day"
        '
        'Label_Day
        '
        Me.Label_Day.BackColor = System.Drawing.Color.Transparent
        Me.Label_Day.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Day.ForeColor = System.Drawing.Color.White
        Me.Label_Day.Location = New System.Drawing.Point(39, 181)
        Me.Label_Day.Name = "Label_Day"
        Me.Label_Day.Size = New System.Drawing.Size(300, 130)
        Me.Label_Day.TabIndex = 153
        Me.Label_Day.Text = "31"
        Me.Label_Day.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PfeilDayDown
        '
        Me.PfeilDayDown.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilDayDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilDayDown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilDayDown.ForeColor = System.Drawing.Color.White
        Me.PfeilDayDown.Image = My.Resources.Resources.Pfeil_unten
        Me.PfeilDayDown.Location = New System.Drawing.Point(145, 314)
        Me.PfeilDayDown.Name = "PfeilDayDown"
        Me.PfeilDayDown.Size = New System.Drawing.Size(85, 85)
        Me.PfeilDayDown.TabIndex = 151
        Me.PfeilDayDown.UseVisualStyleBackColor = False
        '
        'PfeilDayUp
        '
        Me.PfeilDayUp.BackColor = System.Drawing.Color.DarkSlateGray
        Me.PfeilDayUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PfeilDayUp.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfeilDayUp.ForeColor = System.Drawing.Color.White
        Me.PfeilDayUp.Image = My.Resources.Resources.Pfeil_oben
        Me.PfeilDayUp.Location = New System.Drawing.Point(145, 94)
        Me.PfeilDayUp.Name = "PfeilDayUp"
        Me.PfeilDayUp.Size = New System.Drawing.Size(85, 85)
        Me.PfeilDayUp.TabIndex = 152
        Me.PfeilDayUp.UseVisualStyleBackColor = False
        '
        'ButtonRechts
        '
        Me.ButtonRechts.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonRechts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRechts.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRechts.ForeColor = System.Drawing.Color.White
        Me.ButtonRechts.Image = My.Resources.Resources.Pfeil_rechts
        Me.ButtonRechts.Location = New System.Drawing.Point(1165, 19)
        Me.ButtonRechts.Name = "ButtonRechts"
        Me.ButtonRechts.Size = New System.Drawing.Size(85, 85)
        Me.ButtonRechts.TabIndex = 149
        Me.ButtonRechts.UseVisualStyleBackColor = False
        '
        'ButtonLinks
        '
        Me.ButtonLinks.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonLinks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLinks.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLinks.ForeColor = System.Drawing.Color.White
        Me.ButtonLinks.Image = My.Resources.Resources.Pfeil_links
        Me.ButtonLinks.Location = New System.Drawing.Point(702, 19)
        Me.ButtonLinks.Name = "ButtonLinks"
        Me.ButtonLinks.Size = New System.Drawing.Size(85, 85)
        Me.ButtonLinks.TabIndex = 150
        Me.ButtonLinks.UseVisualStyleBackColor = False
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
        'Panel_Strings
        '
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_8)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_7)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_6)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_5)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_4)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_3)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_2)
        Me.Panel_Strings.Controls.Add(Me.ButtonString3_1)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_8)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_7)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_6)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_5)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_4)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_3)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_2)
        Me.Panel_Strings.Controls.Add(Me.ButtonString2_1)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_8)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_7)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_6)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_5)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_4)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_3)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_2)
        Me.Panel_Strings.Controls.Add(Me.ButtonString1_1)
        Me.Panel_Strings.Controls.Add(Me.LabelInverter3)
        Me.Panel_Strings.Controls.Add(Me.LabelInverter2)
        Me.Panel_Strings.Controls.Add(Me.LabelInverter1)
        Me.Panel_Strings.Location = New System.Drawing.Point(26, 99)
        Me.Panel_Strings.Name = "Panel_Strings"
        Me.Panel_Strings.Size = New System.Drawing.Size(1256, 450)
        Me.Panel_Strings.TabIndex = 158
        Me.Panel_Strings.Visible = False
        '
        'ButtonString3_8
        '
        Me.ButtonString3_8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_8.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_8.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_8.Location = New System.Drawing.Point(1084, 336)
        Me.ButtonString3_8.Name = "ButtonString3_8"
        Me.ButtonString3_8.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_8.TabIndex = 180
        Me.ButtonString3_8.Tag = "8"
        Me.ButtonString3_8.Text = "String 8"
        Me.ButtonString3_8.UseVisualStyleBackColor = False
        '
        'ButtonString3_7
        '
        Me.ButtonString3_7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_7.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_7.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_7.Location = New System.Drawing.Point(932, 336)
        Me.ButtonString3_7.Name = "ButtonString3_7"
        Me.ButtonString3_7.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_7.TabIndex = 179
        Me.ButtonString3_7.Tag = "7"
        Me.ButtonString3_7.Text = "String 7"
        Me.ButtonString3_7.UseVisualStyleBackColor = False
        '
        'ButtonString3_6
        '
        Me.ButtonString3_6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_6.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_6.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_6.Location = New System.Drawing.Point(780, 336)
        Me.ButtonString3_6.Name = "ButtonString3_6"
        Me.ButtonString3_6.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_6.TabIndex = 178
        Me.ButtonString3_6.Tag = "6"
        Me.ButtonString3_6.Text = "String 6"
        Me.ButtonString3_6.UseVisualStyleBackColor = False
        '
        'ButtonString3_5
        '
        Me.ButtonString3_5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_5.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_5.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_5.Location = New System.Drawing.Point(628, 336)
        Me.ButtonString3_5.Name = "ButtonString3_5"
        Me.ButtonString3_5.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_5.TabIndex = 177
        Me.ButtonString3_5.Tag = "5"
        Me.ButtonString3_5.Text = "String 5"
        Me.ButtonString3_5.UseVisualStyleBackColor = False
        '
        'ButtonString3_4
        '
        Me.ButtonString3_4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_4.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_4.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_4.Location = New System.Drawing.Point(476, 336)
        Me.ButtonString3_4.Name = "ButtonString3_4"
        Me.ButtonString3_4.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_4.TabIndex = 176
        Me.ButtonString3_4.Tag = "4"
        Me.ButtonString3_4.Text = "String 4"
        Me.ButtonString3_4.UseVisualStyleBackColor = False
        '
        'ButtonString3_3
        '
        Me.ButtonString3_3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_3.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_3.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_3.Location = New System.Drawing.Point(324, 336)
        Me.ButtonString3_3.Name = "ButtonString3_3"
        Me.ButtonString3_3.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_3.TabIndex = 175
        Me.ButtonString3_3.Tag = "3"
        Me.ButtonString3_3.Text = "String 3"
        Me.ButtonString3_3.UseVisualStyleBackColor = False
        '
        'ButtonString3_2
        '
        Me.ButtonString3_2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_2.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_2.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_2.Location = New System.Drawing.Point(172, 336)
        Me.ButtonString3_2.Name = "ButtonString3_2"
        Me.ButtonString3_2.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_2.TabIndex = 174
        Me.ButtonString3_2.Tag = "2"
        Me.ButtonString3_2.Text = "String 2"
        Me.ButtonString3_2.UseVisualStyleBackColor = False
        '
        'ButtonString3_1
        '
        Me.ButtonString3_1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString3_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString3_1.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString3_1.ForeColor = System.Drawing.Color.White
        Me.ButtonString3_1.Location = New System.Drawing.Point(20, 336)
        Me.ButtonString3_1.Name = "ButtonString3_1"
        Me.ButtonString3_1.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString3_1.TabIndex = 173
        Me.ButtonString3_1.Tag = "1"
        Me.ButtonString3_1.Text = "String 1"
        Me.ButtonString3_1.UseVisualStyleBackColor = False
        '
        'ButtonString2_8
        '
        Me.ButtonString2_8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_8.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_8.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_8.Location = New System.Drawing.Point(1084, 196)
        Me.ButtonString2_8.Name = "ButtonString2_8"
        Me.ButtonString2_8.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_8.TabIndex = 172
        Me.ButtonString2_8.Tag = "8"
        Me.ButtonString2_8.Text = "String 8"
        Me.ButtonString2_8.UseVisualStyleBackColor = False
        '
        'ButtonString2_7
        '
        Me.ButtonString2_7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_7.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_7.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_7.Location = New System.Drawing.Point(932, 196)
        Me.ButtonString2_7.Name = "ButtonString2_7"
        Me.ButtonString2_7.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_7.TabIndex = 171
        Me.ButtonString2_7.Tag = "7"
        Me.ButtonString2_7.Text = "String 7"
        Me.ButtonString2_7.UseVisualStyleBackColor = False
        '
        'ButtonString2_6
        '
        Me.ButtonString2_6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_6.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_6.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_6.Location = New System.Drawing.Point(780, 196)
        Me.ButtonString2_6.Name = "ButtonString2_6"
        Me.ButtonString2_6.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_6.TabIndex = 170
        Me.ButtonString2_6.Tag = "6"
        Me.ButtonString2_6.Text = "String 6"
        Me.ButtonString2_6.UseVisualStyleBackColor = False
        '
        'ButtonString2_5
        '
        Me.ButtonString2_5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_5.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_5.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_5.Location = New System.Drawing.Point(628, 196)
        Me.ButtonString2_5.Name = "ButtonString2_5"
        Me.ButtonString2_5.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_5.TabIndex = 169
        Me.ButtonString2_5.Tag = "5"
        Me.ButtonString2_5.Text = "String 5"
        Me.ButtonString2_5.UseVisualStyleBackColor = False
        '
        'ButtonString2_4
        '
        Me.ButtonString2_4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_4.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_4.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_4.Location = New System.Drawing.Point(476, 196)
        Me.ButtonString2_4.Name = "ButtonString2_4"
        Me.ButtonString2_4.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_4.TabIndex = 168
        Me.ButtonString2_4.Tag = "4"
        Me.ButtonString2_4.Text = "String 4"
        Me.ButtonString2_4.UseVisualStyleBackColor = False
        '
        'ButtonString2_3
        '
        Me.ButtonString2_3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_3.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_3.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_3.Location = New System.Drawing.Point(324, 196)
        Me.ButtonString2_3.Name = "ButtonString2_3"
        Me.ButtonString2_3.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_3.TabIndex = 167
        Me.ButtonString2_3.Tag = "3"
        Me.ButtonString2_3.Text = "String 3"
        Me.ButtonString2_3.UseVisualStyleBackColor = False
        '
        'ButtonString2_2
        '
        Me.ButtonString2_2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_2.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_2.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_2.Location = New System.Drawing.Point(172, 196)
        Me.ButtonString2_2.Name = "ButtonString2_2"
        Me.ButtonString2_2.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_2.TabIndex = 166
        Me.ButtonString2_2.Tag = "2"
        Me.ButtonString2_2.Text = "String 2"
        Me.ButtonString2_2.UseVisualStyleBackColor = False
        '
        'ButtonString2_1
        '
        Me.ButtonString2_1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString2_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString2_1.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString2_1.ForeColor = System.Drawing.Color.White
        Me.ButtonString2_1.Location = New System.Drawing.Point(20, 196)
        Me.ButtonString2_1.Name = "ButtonString2_1"
        Me.ButtonString2_1.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString2_1.TabIndex = 165
        Me.ButtonString2_1.Tag = "1"
        Me.ButtonString2_1.Text = "String 1"
        Me.ButtonString2_1.UseVisualStyleBackColor = False
        '
        'ButtonString1_8
        '
        Me.ButtonString1_8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_8.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_8.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_8.Location = New System.Drawing.Point(1084, 55)
        Me.ButtonString1_8.Name = "ButtonString1_8"
        Me.ButtonString1_8.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_8.TabIndex = 164
        Me.ButtonString1_8.Tag = "8"
        Me.ButtonString1_8.Text = "String 8"
        Me.ButtonString1_8.UseVisualStyleBackColor = False
        '
        'ButtonString1_7
        '
        Me.ButtonString1_7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_7.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_7.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_7.Location = New System.Drawing.Point(932, 55)
        Me.ButtonString1_7.Name = "ButtonString1_7"
        Me.ButtonString1_7.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_7.TabIndex = 163
        Me.ButtonString1_7.Tag = "7"
        Me.ButtonString1_7.Text = "String 7"
        Me.ButtonString1_7.UseVisualStyleBackColor = False
        '
        'ButtonString1_6
        '
        Me.ButtonString1_6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_6.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_6.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_6.Location = New System.Drawing.Point(780, 55)
        Me.ButtonString1_6.Name = "ButtonString1_6"
        Me.ButtonString1_6.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_6.TabIndex = 162
        Me.ButtonString1_6.Tag = "6"
        Me.ButtonString1_6.Text = "String 6"
        Me.ButtonString1_6.UseVisualStyleBackColor = False
        '
        'ButtonString1_5
        '
        Me.ButtonString1_5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_5.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_5.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_5.Location = New System.Drawing.Point(628, 55)
        Me.ButtonString1_5.Name = "ButtonString1_5"
        Me.ButtonString1_5.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_5.TabIndex = 161
        Me.ButtonString1_5.Tag = "5"
        Me.ButtonString1_5.Text = "String 5"
        Me.ButtonString1_5.UseVisualStyleBackColor = False
        '
        'ButtonString1_4
        '
        Me.ButtonString1_4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_4.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_4.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_4.Location = New System.Drawing.Point(476, 55)
        Me.ButtonString1_4.Name = "ButtonString1_4"
        Me.ButtonString1_4.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_4.TabIndex = 160
        Me.ButtonString1_4.Tag = "4"
        Me.ButtonString1_4.Text = "String 4"
        Me.ButtonString1_4.UseVisualStyleBackColor = False
        '
        'ButtonString1_3
        '
        Me.ButtonString1_3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_3.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_3.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_3.Location = New System.Drawing.Point(324, 55)
        Me.ButtonString1_3.Name = "ButtonString1_3"
        Me.ButtonString1_3.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_3.TabIndex = 159
        Me.ButtonString1_3.Tag = "3"
        Me.ButtonString1_3.Text = "String 3"
        Me.ButtonString1_3.UseVisualStyleBackColor = False
        '
        'ButtonString1_2
        '
        Me.ButtonString1_2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_2.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_2.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_2.Location = New System.Drawing.Point(172, 55)
        Me.ButtonString1_2.Name = "ButtonString1_2"
        Me.ButtonString1_2.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_2.TabIndex = 158
        Me.ButtonString1_2.Tag = "2"
        Me.ButtonString1_2.Text = "String 2"
        Me.ButtonString1_2.UseVisualStyleBackColor = False
        '
        'ButtonString1_1
        '
        Me.ButtonString1_1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonString1_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonString1_1.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonString1_1.ForeColor = System.Drawing.Color.White
        Me.ButtonString1_1.Location = New System.Drawing.Point(20, 55)
        Me.ButtonString1_1.Name = "ButtonString1_1"
        Me.ButtonString1_1.Size = New System.Drawing.Size(146, 90)
        Me.ButtonString1_1.TabIndex = 157
        Me.ButtonString1_1.Tag = "1"
        Me.ButtonString1_1.Text = "String 1"
        Me.ButtonString1_1.UseVisualStyleBackColor = False
        '
        'LabelInverter3
        '
        Me.LabelInverter3.AutoSize = True
        Me.LabelInverter3.BackColor = System.Drawing.Color.Transparent
        Me.LabelInverter3.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInverter3.ForeColor = System.Drawing.Color.Orange
        Me.LabelInverter3.Location = New System.Drawing.Point(12, 290)
        Me.LabelInverter3.Name = "LabelInverter3"
        Me.LabelInverter3.Size = New System.Drawing.Size(192, 46)
        Me.LabelInverter3.TabIndex = 156
        Me.LabelInverter3.Text = "Inverter 3"
        '
        'LabelInverter2
        '
        Me.LabelInverter2.AutoSize = True
        Me.LabelInverter2.BackColor = System.Drawing.Color.Transparent
        Me.LabelInverter2.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInverter2.ForeColor = System.Drawing.Color.Orange
        Me.LabelInverter2.Location = New System.Drawing.Point(12, 147)
        Me.LabelInverter2.Name = "LabelInverter2"
        Me.LabelInverter2.Size = New System.Drawing.Size(192, 46)
        Me.LabelInverter2.TabIndex = 155
        Me.LabelInverter2.Text = "Inverter 2"
        '
        'LabelInverter1
        '
        Me.LabelInverter1.AutoSize = True
        Me.LabelInverter1.BackColor = System.Drawing.Color.Transparent
        Me.LabelInverter1.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInverter1.ForeColor = System.Drawing.Color.Orange
        Me.LabelInverter1.Location = New System.Drawing.Point(12, 5)
        Me.LabelInverter1.Name = "LabelInverter1"
        Me.LabelInverter1.Size = New System.Drawing.Size(192, 46)
        Me.LabelInverter1.TabIndex = 154
        Me.LabelInverter1.Text = "Inverter 1"
        '
        'Panel_Buttons2
        '
        Me.Panel_Buttons2.Controls.Add(Me.ButtonDevicePlus)
        Me.Panel_Buttons2.Controls.Add(Me.ButtonDeviceMinus)
        Me.Panel_Buttons2.Controls.Add(Me.Label_Smarthomedevice)
        Me.Panel_Buttons2.Controls.Add(Me.ComboBox_SmartHome)
        Me.Panel_Buttons2.Controls.Add(Me.Button_Smarthome)
        Me.Panel_Buttons2.Controls.Add(Me.Button_ButtonsLeft)
        Me.Panel_Buttons2.Controls.Add(Me.ButtonGoe)
        Me.Panel_Buttons2.Location = New System.Drawing.Point(1272, 589)
        Me.Panel_Buttons2.Name = "Panel_Buttons2"
        Me.Panel_Buttons2.Size = New System.Drawing.Size(1285, 121)
        Me.Panel_Buttons2.TabIndex = 159
        Me.Panel_Buttons2.Visible = False
        '
        'ButtonDevicePlus
        '
        Me.ButtonDevicePlus.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonDevicePlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDevicePlus.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDevicePlus.ForeColor = System.Drawing.Color.White
        Me.ButtonDevicePlus.Image = My.Resources.Resources.Pfeil_rechts
        Me.ButtonDevicePlus.Location = New System.Drawing.Point(1139, 3)
        Me.ButtonDevicePlus.Name = "ButtonDevicePlus"
        Me.ButtonDevicePlus.Size = New System.Drawing.Size(97, 110)
        Me.ButtonDevicePlus.TabIndex = 166
        Me.ButtonDevicePlus.UseVisualStyleBackColor = False
        Me.ButtonDevicePlus.Visible = False
        '
        'ButtonDeviceMinus
        '
        Me.ButtonDeviceMinus.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonDeviceMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeviceMinus.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeviceMinus.ForeColor = System.Drawing.Color.White
        Me.ButtonDeviceMinus.Image = My.Resources.Resources.Pfeil_links
        Me.ButtonDeviceMinus.Location = New System.Drawing.Point(664, 3)
        Me.ButtonDeviceMinus.Name = "ButtonDeviceMinus"
        Me.ButtonDeviceMinus.Size = New System.Drawing.Size(97, 110)
        Me.ButtonDeviceMinus.TabIndex = 165
        Me.ButtonDeviceMinus.UseVisualStyleBackColor = False
        Me.ButtonDeviceMinus.Visible = False
        '
        'Label_Smarthomedevice
        '
        Me.Label_Smarthomedevice.AutoSize = True
        Me.Label_Smarthomedevice.BackColor = System.Drawing.Color.Transparent
        Me.Label_Smarthomedevice.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Smarthomedevice.ForeColor = System.Drawing.Color.Orange
        Me.Label_Smarthomedevice.Location = New System.Drawing.Point(767, 3)
        Me.Label_Smarthomedevice.Name = "Label_Smarthomedevice"
        Me.Label_Smarthomedevice.Size = New System.Drawing.Size(366, 46)
        Me.Label_Smarthomedevice.TabIndex = 164
        Me.Label_Smarthomedevice.Text = "Smart home device:"
        Me.Label_Smarthomedevice.Visible = False
        '
        'ComboBox_SmartHome
        '
        Me.ComboBox_SmartHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_SmartHome.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBox_SmartHome.FormattingEnabled = True
        Me.ComboBox_SmartHome.Location = New System.Drawing.Point(767, 59)
        Me.ComboBox_SmartHome.Name = "ComboBox_SmartHome"
        Me.ComboBox_SmartHome.Size = New System.Drawing.Size(366, 54)
        Me.ComboBox_SmartHome.TabIndex = 163
        Me.ComboBox_SmartHome.Visible = False
        '
        'Button_Smarthome
        '
        Me.Button_Smarthome.BackColor = System.Drawing.Color.Orange
        Me.Button_Smarthome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Smarthome.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Smarthome.ForeColor = System.Drawing.Color.White
        Me.Button_Smarthome.Location = New System.Drawing.Point(406, 3)
        Me.Button_Smarthome.Name = "Button_Smarthome"
        Me.Button_Smarthome.Size = New System.Drawing.Size(252, 110)
        Me.Button_Smarthome.TabIndex = 162
        Me.Button_Smarthome.Text = "Smart home"
        Me.Button_Smarthome.UseVisualStyleBackColor = False
        '
        'Button_ButtonsLeft
        '
        Me.Button_ButtonsLeft.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button_ButtonsLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ButtonsLeft.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ButtonsLeft.ForeColor = System.Drawing.Color.White
        Me.Button_ButtonsLeft.Image = My.Resources.Resources.Pfeil_links
        Me.Button_ButtonsLeft.Location = New System.Drawing.Point(3, 3)
        Me.Button_ButtonsLeft.Name = "Button_ButtonsLeft"
        Me.Button_ButtonsLeft.Size = New System.Drawing.Size(195, 110)
        Me.Button_ButtonsLeft.TabIndex = 161
        Me.Button_ButtonsLeft.UseVisualStyleBackColor = False
        '
        'Button_ButtonsRight
        '
        Me.Button_ButtonsRight.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button_ButtonsRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ButtonsRight.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ButtonsRight.ForeColor = System.Drawing.Color.White
        Me.Button_ButtonsRight.Image = My.Resources.Resources.Pfeil_rechts
        Me.Button_ButtonsRight.Location = New System.Drawing.Point(1055, 585)
        Me.Button_ButtonsRight.Name = "Button_ButtonsRight"
        Me.Button_ButtonsRight.Size = New System.Drawing.Size(195, 110)
        Me.Button_ButtonsRight.TabIndex = 160
        Me.Button_ButtonsRight.UseVisualStyleBackColor = False
        '
        'Button_Preis
        '
        Me.Button_Preis.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_Preis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Preis.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Preis.ForeColor = System.Drawing.Color.White
        Me.Button_Preis.Image = My.Resources.Resources.flame
        Me.Button_Preis.Location = New System.Drawing.Point(611, 19)
        Me.Button_Preis.Name = "Button_Preis"
        Me.Button_Preis.Size = New System.Drawing.Size(85, 85)
        Me.Button_Preis.TabIndex = 161
        Me.Button_Preis.UseVisualStyleBackColor = False
        '
        'Panel_Preis
        '
        Me.Panel_Preis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Preis.Controls.Add(Me.Label_Bezugspreis)
        Me.Panel_Preis.Controls.Add(Me.Label_Einspeisepreis)
        Me.Panel_Preis.Controls.Add(Me.PictureBox_PreisSettingsBezug)
        Me.Panel_Preis.Controls.Add(Me.PictureBox_PreisSettingsEinspeisung)
        Me.Panel_Preis.Controls.Add(Me.Label9)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenErsparnisValue)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenErsparnis)
        Me.Panel_Preis.Controls.Add(Me.Label6)
        Me.Panel_Preis.Controls.Add(Me.Label7)
        Me.Panel_Preis.Controls.Add(Me.Label8)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenTatsaechlicheValue)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenOhnePVValue)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenVerbrauchValue)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenTatsaechliche)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenOhnePV)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenVerbrauch)
        Me.Panel_Preis.Controls.Add(Me.Label_KostenTitel)
        Me.Panel_Preis.Controls.Add(Me.PictureBox2)
        Me.Panel_Preis.Controls.Add(Me.PictureBox3)
        Me.Panel_Preis.Location = New System.Drawing.Point(403, 49)
        Me.Panel_Preis.Name = "Panel_Preis"
        Me.Panel_Preis.Size = New System.Drawing.Size(581, 296)
        Me.Panel_Preis.TabIndex = 162
        Me.Panel_Preis.Visible = False
        '
        'PictureBox_PreisSettingsBezug
        '
        Me.PictureBox_PreisSettingsBezug.Image = My.Resources.Resources.zahnrad_invertiert_gross
        Me.PictureBox_PreisSettingsBezug.Location = New System.Drawing.Point(521, 29)
        Me.PictureBox_PreisSettingsBezug.Name = "PictureBox_PreisSettingsBezug"
        Me.PictureBox_PreisSettingsBezug.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_PreisSettingsBezug.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_PreisSettingsBezug.TabIndex = 747
        Me.PictureBox_PreisSettingsBezug.TabStop = False
        '
        'PictureBox_PreisSettingsEinspeisung
        '
        Me.PictureBox_PreisSettingsEinspeisung.Image = My.Resources.Resources.zahnrad_invertiert_gross
        Me.PictureBox_PreisSettingsEinspeisung.Location = New System.Drawing.Point(467, 28)
        Me.PictureBox_PreisSettingsEinspeisung.Name = "PictureBox_PreisSettingsEinspeisung"
        Me.PictureBox_PreisSettingsEinspeisung.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_PreisSettingsEinspeisung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_PreisSettingsEinspeisung.TabIndex = 745
        Me.PictureBox_PreisSettingsEinspeisung.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(493, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 31)
        Me.Label9.TabIndex = 744
        Me.Label9.Text = "€"
        '
        'Label_KostenErsparnisValue
        '
        Me.Label_KostenErsparnisValue.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenErsparnisValue.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenErsparnisValue.ForeColor = System.Drawing.Color.White
        Me.Label_KostenErsparnisValue.Location = New System.Drawing.Point(374, 218)
        Me.Label_KostenErsparnisValue.Name = "Label_KostenErsparnisValue"
        Me.Label_KostenErsparnisValue.Size = New System.Drawing.Size(113, 31)
        Me.Label_KostenErsparnisValue.TabIndex = 743
        Me.Label_KostenErsparnisValue.Text = "10.40"
        Me.Label_KostenErsparnisValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_KostenErsparnis
        '
        Me.Label_KostenErsparnis.AutoSize = True
        Me.Label_KostenErsparnis.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenErsparnis.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenErsparnis.ForeColor = System.Drawing.Color.White
        Me.Label_KostenErsparnis.Location = New System.Drawing.Point(25, 219)
        Me.Label_KostenErsparnis.Name = "Label_KostenErsparnis"
        Me.Label_KostenErsparnis.Size = New System.Drawing.Size(122, 31)
        Me.Label_KostenErsparnis.TabIndex = 742
        Me.Label_KostenErsparnis.Text = "Ersparnis:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Orange
        Me.Label6.Location = New System.Drawing.Point(493, 179)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 31)
        Me.Label6.TabIndex = 741
        Me.Label6.Text = "€"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(493, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 31)
        Me.Label7.TabIndex = 740
        Me.Label7.Text = "€"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(493, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 31)
        Me.Label8.TabIndex = 739
        Me.Label8.Text = "kWH"
        '
        'Label_KostenTatsaechlicheValue
        '
        Me.Label_KostenTatsaechlicheValue.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenTatsaechlicheValue.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenTatsaechlicheValue.ForeColor = System.Drawing.Color.Orange
        Me.Label_KostenTatsaechlicheValue.Location = New System.Drawing.Point(374, 178)
        Me.Label_KostenTatsaechlicheValue.Name = "Label_KostenTatsaechlicheValue"
        Me.Label_KostenTatsaechlicheValue.Size = New System.Drawing.Size(113, 31)
        Me.Label_KostenTatsaechlicheValue.TabIndex = 738
        Me.Label_KostenTatsaechlicheValue.Text = "10.40"
        Me.Label_KostenTatsaechlicheValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_KostenOhnePVValue
        '
        Me.Label_KostenOhnePVValue.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenOhnePVValue.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenOhnePVValue.ForeColor = System.Drawing.Color.White
        Me.Label_KostenOhnePVValue.Location = New System.Drawing.Point(374, 136)
        Me.Label_KostenOhnePVValue.Name = "Label_KostenOhnePVValue"
        Me.Label_KostenOhnePVValue.Size = New System.Drawing.Size(113, 31)
        Me.Label_KostenOhnePVValue.TabIndex = 737
        Me.Label_KostenOhnePVValue.Text = "12.65"
        Me.Label_KostenOhnePVValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_KostenVerbrauchValue
        '
        Me.Label_KostenVerbrauchValue.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenVerbrauchValue.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenVerbrauchValue.ForeColor = System.Drawing.Color.White
        Me.Label_KostenVerbrauchValue.Location = New System.Drawing.Point(374, 95)
        Me.Label_KostenVerbrauchValue.Name = "Label_KostenVerbrauchValue"
        Me.Label_KostenVerbrauchValue.Size = New System.Drawing.Size(113, 31)
        Me.Label_KostenVerbrauchValue.TabIndex = 736
        Me.Label_KostenVerbrauchValue.Text = "44.55"
        Me.Label_KostenVerbrauchValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_KostenTatsaechliche
        '
        Me.Label_KostenTatsaechliche.AutoSize = True
        Me.Label_KostenTatsaechliche.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenTatsaechliche.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenTatsaechliche.ForeColor = System.Drawing.Color.Orange
        Me.Label_KostenTatsaechliche.Location = New System.Drawing.Point(25, 179)
        Me.Label_KostenTatsaechliche.Name = "Label_KostenTatsaechliche"
        Me.Label_KostenTatsaechliche.Size = New System.Drawing.Size(333, 31)
        Me.Label_KostenTatsaechliche.TabIndex = 735
        Me.Label_KostenTatsaechliche.Text = "Tatsächliche Stromkosten:"
        '
        'Label_KostenOhnePV
        '
        Me.Label_KostenOhnePV.AutoSize = True
        Me.Label_KostenOhnePV.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenOhnePV.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenOhnePV.ForeColor = System.Drawing.Color.White
        Me.Label_KostenOhnePV.Location = New System.Drawing.Point(25, 137)
        Me.Label_KostenOhnePV.Name = "Label_KostenOhnePV"
        Me.Label_KostenOhnePV.Size = New System.Drawing.Size(270, 31)
        Me.Label_KostenOhnePV.TabIndex = 734
        Me.Label_KostenOhnePV.Text = "Stromkosten ohne PV:"
        '
        'Label_KostenVerbrauch
        '
        Me.Label_KostenVerbrauch.AutoSize = True
        Me.Label_KostenVerbrauch.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenVerbrauch.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KostenVerbrauch.ForeColor = System.Drawing.Color.White
        Me.Label_KostenVerbrauch.Location = New System.Drawing.Point(25, 96)
        Me.Label_KostenVerbrauch.Name = "Label_KostenVerbrauch"
        Me.Label_KostenVerbrauch.Size = New System.Drawing.Size(204, 31)
        Me.Label_KostenVerbrauch.TabIndex = 733
        Me.Label_KostenVerbrauch.Text = "Stromverbrauch:"
        '
        'Label_KostenTitel
        '
        Me.Label_KostenTitel.AutoSize = True
        Me.Label_KostenTitel.BackColor = System.Drawing.Color.Transparent
        Me.Label_KostenTitel.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold)
        Me.Label_KostenTitel.ForeColor = System.Drawing.Color.Orange
        Me.Label_KostenTitel.Location = New System.Drawing.Point(22, 15)
        Me.Label_KostenTitel.Name = "Label_KostenTitel"
        Me.Label_KostenTitel.Size = New System.Drawing.Size(423, 46)
        Me.Label_KostenTitel.TabIndex = 732
        Me.Label_KostenTitel.Text = "Tages-Kostenübersicht"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Pfeil_oben
        Me.PictureBox2.Location = New System.Drawing.Point(473, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(29, 25)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 748
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Pfeil_unten
        Me.PictureBox3.Location = New System.Drawing.Point(527, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(29, 25)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 749
        Me.PictureBox3.TabStop = False
        '
        'Label_Einspeisepreis
        '
        Me.Label_Einspeisepreis.AutoSize = True
        Me.Label_Einspeisepreis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Einspeisepreis.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Einspeisepreis.ForeColor = System.Drawing.Color.White
        Me.Label_Einspeisepreis.Location = New System.Drawing.Point(468, 68)
        Me.Label_Einspeisepreis.Name = "Label_Einspeisepreis"
        Me.Label_Einspeisepreis.Size = New System.Drawing.Size(41, 16)
        Me.Label_Einspeisepreis.TabIndex = 750
        Me.Label_Einspeisepreis.Text = "0,0000"
        '
        'Label_Bezugspreis
        '
        Me.Label_Bezugspreis.AutoSize = True
        Me.Label_Bezugspreis.BackColor = System.Drawing.Color.Transparent
        Me.Label_Bezugspreis.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Bezugspreis.ForeColor = System.Drawing.Color.White
        Me.Label_Bezugspreis.Location = New System.Drawing.Point(521, 68)
        Me.Label_Bezugspreis.Name = "Label_Bezugspreis"
        Me.Label_Bezugspreis.Size = New System.Drawing.Size(41, 16)
        Me.Label_Bezugspreis.TabIndex = 751
        Me.Label_Bezugspreis.Text = "0,0000"
        '
        'FRM_Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Panel_Preis)
        Me.Controls.Add(Me.Panel_Kalender)
        Me.Controls.Add(Me.Panel_Buttons2)
        Me.Controls.Add(Me.Button_ButtonsRight)
        Me.Controls.Add(Me.Panel_Strings)
        Me.Controls.Add(Me.ButtonRechts)
        Me.Controls.Add(Me.ButtonStrings)
        Me.Controls.Add(Me.ButtonLinks)
        Me.Controls.Add(Me.ButtonToday)
        Me.Controls.Add(Me.ButtonArchive)
        Me.Controls.Add(Me.Label_Title)
        Me.Controls.Add(Me.Label_Date)
        Me.Controls.Add(Me.PanelControl)
        Me.Controls.Add(Me.ButtonDC)
        Me.Controls.Add(Me.ButtonBattery)
        Me.Controls.Add(Me.ButtonSmartmeter)
        Me.Controls.Add(Me.Panel_back)
        Me.Controls.Add(Me.Button_Preis)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Reports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Reports"
        Me.Panel_back.ResumeLayout(False)
        Me.Panel_back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl.ResumeLayout(False)
        Me.PanelControl.PerformLayout()
        Me.Panel_Berechne.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Kalender.ResumeLayout(False)
        Me.Panel_Kalender.PerformLayout()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        Me.Panel_Strings.ResumeLayout(False)
        Me.Panel_Strings.PerformLayout()
        Me.Panel_Buttons2.ResumeLayout(False)
        Me.Panel_Buttons2.PerformLayout()
        Me.Panel_Preis.ResumeLayout(False)
        Me.Panel_Preis.PerformLayout()
        CType(Me.PictureBox_PreisSettingsBezug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_PreisSettingsEinspeisung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
