Partial Class FRM_Smarthome
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Smarthome))
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.ButtonSH1 = New System.Windows.Forms.Button()
        Me.ContextMenuStripEditButton = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonSH2 = New System.Windows.Forms.Button()
        Me.ButtonSH3 = New System.Windows.Forms.Button()
        Me.ButtonSH4 = New System.Windows.Forms.Button()
        Me.ButtonSH5 = New System.Windows.Forms.Button()
        Me.ButtonSH6 = New System.Windows.Forms.Button()
        Me.ButtonSH7 = New System.Windows.Forms.Button()
        Me.Timer_Smarthome = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Page = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel_Editbuttons = New System.Windows.Forms.Panel()
        Me.Button_ShellyTest = New System.Windows.Forms.Button()
        Me.LabelForURLButtonsOnly = New System.Windows.Forms.Label()
        Me.LabelPreview = New System.Windows.Forms.Label()
        Me.ButtonPreview = New System.Windows.Forms.Button()
        Me.CheckBox_Switchingvorbidden = New System.Windows.Forms.CheckBox()
        Me.LabelButtonColor = New System.Windows.Forms.Label()
        Me.ComboBoxBTNColor = New System.Windows.Forms.ComboBox()
        Me.LabelButtonIcon = New System.Windows.Forms.Label()
        Me.ComboBoxDEVICON = New System.Windows.Forms.ComboBox()
        Me.ButtonTestAndSave = New System.Windows.Forms.Button()
        Me.LabelWebserverTemp = New System.Windows.Forms.Label()
        Me.ComboBox_WebserverID = New System.Windows.Forms.ComboBox()
        Me.CheckBox_ShowSMBig = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ShowTempBig = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ShowSM = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ShowTemp = New System.Windows.Forms.CheckBox()
        Me.TextboxBTN_SmallText = New System.Windows.Forms.TextBox()
        Me.LabelSmallText = New System.Windows.Forms.Label()
        Me.TextboxBTN_BIGText = New System.Windows.Forms.TextBox()
        Me.LabelLargeText = New System.Windows.Forms.Label()
        Me.LabelShellyChannel = New System.Windows.Forms.Label()
        Me.ComboBoxDEVCHANNEL = New System.Windows.Forms.ComboBox()
        Me.LabelDevType = New System.Windows.Forms.Label()
        Me.ComboBoxDEVTYPE = New System.Windows.Forms.ComboBox()
        Me.CheckBox_activate = New System.Windows.Forms.CheckBox()
        Me.TextboxBTN_Name = New System.Windows.Forms.TextBox()
        Me.LabelWebserverName = New System.Windows.Forms.Label()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.TextboxBTN_IPHTTP = New System.Windows.Forms.TextBox()
        Me.Label_IP = New System.Windows.Forms.Label()
        Me.Label_EditTitle = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_Video = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox_Webcam = New System.Windows.Forms.PictureBox()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.ButtonLinks = New System.Windows.Forms.Button()
        Me.ButtonRechts = New System.Windows.Forms.Button()
        Me.Panel_DaikinSim = New System.Windows.Forms.Panel()
        Me.Panel_IO = New System.Windows.Forms.Panel()
        Me.Label_IO = New System.Windows.Forms.Label()
        Me.PictureBox_IO = New System.Windows.Forms.PictureBox()
        Me.TextBox_Display = New System.Windows.Forms.TextBox()
        Me.Panel_DaikinDisplay = New System.Windows.Forms.Panel()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label_TempInside = New System.Windows.Forms.Label()
        Me.Label_TempOutside = New System.Windows.Forms.Label()
        Me.Label_GradeEingestellt = New System.Windows.Forms.Label()
        Me.Button_SwingMode_Both = New System.Windows.Forms.Button()
        Me.Button_SwingMode_Horizont = New System.Windows.Forms.Button()
        Me.Button_SwingMode_Vert = New System.Windows.Forms.Button()
        Me.Button_SwingMode_No = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_Fan_Silent = New System.Windows.Forms.Button()
        Me.Button_Fan_Auto = New System.Windows.Forms.Button()
        Me.Button_Fan_SpeedMinus = New System.Windows.Forms.Button()
        Me.Button_Fan_SpeedPlus = New System.Windows.Forms.Button()
        Me.Button_Temp_Minus = New System.Windows.Forms.Button()
        Me.Button_Temp_Plus = New System.Windows.Forms.Button()
        Me.Button_Mode_Auto = New System.Windows.Forms.Button()
        Me.Button_Mode_Fan = New System.Windows.Forms.Button()
        Me.Button_Mode_Hot = New System.Windows.Forms.Button()
        Me.Button_Mode_Cold = New System.Windows.Forms.Button()
        Me.Button_Mode_Dehumity = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBoxBackDaikin = New System.Windows.Forms.PictureBox()
        Me.Label1_TitelDaikin = New System.Windows.Forms.Label()
        Me.Label_DaikinDeviceIP = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripEditButton.SuspendLayout()
        Me.Panel_Editbuttons.SuspendLayout()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_Webcam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DaikinSim.SuspendLayout()
        Me.Panel_IO.SuspendLayout()
        CType(Me.PictureBox_IO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_DaikinDisplay.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxBackDaikin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(75, 24)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(195, 39)
        Me.Label_Titel.TabIndex = 60
        Me.Label_Titel.Text = "Smart home"
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(5, 5)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(433, 78)
        Me.Panel_Back.TabIndex = 139
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(21, 25)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 62
        Me.PictureBox_Back.TabStop = False
        '
        'ButtonSH1
        '
        Me.ButtonSH1.BackColor = System.Drawing.Color.Black
        Me.ButtonSH1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH1.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH1.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH1.ForeColor = System.Drawing.Color.White
        Me.ButtonSH1.Location = New System.Drawing.Point(36, 87)
        Me.ButtonSH1.Name = "ButtonSH1"
        Me.ButtonSH1.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH1.TabIndex = 140
        Me.ButtonSH1.Text = "Bedroom ceiling light" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH1.UseVisualStyleBackColor = False
        '
        'ContextMenuStripEditButton
        '
        Me.ContextMenuStripEditButton.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold)
        Me.ContextMenuStripEditButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditButtonToolStripMenuItem})
        Me.ContextMenuStripEditButton.Name = "ContextMenuStrip1"
        Me.ContextMenuStripEditButton.Size = New System.Drawing.Size(526, 54)
        '
        'EditButtonToolStripMenuItem
        '
        Me.EditButtonToolStripMenuItem.Image = My.Resources.Resources.zahnrad
        Me.EditButtonToolStripMenuItem.Name = "EditButtonToolStripMenuItem"
        Me.EditButtonToolStripMenuItem.Size = New System.Drawing.Size(525, 50)
        Me.EditButtonToolStripMenuItem.Text = "Edit Smart home button"
        '
        'ButtonSH2
        '
        Me.ButtonSH2.BackColor = System.Drawing.Color.Black
        Me.ButtonSH2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH2.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH2.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH2.ForeColor = System.Drawing.Color.White
        Me.ButtonSH2.Location = New System.Drawing.Point(340, 87)
        Me.ButtonSH2.Name = "ButtonSH2"
        Me.ButtonSH2.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH2.TabIndex = 141
        Me.ButtonSH2.Text = "Mood lighting living room" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH2.UseVisualStyleBackColor = False
        '
        'ButtonSH3
        '
        Me.ButtonSH3.BackColor = System.Drawing.Color.Black
        Me.ButtonSH3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH3.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH3.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH3.ForeColor = System.Drawing.Color.White
        Me.ButtonSH3.Location = New System.Drawing.Point(644, 87)
        Me.ButtonSH3.Name = "ButtonSH3"
        Me.ButtonSH3.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH3.TabIndex = 142
        Me.ButtonSH3.Text = "Open pool cover" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH3.UseVisualStyleBackColor = False
        '
        'ButtonSH4
        '
        Me.ButtonSH4.BackColor = System.Drawing.Color.Black
        Me.ButtonSH4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH4.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH4.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH4.ForeColor = System.Drawing.Color.White
        Me.ButtonSH4.Location = New System.Drawing.Point(947, 87)
        Me.ButtonSH4.Name = "ButtonSH4"
        Me.ButtonSH4.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH4.TabIndex = 143
        Me.ButtonSH4.Text = "Pool light" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH4.UseVisualStyleBackColor = False
        '
        'ButtonSH5
        '
        Me.ButtonSH5.BackColor = System.Drawing.Color.Black
        Me.ButtonSH5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH5.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH5.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH5.ForeColor = System.Drawing.Color.White
        Me.ButtonSH5.Location = New System.Drawing.Point(36, 370)
        Me.ButtonSH5.Name = "ButtonSH5"
        Me.ButtonSH5.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH5.TabIndex = 144
        Me.ButtonSH5.Text = "Headlight entrance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH5.UseVisualStyleBackColor = False
        '
        'ButtonSH6
        '
        Me.ButtonSH6.BackColor = System.Drawing.Color.Black
        Me.ButtonSH6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH6.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH6.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH6.ForeColor = System.Drawing.Color.White
        Me.ButtonSH6.Location = New System.Drawing.Point(340, 370)
        Me.ButtonSH6.Name = "ButtonSH6"
        Me.ButtonSH6.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH6.TabIndex = 145
        Me.ButtonSH6.Text = "Pool attraction" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH6.UseVisualStyleBackColor = False
        '
        'ButtonSH7
        '
        Me.ButtonSH7.BackColor = System.Drawing.Color.Black
        Me.ButtonSH7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSH7.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonSH7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSH7.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSH7.ForeColor = System.Drawing.Color.White
        Me.ButtonSH7.Location = New System.Drawing.Point(644, 370)
        Me.ButtonSH7.Name = "ButtonSH7"
        Me.ButtonSH7.Size = New System.Drawing.Size(300, 280)
        Me.ButtonSH7.TabIndex = 146
        Me.ButtonSH7.Text = "Close pool cover" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        Me.ButtonSH7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSH7.UseVisualStyleBackColor = False
        '
        'Timer_Smarthome
        '
        Me.Timer_Smarthome.Interval = 1000
        '
        'Label_Page
        '
        Me.Label_Page.BackColor = System.Drawing.Color.Transparent
        Me.Label_Page.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Page.ForeColor = System.Drawing.Color.White
        Me.Label_Page.Location = New System.Drawing.Point(454, 24)
        Me.Label_Page.Name = "Label_Page"
        Me.Label_Page.Size = New System.Drawing.Size(793, 44)
        Me.Label_Page.TabIndex = 151
        Me.Label_Page.Text = "Page 1"
        Me.Label_Page.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(1400, 800)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(20, 34)
        Me.WebBrowser1.TabIndex = 153
        '
        'Panel_Editbuttons
        '
        Me.Panel_Editbuttons.Controls.Add(Me.Button_ShellyTest)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelForURLButtonsOnly)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelPreview)
        Me.Panel_Editbuttons.Controls.Add(Me.ButtonPreview)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_Switchingvorbidden)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelButtonColor)
        Me.Panel_Editbuttons.Controls.Add(Me.ComboBoxBTNColor)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelButtonIcon)
        Me.Panel_Editbuttons.Controls.Add(Me.ComboBoxDEVICON)
        Me.Panel_Editbuttons.Controls.Add(Me.ButtonTestAndSave)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelWebserverTemp)
        Me.Panel_Editbuttons.Controls.Add(Me.ComboBox_WebserverID)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_ShowSMBig)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_ShowTempBig)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_ShowSM)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_ShowTemp)
        Me.Panel_Editbuttons.Controls.Add(Me.TextboxBTN_SmallText)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelSmallText)
        Me.Panel_Editbuttons.Controls.Add(Me.TextboxBTN_BIGText)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelLargeText)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelShellyChannel)
        Me.Panel_Editbuttons.Controls.Add(Me.ComboBoxDEVCHANNEL)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelDevType)
        Me.Panel_Editbuttons.Controls.Add(Me.ComboBoxDEVTYPE)
        Me.Panel_Editbuttons.Controls.Add(Me.CheckBox_activate)
        Me.Panel_Editbuttons.Controls.Add(Me.TextboxBTN_Name)
        Me.Panel_Editbuttons.Controls.Add(Me.LabelWebserverName)
        Me.Panel_Editbuttons.Controls.Add(Me.ButtonSave)
        Me.Panel_Editbuttons.Controls.Add(Me.TextboxBTN_IPHTTP)
        Me.Panel_Editbuttons.Controls.Add(Me.Label_IP)
        Me.Panel_Editbuttons.Controls.Add(Me.Label_EditTitle)
        Me.Panel_Editbuttons.Location = New System.Drawing.Point(1291, 87)
        Me.Panel_Editbuttons.Name = "Panel_Editbuttons"
        Me.Panel_Editbuttons.Size = New System.Drawing.Size(1211, 563)
        Me.Panel_Editbuttons.TabIndex = 154
        Me.Panel_Editbuttons.Visible = False
        '
        'Button_ShellyTest
        '
        Me.Button_ShellyTest.BackColor = System.Drawing.Color.Orange
        Me.Button_ShellyTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ShellyTest.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ShellyTest.ForeColor = System.Drawing.Color.White
        Me.Button_ShellyTest.Location = New System.Drawing.Point(638, 115)
        Me.Button_ShellyTest.Name = "Button_ShellyTest"
        Me.Button_ShellyTest.Size = New System.Drawing.Size(239, 98)
        Me.Button_ShellyTest.TabIndex = 190
        Me.Button_ShellyTest.Tag = "0"
        Me.Button_ShellyTest.Text = "Shelly Test"
        Me.Button_ShellyTest.UseVisualStyleBackColor = False
        '
        'LabelForURLButtonsOnly
        '
        Me.LabelForURLButtonsOnly.AutoSize = True
        Me.LabelForURLButtonsOnly.BackColor = System.Drawing.Color.Transparent
        Me.LabelForURLButtonsOnly.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelForURLButtonsOnly.ForeColor = System.Drawing.Color.White
        Me.LabelForURLButtonsOnly.Location = New System.Drawing.Point(474, 222)
        Me.LabelForURLButtonsOnly.Name = "LabelForURLButtonsOnly"
        Me.LabelForURLButtonsOnly.Size = New System.Drawing.Size(272, 31)
        Me.LabelForURLButtonsOnly.TabIndex = 189
        Me.LabelForURLButtonsOnly.Text = "(For URL buttons only)"
        '
        'LabelPreview
        '
        Me.LabelPreview.AutoSize = True
        Me.LabelPreview.BackColor = System.Drawing.Color.Transparent
        Me.LabelPreview.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPreview.ForeColor = System.Drawing.Color.Orange
        Me.LabelPreview.Location = New System.Drawing.Point(902, 4)
        Me.LabelPreview.Name = "LabelPreview"
        Me.LabelPreview.Size = New System.Drawing.Size(200, 31)
        Me.LabelPreview.TabIndex = 188
        Me.LabelPreview.Text = "Button Preview"
        '
        'ButtonPreview
        '
        Me.ButtonPreview.AccessibleName = "PREVIEW"
        Me.ButtonPreview.BackColor = System.Drawing.Color.Black
        Me.ButtonPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonPreview.ContextMenuStrip = Me.ContextMenuStripEditButton
        Me.ButtonPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPreview.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPreview.ForeColor = System.Drawing.Color.White
        Me.ButtonPreview.Location = New System.Drawing.Point(908, 47)
        Me.ButtonPreview.Name = "ButtonPreview"
        Me.ButtonPreview.Size = New System.Drawing.Size(300, 280)
        Me.ButtonPreview.TabIndex = 187
        Me.ButtonPreview.Tag = "0"
        Me.ButtonPreview.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ButtonPreview.UseVisualStyleBackColor = False
        '
        'CheckBox_Switchingvorbidden
        '
        Me.CheckBox_Switchingvorbidden.AutoSize = True
        Me.CheckBox_Switchingvorbidden.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_Switchingvorbidden.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Switchingvorbidden.Location = New System.Drawing.Point(656, 409)
        Me.CheckBox_Switchingvorbidden.Name = "CheckBox_Switchingvorbidden"
        Me.CheckBox_Switchingvorbidden.Size = New System.Drawing.Size(246, 35)
        Me.CheckBox_Switchingvorbidden.TabIndex = 186
        Me.CheckBox_Switchingvorbidden.Text = "Switching disabled"
        Me.CheckBox_Switchingvorbidden.UseVisualStyleBackColor = True
        '
        'LabelButtonColor
        '
        Me.LabelButtonColor.AutoSize = True
        Me.LabelButtonColor.BackColor = System.Drawing.Color.Transparent
        Me.LabelButtonColor.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelButtonColor.ForeColor = System.Drawing.Color.White
        Me.LabelButtonColor.Location = New System.Drawing.Point(3, 410)
        Me.LabelButtonColor.Name = "LabelButtonColor"
        Me.LabelButtonColor.Size = New System.Drawing.Size(162, 31)
        Me.LabelButtonColor.TabIndex = 185
        Me.LabelButtonColor.Text = "Button color:"
        '
        'ComboBoxBTNColor
        '
        Me.ComboBoxBTNColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxBTNColor.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxBTNColor.FormattingEnabled = True
        Me.ComboBoxBTNColor.Items.AddRange(New Object() {"DarkCyan"})
        Me.ComboBoxBTNColor.Location = New System.Drawing.Point(242, 407)
        Me.ComboBoxBTNColor.Name = "ComboBoxBTNColor"
        Me.ComboBoxBTNColor.Size = New System.Drawing.Size(390, 39)
        Me.ComboBoxBTNColor.TabIndex = 184
        Me.ComboBoxBTNColor.Text = "DarkCyan"
        '
        'LabelButtonIcon
        '
        Me.LabelButtonIcon.AutoSize = True
        Me.LabelButtonIcon.BackColor = System.Drawing.Color.Transparent
        Me.LabelButtonIcon.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelButtonIcon.ForeColor = System.Drawing.Color.White
        Me.LabelButtonIcon.Location = New System.Drawing.Point(3, 364)
        Me.LabelButtonIcon.Name = "LabelButtonIcon"
        Me.LabelButtonIcon.Size = New System.Drawing.Size(153, 31)
        Me.LabelButtonIcon.TabIndex = 183
        Me.LabelButtonIcon.Text = "Button icon:"
        '
        'ComboBoxDEVICON
        '
        Me.ComboBoxDEVICON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDEVICON.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDEVICON.FormattingEnabled = True
        Me.ComboBoxDEVICON.Items.AddRange(New Object() {"-", "ShellyIcon_1_2", "ShellyIcon_1_2_PM", "ShellyIcon_4Pro", "ShellyIcon_Plug", "ShellyIcon_Mini", "", "myStrom", "", "GARBENIX_IMAGE_House", "GARBENIX_IMAGE_Pool", "GARBENIX_IMAGE_Grid", "GARBENIX_IMAGE_Car", "GARBENIX_IMAGE_Balcony", "GARBENIX_IMAGE_Solar", "GARBENIX_IMAGE_Alexa"})
        Me.ComboBoxDEVICON.Location = New System.Drawing.Point(242, 361)
        Me.ComboBoxDEVICON.Name = "ComboBoxDEVICON"
        Me.ComboBoxDEVICON.Size = New System.Drawing.Size(390, 39)
        Me.ComboBoxDEVICON.TabIndex = 182
        Me.ComboBoxDEVICON.Text = "-"
        '
        'ButtonTestAndSave
        '
        Me.ButtonTestAndSave.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonTestAndSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTestAndSave.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTestAndSave.ForeColor = System.Drawing.Color.White
        Me.ButtonTestAndSave.Location = New System.Drawing.Point(908, 333)
        Me.ButtonTestAndSave.Name = "ButtonTestAndSave"
        Me.ButtonTestAndSave.Size = New System.Drawing.Size(299, 110)
        Me.ButtonTestAndSave.TabIndex = 178
        Me.ButtonTestAndSave.Tag = "0"
        Me.ButtonTestAndSave.Text = "Test & Save"
        Me.ButtonTestAndSave.UseVisualStyleBackColor = False
        '
        'LabelWebserverTemp
        '
        Me.LabelWebserverTemp.AutoSize = True
        Me.LabelWebserverTemp.BackColor = System.Drawing.Color.Transparent
        Me.LabelWebserverTemp.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWebserverTemp.ForeColor = System.Drawing.Color.White
        Me.LabelWebserverTemp.Location = New System.Drawing.Point(3, 520)
        Me.LabelWebserverTemp.Name = "LabelWebserverTemp"
        Me.LabelWebserverTemp.Size = New System.Drawing.Size(208, 31)
        Me.LabelWebserverTemp.TabIndex = 177
        Me.LabelWebserverTemp.Text = "GARBENIX.app temp.:"
        '
        'ComboBox_WebserverID
        '
        Me.ComboBox_WebserverID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox_WebserverID.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBox_WebserverID.FormattingEnabled = True
        Me.ComboBox_WebserverID.Items.AddRange(New Object() {"-", "Show in Webserver API"})
        Me.ComboBox_WebserverID.Location = New System.Drawing.Point(242, 516)
        Me.ComboBox_WebserverID.Name = "ComboBox_WebserverID"
        Me.ComboBox_WebserverID.Size = New System.Drawing.Size(625, 39)
        Me.ComboBox_WebserverID.TabIndex = 176
        Me.ComboBox_WebserverID.Text = "Show in Webserver API & GARBENIX.app"
        '
        'CheckBox_ShowSMBig
        '
        Me.CheckBox_ShowSMBig.AutoSize = True
        Me.CheckBox_ShowSMBig.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_ShowSMBig.ForeColor = System.Drawing.Color.White
        Me.CheckBox_ShowSMBig.Location = New System.Drawing.Point(533, 313)
        Me.CheckBox_ShowSMBig.Name = "CheckBox_ShowSMBig"
        Me.CheckBox_ShowSMBig.Size = New System.Drawing.Size(170, 35)
        Me.CheckBox_ShowSMBig.TabIndex = 175
        Me.CheckBox_ShowSMBig.Text = "LARGE label"
        Me.CheckBox_ShowSMBig.UseVisualStyleBackColor = True
        '
        'CheckBox_ShowTempBig
        '
        Me.CheckBox_ShowTempBig.AutoSize = True
        Me.CheckBox_ShowTempBig.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_ShowTempBig.ForeColor = System.Drawing.Color.White
        Me.CheckBox_ShowTempBig.Location = New System.Drawing.Point(533, 268)
        Me.CheckBox_ShowTempBig.Name = "CheckBox_ShowTempBig"
        Me.CheckBox_ShowTempBig.Size = New System.Drawing.Size(170, 35)
        Me.CheckBox_ShowTempBig.TabIndex = 174
        Me.CheckBox_ShowTempBig.Text = "LARGE label"
        Me.CheckBox_ShowTempBig.UseVisualStyleBackColor = True
        '
        'CheckBox_ShowSM
        '
        Me.CheckBox_ShowSM.AutoSize = True
        Me.CheckBox_ShowSM.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_ShowSM.ForeColor = System.Drawing.Color.White
        Me.CheckBox_ShowSM.Location = New System.Drawing.Point(242, 313)
        Me.CheckBox_ShowSM.Name = "CheckBox_ShowSM"
        Me.CheckBox_ShowSM.Size = New System.Drawing.Size(235, 35)
        Me.CheckBox_ShowSM.TabIndex = 173
        Me.CheckBox_ShowSM.Text = "Show smartmeter"
        Me.CheckBox_ShowSM.UseVisualStyleBackColor = True
        '
        'CheckBox_ShowTemp
        '
        Me.CheckBox_ShowTemp.AutoSize = True
        Me.CheckBox_ShowTemp.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_ShowTemp.ForeColor = System.Drawing.Color.White
        Me.CheckBox_ShowTemp.Location = New System.Drawing.Point(242, 268)
        Me.CheckBox_ShowTemp.Name = "CheckBox_ShowTemp"
        Me.CheckBox_ShowTemp.Size = New System.Drawing.Size(246, 35)
        Me.CheckBox_ShowTemp.TabIndex = 172
        Me.CheckBox_ShowTemp.Text = "Show temperature"
        Me.CheckBox_ShowTemp.UseVisualStyleBackColor = True
        '
        'TextboxBTN_SmallText
        '
        Me.TextboxBTN_SmallText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBTN_SmallText.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextboxBTN_SmallText.Location = New System.Drawing.Point(242, 219)
        Me.TextboxBTN_SmallText.Name = "TextboxBTN_SmallText"
        Me.TextboxBTN_SmallText.Size = New System.Drawing.Size(226, 38)
        Me.TextboxBTN_SmallText.TabIndex = 171
        '
        'LabelSmallText
        '
        Me.LabelSmallText.AutoSize = True
        Me.LabelSmallText.BackColor = System.Drawing.Color.Transparent
        Me.LabelSmallText.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSmallText.ForeColor = System.Drawing.Color.White
        Me.LabelSmallText.Location = New System.Drawing.Point(3, 221)
        Me.LabelSmallText.Name = "LabelSmallText"
        Me.LabelSmallText.Size = New System.Drawing.Size(214, 31)
        Me.LabelSmallText.TabIndex = 170
        Me.LabelSmallText.Text = "Button small text:"
        '
        'TextboxBTN_BIGText
        '
        Me.TextboxBTN_BIGText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBTN_BIGText.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextboxBTN_BIGText.Location = New System.Drawing.Point(242, 175)
        Me.TextboxBTN_BIGText.Name = "TextboxBTN_BIGText"
        Me.TextboxBTN_BIGText.Size = New System.Drawing.Size(390, 38)
        Me.TextboxBTN_BIGText.TabIndex = 169
        '
        'LabelLargeText
        '
        Me.LabelLargeText.AutoSize = True
        Me.LabelLargeText.BackColor = System.Drawing.Color.Transparent
        Me.LabelLargeText.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLargeText.ForeColor = System.Drawing.Color.White
        Me.LabelLargeText.Location = New System.Drawing.Point(3, 177)
        Me.LabelLargeText.Name = "LabelLargeText"
        Me.LabelLargeText.Size = New System.Drawing.Size(213, 31)
        Me.LabelLargeText.TabIndex = 168
        Me.LabelLargeText.Text = "Button large text:"
        '
        'LabelShellyChannel
        '
        Me.LabelShellyChannel.AutoSize = True
        Me.LabelShellyChannel.BackColor = System.Drawing.Color.Transparent
        Me.LabelShellyChannel.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelShellyChannel.ForeColor = System.Drawing.Color.White
        Me.LabelShellyChannel.Location = New System.Drawing.Point(672, 45)
        Me.LabelShellyChannel.Name = "LabelShellyChannel"
        Me.LabelShellyChannel.Size = New System.Drawing.Size(110, 62)
        Me.LabelShellyChannel.TabIndex = 167
        Me.LabelShellyChannel.Text = "Shelly-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "channel:"
        '
        'ComboBoxDEVCHANNEL
        '
        Me.ComboBoxDEVCHANNEL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDEVCHANNEL.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDEVCHANNEL.FormattingEnabled = True
        Me.ComboBoxDEVCHANNEL.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.ComboBoxDEVCHANNEL.Location = New System.Drawing.Point(810, 70)
        Me.ComboBoxDEVCHANNEL.Name = "ComboBoxDEVCHANNEL"
        Me.ComboBoxDEVCHANNEL.Size = New System.Drawing.Size(67, 39)
        Me.ComboBoxDEVCHANNEL.TabIndex = 166
        Me.ComboBoxDEVCHANNEL.Text = "0"
        '
        'LabelDevType
        '
        Me.LabelDevType.AutoSize = True
        Me.LabelDevType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDevType.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDevType.ForeColor = System.Drawing.Color.White
        Me.LabelDevType.Location = New System.Drawing.Point(3, 72)
        Me.LabelDevType.Name = "LabelDevType"
        Me.LabelDevType.Size = New System.Drawing.Size(155, 31)
        Me.LabelDevType.TabIndex = 165
        Me.LabelDevType.Text = "Device type:"
        '
        'ComboBoxDEVTYPE
        '
        Me.ComboBoxDEVTYPE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxDEVTYPE.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.ComboBoxDEVTYPE.FormattingEnabled = True
        Me.ComboBoxDEVTYPE.Items.AddRange(New Object() {"HTTP URL", "Shelly PLUS / PRO (all types) ", "myStrom", "Shelly Plug S", "Daikin", "Reolink IP Camera", "Shelly Mini PM (PM only!!!)", "PRO 3EM", "Daikin SIM"})
        Me.ComboBoxDEVTYPE.Location = New System.Drawing.Point(242, 69)
        Me.ComboBoxDEVTYPE.Name = "ComboBoxDEVTYPE"
        Me.ComboBoxDEVTYPE.Size = New System.Drawing.Size(390, 39)
        Me.ComboBoxDEVTYPE.TabIndex = 164
        Me.ComboBoxDEVTYPE.Text = "-"
        '
        'CheckBox_activate
        '
        Me.CheckBox_activate.AutoSize = True
        Me.CheckBox_activate.BackColor = System.Drawing.Color.Red
        Me.CheckBox_activate.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_activate.ForeColor = System.Drawing.Color.White
        Me.CheckBox_activate.Location = New System.Drawing.Point(656, 363)
        Me.CheckBox_activate.Name = "CheckBox_activate"
        Me.CheckBox_activate.Size = New System.Drawing.Size(211, 35)
        Me.CheckBox_activate.TabIndex = 163
        Me.CheckBox_activate.Text = "Activate button"
        Me.CheckBox_activate.UseVisualStyleBackColor = False
        '
        'TextboxBTN_Name
        '
        Me.TextboxBTN_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBTN_Name.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextboxBTN_Name.Location = New System.Drawing.Point(242, 471)
        Me.TextboxBTN_Name.Name = "TextboxBTN_Name"
        Me.TextboxBTN_Name.Size = New System.Drawing.Size(390, 38)
        Me.TextboxBTN_Name.TabIndex = 162
        '
        'LabelWebserverName
        '
        Me.LabelWebserverName.AutoSize = True
        Me.LabelWebserverName.BackColor = System.Drawing.Color.Transparent
        Me.LabelWebserverName.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWebserverName.ForeColor = System.Drawing.Color.White
        Me.LabelWebserverName.Location = New System.Drawing.Point(3, 473)
        Me.LabelWebserverName.Name = "LabelWebserverName"
        Me.LabelWebserverName.Size = New System.Drawing.Size(206, 31)
        Me.LabelWebserverName.TabIndex = 161
        Me.LabelWebserverName.Text = "GARBENIX.app name:"
        '
        'ButtonSave
        '
        Me.ButtonSave.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSave.ForeColor = System.Drawing.Color.White
        Me.ButtonSave.Location = New System.Drawing.Point(908, 449)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(299, 110)
        Me.ButtonSave.TabIndex = 160
        Me.ButtonSave.Tag = "0"
        Me.ButtonSave.Text = "Close Editor"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'TextboxBTN_IPHTTP
        '
        Me.TextboxBTN_IPHTTP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBTN_IPHTTP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.TextboxBTN_IPHTTP.Location = New System.Drawing.Point(242, 115)
        Me.TextboxBTN_IPHTTP.Name = "TextboxBTN_IPHTTP"
        Me.TextboxBTN_IPHTTP.Size = New System.Drawing.Size(635, 38)
        Me.TextboxBTN_IPHTTP.TabIndex = 158
        Me.TextboxBTN_IPHTTP.Text = "192.168.178.123"
        '
        'Label_IP
        '
        Me.Label_IP.AutoSize = True
        Me.Label_IP.BackColor = System.Drawing.Color.Transparent
        Me.Label_IP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IP.ForeColor = System.Drawing.Color.White
        Me.Label_IP.Location = New System.Drawing.Point(3, 117)
        Me.Label_IP.Name = "Label_IP"
        Me.Label_IP.Size = New System.Drawing.Size(210, 31)
        Me.Label_IP.TabIndex = 157
        Me.Label_IP.Text = "IP-address / URL:"
        '
        'Label_EditTitle
        '
        Me.Label_EditTitle.AutoSize = True
        Me.Label_EditTitle.BackColor = System.Drawing.Color.Transparent
        Me.Label_EditTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EditTitle.ForeColor = System.Drawing.Color.Orange
        Me.Label_EditTitle.Location = New System.Drawing.Point(0, 6)
        Me.Label_EditTitle.Name = "Label_EditTitle"
        Me.Label_EditTitle.Size = New System.Drawing.Size(384, 31)
        Me.Label_EditTitle.TabIndex = 156
        Me.Label_EditTitle.Text = "Edit Smart Home Button No. 1"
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
        'Timer_Video
        '
        Me.Timer_Video.Enabled = True
        '
        'PictureBox_Webcam
        '
        Me.PictureBox_Webcam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox_Webcam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Webcam.Location = New System.Drawing.Point(514, 5)
        Me.PictureBox_Webcam.Name = "PictureBox_Webcam"
        Me.PictureBox_Webcam.Size = New System.Drawing.Size(126, 63)
        Me.PictureBox_Webcam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Webcam.TabIndex = 703
        Me.PictureBox_Webcam.TabStop = False
        Me.PictureBox_Webcam.Visible = False
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 664)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'ButtonLinks
        '
        Me.ButtonLinks.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonLinks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLinks.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLinks.ForeColor = System.Drawing.Color.White
        Me.ButtonLinks.Image = My.Resources.Resources.Pfeil_links
        Me.ButtonLinks.Location = New System.Drawing.Point(947, 370)
        Me.ButtonLinks.Name = "ButtonLinks"
        Me.ButtonLinks.Size = New System.Drawing.Size(300, 138)
        Me.ButtonLinks.TabIndex = 148
        Me.ButtonLinks.UseVisualStyleBackColor = False
        '
        'ButtonRechts
        '
        Me.ButtonRechts.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ButtonRechts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRechts.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRechts.ForeColor = System.Drawing.Color.White
        Me.ButtonRechts.Image = My.Resources.Resources.Pfeil_rechts
        Me.ButtonRechts.Location = New System.Drawing.Point(947, 511)
        Me.ButtonRechts.Name = "ButtonRechts"
        Me.ButtonRechts.Size = New System.Drawing.Size(300, 139)
        Me.ButtonRechts.TabIndex = 147
        Me.ButtonRechts.UseVisualStyleBackColor = False
        '
        'Panel_DaikinSim
        '
        Me.Panel_DaikinSim.BackColor = System.Drawing.Color.Black
        Me.Panel_DaikinSim.Controls.Add(Me.Panel_IO)
        Me.Panel_DaikinSim.Controls.Add(Me.TextBox_Display)
        Me.Panel_DaikinSim.Controls.Add(Me.Panel_DaikinDisplay)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_SwingMode_Both)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_SwingMode_Horizont)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_SwingMode_Vert)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_SwingMode_No)
        Me.Panel_DaikinSim.Controls.Add(Me.Label4)
        Me.Panel_DaikinSim.Controls.Add(Me.Label2)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Fan_Silent)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Fan_Auto)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Fan_SpeedMinus)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Fan_SpeedPlus)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Temp_Minus)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Temp_Plus)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Mode_Auto)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Mode_Fan)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Mode_Hot)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Mode_Cold)
        Me.Panel_DaikinSim.Controls.Add(Me.Button_Mode_Dehumity)
        Me.Panel_DaikinSim.Controls.Add(Me.Label1)
        Me.Panel_DaikinSim.Controls.Add(Me.Panel1)
        Me.Panel_DaikinSim.Location = New System.Drawing.Point(846, 5)
        Me.Panel_DaikinSim.Name = "Panel_DaikinSim"
        Me.Panel_DaikinSim.Size = New System.Drawing.Size(1270, 710)
        Me.Panel_DaikinSim.TabIndex = 704
        Me.Panel_DaikinSim.Visible = False
        '
        'Panel_IO
        '
        Me.Panel_IO.Controls.Add(Me.Label_IO)
        Me.Panel_IO.Controls.Add(Me.PictureBox_IO)
        Me.Panel_IO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_IO.Location = New System.Drawing.Point(1017, 11)
        Me.Panel_IO.Name = "Panel_IO"
        Me.Panel_IO.Size = New System.Drawing.Size(221, 92)
        Me.Panel_IO.TabIndex = 189
        '
        'Label_IO
        '
        Me.Label_IO.AutoSize = True
        Me.Label_IO.BackColor = System.Drawing.Color.Transparent
        Me.Label_IO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_IO.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IO.ForeColor = System.Drawing.Color.White
        Me.Label_IO.Location = New System.Drawing.Point(61, 27)
        Me.Label_IO.Name = "Label_IO"
        Me.Label_IO.Size = New System.Drawing.Size(59, 36)
        Me.Label_IO.TabIndex = 166
        Me.Label_IO.Text = "I/O"
        '
        'PictureBox_IO
        '
        Me.PictureBox_IO.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_IO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_IO.Image = My.Resources.Resources.ac_blue_button_disabled
        Me.PictureBox_IO.Location = New System.Drawing.Point(132, 25)
        Me.PictureBox_IO.Name = "PictureBox_IO"
        Me.PictureBox_IO.Size = New System.Drawing.Size(42, 38)
        Me.PictureBox_IO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_IO.TabIndex = 167
        Me.PictureBox_IO.TabStop = False
        '
        'TextBox_Display
        '
        Me.TextBox_Display.BackColor = System.Drawing.Color.Black
        Me.TextBox_Display.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Display.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Display.ForeColor = System.Drawing.Color.White
        Me.TextBox_Display.Location = New System.Drawing.Point(1019, 479)
        Me.TextBox_Display.Multiline = True
        Me.TextBox_Display.Name = "TextBox_Display"
        Me.TextBox_Display.Size = New System.Drawing.Size(284, 97)
        Me.TextBox_Display.TabIndex = 188
        '
        'Panel_DaikinDisplay
        '
        Me.Panel_DaikinDisplay.BackColor = System.Drawing.Color.Black
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label_Mode)
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label13)
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label12)
        Me.Panel_DaikinDisplay.Controls.Add(Me.PictureBox4)
        Me.Panel_DaikinDisplay.Controls.Add(Me.PictureBox3)
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label_TempInside)
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label_TempOutside)
        Me.Panel_DaikinDisplay.Controls.Add(Me.Label_GradeEingestellt)
        Me.Panel_DaikinDisplay.Location = New System.Drawing.Point(332, 103)
        Me.Panel_DaikinDisplay.Name = "Panel_DaikinDisplay"
        Me.Panel_DaikinDisplay.Size = New System.Drawing.Size(612, 334)
        Me.Panel_DaikinDisplay.TabIndex = 187
        '
        'Label_Mode
        '
        Me.Label_Mode.BackColor = System.Drawing.Color.Transparent
        Me.Label_Mode.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mode.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_Mode.Location = New System.Drawing.Point(27, 284)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Size = New System.Drawing.Size(536, 42)
        Me.Label_Mode.TabIndex = 165
        Me.Label_Mode.Text = "cooling"
        Me.Label_Mode.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label13.Location = New System.Drawing.Point(371, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 35)
        Me.Label13.TabIndex = 164
        Me.Label13.Text = "outside"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label12.Location = New System.Drawing.Point(116, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 35)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "inside"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox4.Image = My.Resources.Resources.ac_temp_outside
        Me.PictureBox4.Location = New System.Drawing.Point(503, 11)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 162
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Image = My.Resources.Resources.ac_temp_inside
        Me.PictureBox3.Location = New System.Drawing.Point(15, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 161
        Me.PictureBox3.TabStop = False
        '
        'Label_TempInside
        '
        Me.Label_TempInside.AutoSize = True
        Me.Label_TempInside.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempInside.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempInside.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_TempInside.Location = New System.Drawing.Point(103, 8)
        Me.Label_TempInside.Name = "Label_TempInside"
        Me.Label_TempInside.Size = New System.Drawing.Size(140, 64)
        Me.Label_TempInside.TabIndex = 160
        Me.Label_TempInside.Text = "19°C"
        '
        'Label_TempOutside
        '
        Me.Label_TempOutside.AutoSize = True
        Me.Label_TempOutside.BackColor = System.Drawing.Color.Transparent
        Me.Label_TempOutside.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TempOutside.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_TempOutside.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label_TempOutside.Location = New System.Drawing.Point(358, 9)
        Me.Label_TempOutside.Name = "Label_TempOutside"
        Me.Label_TempOutside.Size = New System.Drawing.Size(140, 64)
        Me.Label_TempOutside.TabIndex = 159
        Me.Label_TempOutside.Text = "19°C"
        Me.Label_TempOutside.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_GradeEingestellt
        '
        Me.Label_GradeEingestellt.AutoSize = True
        Me.Label_GradeEingestellt.BackColor = System.Drawing.Color.Transparent
        Me.Label_GradeEingestellt.Font = New System.Drawing.Font("Microsoft YaHei UI", 140.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GradeEingestellt.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_GradeEingestellt.Location = New System.Drawing.Point(30, 69)
        Me.Label_GradeEingestellt.Name = "Label_GradeEingestellt"
        Me.Label_GradeEingestellt.Size = New System.Drawing.Size(537, 248)
        Me.Label_GradeEingestellt.TabIndex = 158
        Me.Label_GradeEingestellt.Text = "26°C"
        '
        'Button_SwingMode_Both
        '
        Me.Button_SwingMode_Both.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SwingMode_Both.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SwingMode_Both.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SwingMode_Both.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_SwingMode_Both.ForeColor = System.Drawing.Color.White
        Me.Button_SwingMode_Both.Location = New System.Drawing.Point(864, 593)
        Me.Button_SwingMode_Both.Name = "Button_SwingMode_Both"
        Me.Button_SwingMode_Both.Size = New System.Drawing.Size(220, 70)
        Me.Button_SwingMode_Both.TabIndex = 185
        Me.Button_SwingMode_Both.Text = "BOTH"
        Me.Button_SwingMode_Both.UseVisualStyleBackColor = False
        '
        'Button_SwingMode_Horizont
        '
        Me.Button_SwingMode_Horizont.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SwingMode_Horizont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SwingMode_Horizont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SwingMode_Horizont.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_SwingMode_Horizont.ForeColor = System.Drawing.Color.White
        Me.Button_SwingMode_Horizont.Location = New System.Drawing.Point(638, 593)
        Me.Button_SwingMode_Horizont.Name = "Button_SwingMode_Horizont"
        Me.Button_SwingMode_Horizont.Size = New System.Drawing.Size(220, 70)
        Me.Button_SwingMode_Horizont.TabIndex = 184
        Me.Button_SwingMode_Horizont.Text = "HORIZ."
        Me.Button_SwingMode_Horizont.UseVisualStyleBackColor = False
        '
        'Button_SwingMode_Vert
        '
        Me.Button_SwingMode_Vert.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SwingMode_Vert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SwingMode_Vert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SwingMode_Vert.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_SwingMode_Vert.ForeColor = System.Drawing.Color.White
        Me.Button_SwingMode_Vert.Location = New System.Drawing.Point(412, 593)
        Me.Button_SwingMode_Vert.Name = "Button_SwingMode_Vert"
        Me.Button_SwingMode_Vert.Size = New System.Drawing.Size(220, 70)
        Me.Button_SwingMode_Vert.TabIndex = 183
        Me.Button_SwingMode_Vert.Text = "VERTIC."
        Me.Button_SwingMode_Vert.UseVisualStyleBackColor = False
        '
        'Button_SwingMode_No
        '
        Me.Button_SwingMode_No.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SwingMode_No.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SwingMode_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SwingMode_No.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_SwingMode_No.ForeColor = System.Drawing.Color.White
        Me.Button_SwingMode_No.Location = New System.Drawing.Point(186, 593)
        Me.Button_SwingMode_No.Name = "Button_SwingMode_No"
        Me.Button_SwingMode_No.Size = New System.Drawing.Size(220, 70)
        Me.Button_SwingMode_No.TabIndex = 182
        Me.Button_SwingMode_No.Text = "NO"
        Me.Button_SwingMode_No.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(554, 557)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 25)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Swing mode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(1079, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 25)
        Me.Label2.TabIndex = 180
        Me.Label2.Text = "Fan speed"
        '
        'Button_Fan_Silent
        '
        Me.Button_Fan_Silent.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Fan_Silent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Fan_Silent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Fan_Silent.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Fan_Silent.ForeColor = System.Drawing.Color.White
        Me.Button_Fan_Silent.Location = New System.Drawing.Point(1019, 398)
        Me.Button_Fan_Silent.Name = "Button_Fan_Silent"
        Me.Button_Fan_Silent.Size = New System.Drawing.Size(220, 70)
        Me.Button_Fan_Silent.TabIndex = 179
        Me.Button_Fan_Silent.Text = "SILENT"
        Me.Button_Fan_Silent.UseVisualStyleBackColor = False
        '
        'Button_Fan_Auto
        '
        Me.Button_Fan_Auto.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Fan_Auto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Fan_Auto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Fan_Auto.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Fan_Auto.ForeColor = System.Drawing.Color.White
        Me.Button_Fan_Auto.Location = New System.Drawing.Point(1019, 170)
        Me.Button_Fan_Auto.Name = "Button_Fan_Auto"
        Me.Button_Fan_Auto.Size = New System.Drawing.Size(220, 70)
        Me.Button_Fan_Auto.TabIndex = 178
        Me.Button_Fan_Auto.Text = "AUTO"
        Me.Button_Fan_Auto.UseVisualStyleBackColor = False
        '
        'Button_Fan_SpeedMinus
        '
        Me.Button_Fan_SpeedMinus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Fan_SpeedMinus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Fan_SpeedMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Fan_SpeedMinus.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Fan_SpeedMinus.ForeColor = System.Drawing.Color.White
        Me.Button_Fan_SpeedMinus.Location = New System.Drawing.Point(1019, 246)
        Me.Button_Fan_SpeedMinus.Name = "Button_Fan_SpeedMinus"
        Me.Button_Fan_SpeedMinus.Size = New System.Drawing.Size(220, 70)
        Me.Button_Fan_SpeedMinus.TabIndex = 177
        Me.Button_Fan_SpeedMinus.Text = "- SPEED"
        Me.Button_Fan_SpeedMinus.UseVisualStyleBackColor = False
        '
        'Button_Fan_SpeedPlus
        '
        Me.Button_Fan_SpeedPlus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Fan_SpeedPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Fan_SpeedPlus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Fan_SpeedPlus.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Fan_SpeedPlus.ForeColor = System.Drawing.Color.White
        Me.Button_Fan_SpeedPlus.Location = New System.Drawing.Point(1019, 322)
        Me.Button_Fan_SpeedPlus.Name = "Button_Fan_SpeedPlus"
        Me.Button_Fan_SpeedPlus.Size = New System.Drawing.Size(220, 70)
        Me.Button_Fan_SpeedPlus.TabIndex = 176
        Me.Button_Fan_SpeedPlus.Text = "SPEED +"
        Me.Button_Fan_SpeedPlus.UseVisualStyleBackColor = False
        '
        'Button_Temp_Minus
        '
        Me.Button_Temp_Minus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Temp_Minus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Temp_Minus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Temp_Minus.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Temp_Minus.ForeColor = System.Drawing.Color.White
        Me.Button_Temp_Minus.Location = New System.Drawing.Point(332, 443)
        Me.Button_Temp_Minus.Name = "Button_Temp_Minus"
        Me.Button_Temp_Minus.Size = New System.Drawing.Size(290, 85)
        Me.Button_Temp_Minus.TabIndex = 175
        Me.Button_Temp_Minus.Text = "- TEMP"
        Me.Button_Temp_Minus.UseVisualStyleBackColor = False
        '
        'Button_Temp_Plus
        '
        Me.Button_Temp_Plus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Temp_Plus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Temp_Plus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Temp_Plus.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Temp_Plus.ForeColor = System.Drawing.Color.White
        Me.Button_Temp_Plus.Location = New System.Drawing.Point(654, 443)
        Me.Button_Temp_Plus.Name = "Button_Temp_Plus"
        Me.Button_Temp_Plus.Size = New System.Drawing.Size(290, 85)
        Me.Button_Temp_Plus.TabIndex = 174
        Me.Button_Temp_Plus.Text = "TEMP +"
        Me.Button_Temp_Plus.UseVisualStyleBackColor = False
        '
        'Button_Mode_Auto
        '
        Me.Button_Mode_Auto.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mode_Auto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Mode_Auto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mode_Auto.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Mode_Auto.ForeColor = System.Drawing.Color.White
        Me.Button_Mode_Auto.Location = New System.Drawing.Point(22, 246)
        Me.Button_Mode_Auto.Name = "Button_Mode_Auto"
        Me.Button_Mode_Auto.Size = New System.Drawing.Size(220, 70)
        Me.Button_Mode_Auto.TabIndex = 173
        Me.Button_Mode_Auto.Text = "AUTO"
        Me.Button_Mode_Auto.UseVisualStyleBackColor = False
        '
        'Button_Mode_Fan
        '
        Me.Button_Mode_Fan.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mode_Fan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Mode_Fan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mode_Fan.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Mode_Fan.ForeColor = System.Drawing.Color.White
        Me.Button_Mode_Fan.Location = New System.Drawing.Point(22, 474)
        Me.Button_Mode_Fan.Name = "Button_Mode_Fan"
        Me.Button_Mode_Fan.Size = New System.Drawing.Size(220, 70)
        Me.Button_Mode_Fan.TabIndex = 172
        Me.Button_Mode_Fan.Text = "FAN"
        Me.Button_Mode_Fan.UseVisualStyleBackColor = False
        '
        'Button_Mode_Hot
        '
        Me.Button_Mode_Hot.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mode_Hot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Mode_Hot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mode_Hot.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Mode_Hot.ForeColor = System.Drawing.Color.White
        Me.Button_Mode_Hot.Location = New System.Drawing.Point(22, 398)
        Me.Button_Mode_Hot.Name = "Button_Mode_Hot"
        Me.Button_Mode_Hot.Size = New System.Drawing.Size(220, 70)
        Me.Button_Mode_Hot.TabIndex = 171
        Me.Button_Mode_Hot.Text = "HOT"
        Me.Button_Mode_Hot.UseVisualStyleBackColor = False
        '
        'Button_Mode_Cold
        '
        Me.Button_Mode_Cold.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mode_Cold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Mode_Cold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mode_Cold.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Button_Mode_Cold.ForeColor = System.Drawing.Color.White
        Me.Button_Mode_Cold.Location = New System.Drawing.Point(22, 322)
        Me.Button_Mode_Cold.Name = "Button_Mode_Cold"
        Me.Button_Mode_Cold.Size = New System.Drawing.Size(220, 70)
        Me.Button_Mode_Cold.TabIndex = 170
        Me.Button_Mode_Cold.Text = "COLD"
        Me.Button_Mode_Cold.UseVisualStyleBackColor = False
        '
        'Button_Mode_Dehumity
        '
        Me.Button_Mode_Dehumity.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mode_Dehumity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Mode_Dehumity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mode_Dehumity.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Mode_Dehumity.ForeColor = System.Drawing.Color.White
        Me.Button_Mode_Dehumity.Location = New System.Drawing.Point(22, 170)
        Me.Button_Mode_Dehumity.Name = "Button_Mode_Dehumity"
        Me.Button_Mode_Dehumity.Size = New System.Drawing.Size(220, 70)
        Me.Button_Mode_Dehumity.TabIndex = 169
        Me.Button_Mode_Dehumity.Text = "DEHUMID."
        Me.Button_Mode_Dehumity.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(44, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 25)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "Operating mode"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label_DaikinDeviceIP)
        Me.Panel1.Controls.Add(Me.PictureBoxBackDaikin)
        Me.Panel1.Controls.Add(Me.Label1_TitelDaikin)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(433, 78)
        Me.Panel1.TabIndex = 157
        '
        'PictureBoxBackDaikin
        '
        Me.PictureBoxBackDaikin.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBoxBackDaikin.Location = New System.Drawing.Point(21, 25)
        Me.PictureBoxBackDaikin.Name = "PictureBoxBackDaikin"
        Me.PictureBoxBackDaikin.Size = New System.Drawing.Size(41, 38)
        Me.PictureBoxBackDaikin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxBackDaikin.TabIndex = 62
        Me.PictureBoxBackDaikin.TabStop = False
        '
        'Label1_TitelDaikin
        '
        Me.Label1_TitelDaikin.AutoSize = True
        Me.Label1_TitelDaikin.BackColor = System.Drawing.Color.Transparent
        Me.Label1_TitelDaikin.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_TitelDaikin.ForeColor = System.Drawing.Color.White
        Me.Label1_TitelDaikin.Location = New System.Drawing.Point(75, 24)
        Me.Label1_TitelDaikin.Name = "Label1_TitelDaikin"
        Me.Label1_TitelDaikin.Size = New System.Drawing.Size(333, 39)
        Me.Label1_TitelDaikin.TabIndex = 60
        Me.Label1_TitelDaikin.Text = "DAIKIN Air Condition"
        '
        'Label_DaikinDeviceIP
        '
        Me.Label_DaikinDeviceIP.AutoSize = True
        Me.Label_DaikinDeviceIP.BackColor = System.Drawing.Color.Transparent
        Me.Label_DaikinDeviceIP.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!)
        Me.Label_DaikinDeviceIP.ForeColor = System.Drawing.Color.White
        Me.Label_DaikinDeviceIP.Location = New System.Drawing.Point(85, 61)
        Me.Label_DaikinDeviceIP.Name = "Label_DaikinDeviceIP"
        Me.Label_DaikinDeviceIP.Size = New System.Drawing.Size(104, 16)
        Me.Label_DaikinDeviceIP.TabIndex = 186
        Me.Label_DaikinDeviceIP.Text = "Device IP: by code"
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'FRM_Smarthome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Panel_DaikinSim)
        Me.Controls.Add(Me.PictureBox_Webcam)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Panel_Editbuttons)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Label_Page)
        Me.Controls.Add(Me.ButtonLinks)
        Me.Controls.Add(Me.ButtonRechts)
        Me.Controls.Add(Me.ButtonSH7)
        Me.Controls.Add(Me.ButtonSH6)
        Me.Controls.Add(Me.ButtonSH5)
        Me.Controls.Add(Me.ButtonSH4)
        Me.Controls.Add(Me.ButtonSH3)
        Me.Controls.Add(Me.ButtonSH2)
        Me.Controls.Add(Me.ButtonSH1)
        Me.Controls.Add(Me.Panel_Back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Smarthome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Smarthome"
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripEditButton.ResumeLayout(False)
        Me.Panel_Editbuttons.ResumeLayout(False)
        Me.Panel_Editbuttons.PerformLayout()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_Webcam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DaikinSim.ResumeLayout(False)
        Me.Panel_DaikinSim.PerformLayout()
        Me.Panel_IO.ResumeLayout(False)
        Me.Panel_IO.PerformLayout()
        CType(Me.PictureBox_IO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_DaikinDisplay.ResumeLayout(False)
        Me.Panel_DaikinDisplay.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBoxBackDaikin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
