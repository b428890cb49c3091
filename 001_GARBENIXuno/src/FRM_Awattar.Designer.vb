<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Awattar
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Awattar))
    Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
    Me.Button_EPEXAbrufen = New System.Windows.Forms.Button()
    Me.Panel_Back = New System.Windows.Forms.Panel()
    Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
    Me.Label_Titel = New System.Windows.Forms.Label()
    Me.ComboBoxEpexSource = New System.Windows.Forms.ComboBox()
    Me.Label_Datasource = New System.Windows.Forms.Label()
    Me.Panel_SpotGrafik = New System.Windows.Forms.Panel()
    Me.Label_TibberDemo = New System.Windows.Forms.Label()
    Me.CheckBox_AkkuLaden = New System.Windows.Forms.CheckBox()
    Me.Label_Werte = New System.Windows.Forms.Label()
    Me.PictureBox_Battery = New System.Windows.Forms.PictureBox()
    Me.ButtonRechts = New System.Windows.Forms.Button()
    Me.ButtonLinks = New System.Windows.Forms.Button()
    Me.ButtonToday = New System.Windows.Forms.Button()
    Me.Button_RecoveryLuna = New System.Windows.Forms.Button()
    Me.NumericUpDownRanking = New System.Windows.Forms.NumericUpDown()
    Me.NumericUpDown_MaxSOC = New System.Windows.Forms.NumericUpDown()
    Me.Label_Ranking = New System.Windows.Forms.Label()
    Me.Label_ChargeMaximum = New System.Windows.Forms.Label()
    Me.Label_Percent = New System.Windows.Forms.Label()
    Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.Label_Marken = New System.Windows.Forms.Label()
    Me.Label_Provider = New System.Windows.Forms.Label()
    Me.Label_PriceUnder = New System.Windows.Forms.Label()
    Me.NumericUpDown_Price = New System.Windows.Forms.NumericUpDown()
    Me.Label_Cent = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Panel_TOU = New System.Windows.Forms.Panel()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Button_Spandown = New System.Windows.Forms.Button()
    Me.Button_Spanup = New System.Windows.Forms.Button()
    Me.LabelBigPricespan = New System.Windows.Forms.Label()
    Me.NumericUpDown_pricespan = New System.Windows.Forms.NumericUpDown()
    Me.ButtonSAVE = New System.Windows.Forms.Button()
    Me.Button_BATTdown = New System.Windows.Forms.Button()
    Me.Button_BATTup = New System.Windows.Forms.Button()
    Me.Button_Rankingdown = New System.Windows.Forms.Button()
    Me.Button_Rankingup = New System.Windows.Forms.Button()
    Me.Button_PRICEdown = New System.Windows.Forms.Button()
    Me.Button_PRICEup = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label_bigpriceunder = New System.Windows.Forms.Label()
    Me.NumericUpDown_pricebig = New System.Windows.Forms.NumericUpDown()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label_bigchargeto = New System.Windows.Forms.Label()
    Me.Label_bigrankingunder = New System.Windows.Forms.Label()
    Me.NumericUpDown_battbig = New System.Windows.Forms.NumericUpDown()
    Me.NumericUpDown_rankingbig = New System.Windows.Forms.NumericUpDown()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.CheckBox_touactivebig = New System.Windows.Forms.CheckBox()
    CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel_Back.SuspendLayout()
    CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel_SpotGrafik.SuspendLayout()
    CType(Me.PictureBox_Battery, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownRanking, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDown_MaxSOC, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.ContextMenuStrip_Screenshots.SuspendLayout()
    CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel_TOU.SuspendLayout()
    CType(Me.NumericUpDown_pricespan, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDown_pricebig, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDown_battbig, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDown_rankingbig, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PictureBox_UnoLogo
    '
    Me.PictureBox_UnoLogo.Image = Global.GARBENIX.uno.My.Resources.Resources.logo
    Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(37, 663)
    Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
    Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
    Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox_UnoLogo.TabIndex = 706
    Me.PictureBox_UnoLogo.TabStop = False
    '
    'Button_EPEXAbrufen
    '
    Me.Button_EPEXAbrufen.BackColor = System.Drawing.Color.DodgerBlue
    Me.Button_EPEXAbrufen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_EPEXAbrufen.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_EPEXAbrufen.ForeColor = System.Drawing.Color.White
    Me.Button_EPEXAbrufen.Location = New System.Drawing.Point(619, 23)
    Me.Button_EPEXAbrufen.Name = "Button_EPEXAbrufen"
    Me.Button_EPEXAbrufen.Size = New System.Drawing.Size(349, 110)
    Me.Button_EPEXAbrufen.TabIndex = 705
    Me.Button_EPEXAbrufen.Text = "Refresh hourly Prices"
    Me.Button_EPEXAbrufen.UseVisualStyleBackColor = False
    '
    'Panel_Back
    '
    Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
    Me.Panel_Back.Controls.Add(Me.Label_Titel)
    Me.Panel_Back.Location = New System.Drawing.Point(5, 6)
    Me.Panel_Back.Name = "Panel_Back"
    Me.Panel_Back.Size = New System.Drawing.Size(570, 85)
    Me.Panel_Back.TabIndex = 704
    '
    'PictureBox_Back
    '
    Me.PictureBox_Back.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_links
    Me.PictureBox_Back.Location = New System.Drawing.Point(22, 17)
    Me.PictureBox_Back.Name = "PictureBox_Back"
    Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
    Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox_Back.TabIndex = 63
    Me.PictureBox_Back.TabStop = False
    '
    'Label_Titel
    '
    Me.Label_Titel.AutoSize = True
    Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
    Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Titel.ForeColor = System.Drawing.Color.White
    Me.Label_Titel.Location = New System.Drawing.Point(76, 16)
    Me.Label_Titel.Name = "Label_Titel"
    Me.Label_Titel.Size = New System.Drawing.Size(412, 39)
    Me.Label_Titel.TabIndex = 62
    Me.Label_Titel.Text = "Hourly Price Configuration"
    '
    'ComboBoxEpexSource
    '
    Me.ComboBoxEpexSource.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.ComboBoxEpexSource.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
    Me.ComboBoxEpexSource.FormattingEnabled = True
    Me.ComboBoxEpexSource.Items.AddRange(New Object() {"EPEX Spot ® AT", "EPEX Spot ® DE", "Tibber", "smartEnergy (fee+tax)"})
    Me.ComboBoxEpexSource.Location = New System.Drawing.Point(32, 126)
    Me.ComboBoxEpexSource.Name = "ComboBoxEpexSource"
    Me.ComboBoxEpexSource.Size = New System.Drawing.Size(332, 39)
    Me.ComboBoxEpexSource.TabIndex = 708
    Me.ComboBoxEpexSource.Text = "EPEX Spot ® AT"
    '
    'Label_Datasource
    '
    Me.Label_Datasource.AutoSize = True
    Me.Label_Datasource.BackColor = System.Drawing.Color.Transparent
    Me.Label_Datasource.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Datasource.ForeColor = System.Drawing.Color.Orange
    Me.Label_Datasource.Location = New System.Drawing.Point(29, 91)
    Me.Label_Datasource.Name = "Label_Datasource"
    Me.Label_Datasource.Size = New System.Drawing.Size(259, 31)
    Me.Label_Datasource.TabIndex = 707
    Me.Label_Datasource.Text = "Hourly Price Source:"
    '
    'Panel_SpotGrafik
    '
    Me.Panel_SpotGrafik.Controls.Add(Me.Label_TibberDemo)
    Me.Panel_SpotGrafik.Location = New System.Drawing.Point(37, 269)
    Me.Panel_SpotGrafik.Name = "Panel_SpotGrafik"
    Me.Panel_SpotGrafik.Size = New System.Drawing.Size(1208, 382)
    Me.Panel_SpotGrafik.TabIndex = 709
    '
    'Label_TibberDemo
    '
    Me.Label_TibberDemo.AutoSize = True
    Me.Label_TibberDemo.BackColor = System.Drawing.Color.Black
    Me.Label_TibberDemo.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_TibberDemo.ForeColor = System.Drawing.Color.Orange
    Me.Label_TibberDemo.Location = New System.Drawing.Point(292, 164)
    Me.Label_TibberDemo.Name = "Label_TibberDemo"
    Me.Label_TibberDemo.Size = New System.Drawing.Size(665, 31)
    Me.Label_TibberDemo.TabIndex = 732
    Me.Label_TibberDemo.Text = "Demo values - enter your Tibber token in uno_config.txt!"
    Me.Label_TibberDemo.Visible = False
    '
    'CheckBox_AkkuLaden
    '
    Me.CheckBox_AkkuLaden.AutoSize = True
    Me.CheckBox_AkkuLaden.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
    Me.CheckBox_AkkuLaden.ForeColor = System.Drawing.Color.White
    Me.CheckBox_AkkuLaden.Location = New System.Drawing.Point(88, 180)
    Me.CheckBox_AkkuLaden.Name = "CheckBox_AkkuLaden"
    Me.CheckBox_AkkuLaden.Size = New System.Drawing.Size(400, 35)
    Me.CheckBox_AkkuLaden.TabIndex = 712
    Me.CheckBox_AkkuLaden.Text = "Switch to Battery Mode 'TOU' if:"
    Me.CheckBox_AkkuLaden.UseVisualStyleBackColor = True
    '
    'Label_Werte
    '
    Me.Label_Werte.BackColor = System.Drawing.Color.Transparent
    Me.Label_Werte.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Werte.ForeColor = System.Drawing.Color.White
    Me.Label_Werte.Location = New System.Drawing.Point(223, 668)
    Me.Label_Werte.Name = "Label_Werte"
    Me.Label_Werte.Size = New System.Drawing.Size(1045, 31)
    Me.Label_Werte.TabIndex = 720
    Me.Label_Werte.Text = "Price Range: 0,0000 ct. -  0,0000 ct.  (Difference: 0.0000 ct.)"
    Me.Label_Werte.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'PictureBox_Battery
    '
    Me.PictureBox_Battery.Image = Global.GARBENIX.uno.My.Resources.Resources.akku50
    Me.PictureBox_Battery.Location = New System.Drawing.Point(32, 178)
    Me.PictureBox_Battery.Name = "PictureBox_Battery"
    Me.PictureBox_Battery.Size = New System.Drawing.Size(41, 38)
    Me.PictureBox_Battery.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox_Battery.TabIndex = 721
    Me.PictureBox_Battery.TabStop = False
    '
    'ButtonRechts
    '
    Me.ButtonRechts.BackColor = System.Drawing.Color.DarkSlateGray
    Me.ButtonRechts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.ButtonRechts.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonRechts.ForeColor = System.Drawing.Color.White
    Me.ButtonRechts.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_rechts
    Me.ButtonRechts.Location = New System.Drawing.Point(1160, 173)
    Me.ButtonRechts.Name = "ButtonRechts"
    Me.ButtonRechts.Size = New System.Drawing.Size(85, 85)
    Me.ButtonRechts.TabIndex = 722
    Me.ButtonRechts.UseVisualStyleBackColor = False
    '
    'ButtonLinks
    '
    Me.ButtonLinks.BackColor = System.Drawing.Color.DarkSlateGray
    Me.ButtonLinks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.ButtonLinks.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonLinks.ForeColor = System.Drawing.Color.White
    Me.ButtonLinks.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_links
    Me.ButtonLinks.Location = New System.Drawing.Point(883, 173)
    Me.ButtonLinks.Name = "ButtonLinks"
    Me.ButtonLinks.Size = New System.Drawing.Size(85, 85)
    Me.ButtonLinks.TabIndex = 724
    Me.ButtonLinks.UseVisualStyleBackColor = False
    '
    'ButtonToday
    '
    Me.ButtonToday.BackColor = System.Drawing.Color.Orange
    Me.ButtonToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.ButtonToday.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonToday.ForeColor = System.Drawing.Color.White
    Me.ButtonToday.Location = New System.Drawing.Point(974, 173)
    Me.ButtonToday.Name = "ButtonToday"
    Me.ButtonToday.Size = New System.Drawing.Size(180, 85)
    Me.ButtonToday.TabIndex = 725
    Me.ButtonToday.Text = "Today"
    Me.ButtonToday.UseVisualStyleBackColor = False
    '
    'Button_RecoveryLuna
    '
    Me.Button_RecoveryLuna.BackColor = System.Drawing.Color.OrangeRed
    Me.Button_RecoveryLuna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_RecoveryLuna.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_RecoveryLuna.ForeColor = System.Drawing.Color.White
    Me.Button_RecoveryLuna.Location = New System.Drawing.Point(974, 23)
    Me.Button_RecoveryLuna.Name = "Button_RecoveryLuna"
    Me.Button_RecoveryLuna.Size = New System.Drawing.Size(271, 110)
    Me.Button_RecoveryLuna.TabIndex = 726
    Me.Button_RecoveryLuna.Text = "Recover LUNA2000 MSC Working Mode"
    Me.Button_RecoveryLuna.UseVisualStyleBackColor = False
    '
    'NumericUpDownRanking
    '
    Me.NumericUpDownRanking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDownRanking.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
    Me.NumericUpDownRanking.Location = New System.Drawing.Point(697, 220)
    Me.NumericUpDownRanking.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
    Me.NumericUpDownRanking.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
    Me.NumericUpDownRanking.Name = "NumericUpDownRanking"
    Me.NumericUpDownRanking.Size = New System.Drawing.Size(96, 38)
    Me.NumericUpDownRanking.TabIndex = 728
    Me.NumericUpDownRanking.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDownRanking.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'NumericUpDown_MaxSOC
    '
    Me.NumericUpDown_MaxSOC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_MaxSOC.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
    Me.NumericUpDown_MaxSOC.Location = New System.Drawing.Point(379, 220)
    Me.NumericUpDown_MaxSOC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.NumericUpDown_MaxSOC.Name = "NumericUpDown_MaxSOC"
    Me.NumericUpDown_MaxSOC.Size = New System.Drawing.Size(77, 38)
    Me.NumericUpDown_MaxSOC.TabIndex = 729
    Me.NumericUpDown_MaxSOC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_MaxSOC.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'Label_Ranking
    '
    Me.Label_Ranking.AutoSize = True
    Me.Label_Ranking.BackColor = System.Drawing.Color.Transparent
    Me.Label_Ranking.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Ranking.ForeColor = System.Drawing.Color.White
    Me.Label_Ranking.Location = New System.Drawing.Point(506, 222)
    Me.Label_Ranking.Name = "Label_Ranking"
    Me.Label_Ranking.Size = New System.Drawing.Size(182, 31)
    Me.Label_Ranking.TabIndex = 730
    Me.Label_Ranking.Text = "Ranking under"
    '
    'Label_ChargeMaximum
    '
    Me.Label_ChargeMaximum.AutoSize = True
    Me.Label_ChargeMaximum.BackColor = System.Drawing.Color.Transparent
    Me.Label_ChargeMaximum.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_ChargeMaximum.ForeColor = System.Drawing.Color.White
    Me.Label_ChargeMaximum.Location = New System.Drawing.Point(31, 222)
    Me.Label_ChargeMaximum.Name = "Label_ChargeMaximum"
    Me.Label_ChargeMaximum.Size = New System.Drawing.Size(342, 31)
    Me.Label_ChargeMaximum.TabIndex = 731
    Me.Label_ChargeMaximum.Text = "Charge Battery to Maximum:"
    '
    'Label_Percent
    '
    Me.Label_Percent.AutoSize = True
    Me.Label_Percent.BackColor = System.Drawing.Color.Transparent
    Me.Label_Percent.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Percent.ForeColor = System.Drawing.Color.White
    Me.Label_Percent.Location = New System.Drawing.Point(462, 222)
    Me.Label_Percent.Name = "Label_Percent"
    Me.Label_Percent.Size = New System.Drawing.Size(35, 31)
    Me.Label_Percent.TabIndex = 732
    Me.Label_Percent.Text = "%"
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
    'Label_Marken
    '
    Me.Label_Marken.AutoSize = True
    Me.Label_Marken.BackColor = System.Drawing.Color.Transparent
    Me.Label_Marken.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Marken.ForeColor = System.Drawing.Color.White
    Me.Label_Marken.Location = New System.Drawing.Point(371, 145)
    Me.Label_Marken.Name = "Label_Marken"
    Me.Label_Marken.Size = New System.Drawing.Size(109, 19)
    Me.Label_Marken.TabIndex = 709
    Me.Label_Marken.Text = "aWATTar, Tibber"
    '
    'Label_Provider
    '
    Me.Label_Provider.AutoSize = True
    Me.Label_Provider.BackColor = System.Drawing.Color.Transparent
    Me.Label_Provider.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Provider.ForeColor = System.Drawing.Color.White
    Me.Label_Provider.Location = New System.Drawing.Point(370, 123)
    Me.Label_Provider.Name = "Label_Provider"
    Me.Label_Provider.Size = New System.Drawing.Size(143, 19)
    Me.Label_Provider.TabIndex = 733
    Me.Label_Provider.Text = "Supportet Provider:"
    '
    'Label_PriceUnder
    '
    Me.Label_PriceUnder.AutoSize = True
    Me.Label_PriceUnder.BackColor = System.Drawing.Color.Transparent
    Me.Label_PriceUnder.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_PriceUnder.ForeColor = System.Drawing.Color.White
    Me.Label_PriceUnder.Location = New System.Drawing.Point(506, 180)
    Me.Label_PriceUnder.Name = "Label_PriceUnder"
    Me.Label_PriceUnder.Size = New System.Drawing.Size(145, 31)
    Me.Label_PriceUnder.TabIndex = 735
    Me.Label_PriceUnder.Text = "Price under"
    '
    'NumericUpDown_Price
    '
    Me.NumericUpDown_Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_Price.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
    Me.NumericUpDown_Price.Location = New System.Drawing.Point(697, 178)
    Me.NumericUpDown_Price.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
    Me.NumericUpDown_Price.Name = "NumericUpDown_Price"
    Me.NumericUpDown_Price.Size = New System.Drawing.Size(96, 38)
    Me.NumericUpDown_Price.TabIndex = 734
    Me.NumericUpDown_Price.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_Price.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'Label_Cent
    '
    Me.Label_Cent.AutoSize = True
    Me.Label_Cent.BackColor = System.Drawing.Color.Transparent
    Me.Label_Cent.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Cent.ForeColor = System.Drawing.Color.White
    Me.Label_Cent.Location = New System.Drawing.Point(799, 181)
    Me.Label_Cent.Name = "Label_Cent"
    Me.Label_Cent.Size = New System.Drawing.Size(68, 31)
    Me.Label_Cent.TabIndex = 736
    Me.Label_Cent.Text = "Cent"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.White
    Me.Label1.Location = New System.Drawing.Point(799, 222)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(68, 31)
    Me.Label1.TabIndex = 737
    Me.Label1.Text = "(2-8)"
    '
    'Panel_TOU
    '
    Me.Panel_TOU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel_TOU.Controls.Add(Me.Label6)
    Me.Panel_TOU.Controls.Add(Me.Label4)
    Me.Panel_TOU.Controls.Add(Me.Button_Spandown)
    Me.Panel_TOU.Controls.Add(Me.Button_Spanup)
    Me.Panel_TOU.Controls.Add(Me.LabelBigPricespan)
    Me.Panel_TOU.Controls.Add(Me.NumericUpDown_pricespan)
    Me.Panel_TOU.Controls.Add(Me.ButtonSAVE)
    Me.Panel_TOU.Controls.Add(Me.Button_BATTdown)
    Me.Panel_TOU.Controls.Add(Me.Button_BATTup)
    Me.Panel_TOU.Controls.Add(Me.Button_Rankingdown)
    Me.Panel_TOU.Controls.Add(Me.Button_Rankingup)
    Me.Panel_TOU.Controls.Add(Me.Button_PRICEdown)
    Me.Panel_TOU.Controls.Add(Me.Button_PRICEup)
    Me.Panel_TOU.Controls.Add(Me.Label2)
    Me.Panel_TOU.Controls.Add(Me.Label3)
    Me.Panel_TOU.Controls.Add(Me.Label_bigpriceunder)
    Me.Panel_TOU.Controls.Add(Me.NumericUpDown_pricebig)
    Me.Panel_TOU.Controls.Add(Me.Label5)
    Me.Panel_TOU.Controls.Add(Me.Label_bigchargeto)
    Me.Panel_TOU.Controls.Add(Me.Label_bigrankingunder)
    Me.Panel_TOU.Controls.Add(Me.NumericUpDown_battbig)
    Me.Panel_TOU.Controls.Add(Me.NumericUpDown_rankingbig)
    Me.Panel_TOU.Controls.Add(Me.PictureBox1)
    Me.Panel_TOU.Controls.Add(Me.CheckBox_touactivebig)
    Me.Panel_TOU.Location = New System.Drawing.Point(1276, 173)
    Me.Panel_TOU.Name = "Panel_TOU"
    Me.Panel_TOU.Size = New System.Drawing.Size(1212, 528)
    Me.Panel_TOU.TabIndex = 738
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.Color.Orange
    Me.Label6.Location = New System.Drawing.Point(990, 49)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(112, 46)
    Me.Label6.TabIndex = 762
    Me.Label6.Text = "BETA"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(1108, 247)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(98, 46)
    Me.Label4.TabIndex = 761
    Me.Label4.Text = "Cent"
    '
    'Button_Spandown
    '
    Me.Button_Spandown.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_Spandown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_Spandown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_Spandown.ForeColor = System.Drawing.Color.White
    Me.Button_Spandown.Image = CType(resources.GetObject("Button_Spandown.Image"), System.Drawing.Image)
    Me.Button_Spandown.Location = New System.Drawing.Point(1006, 307)
    Me.Button_Spandown.Name = "Button_Spandown"
    Me.Button_Spandown.Size = New System.Drawing.Size(96, 96)
    Me.Button_Spandown.TabIndex = 760
    Me.Button_Spandown.UseVisualStyleBackColor = False
    '
    'Button_Spanup
    '
    Me.Button_Spanup.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_Spanup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_Spanup.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_Spanup.ForeColor = System.Drawing.Color.White
    Me.Button_Spanup.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_oben
    Me.Button_Spanup.Location = New System.Drawing.Point(1006, 147)
    Me.Button_Spanup.Name = "Button_Spanup"
    Me.Button_Spanup.Size = New System.Drawing.Size(96, 96)
    Me.Button_Spanup.TabIndex = 759
    Me.Button_Spanup.UseVisualStyleBackColor = False
    '
    'LabelBigPricespan
    '
    Me.LabelBigPricespan.BackColor = System.Drawing.Color.Transparent
    Me.LabelBigPricespan.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelBigPricespan.ForeColor = System.Drawing.Color.White
    Me.LabelBigPricespan.Location = New System.Drawing.Point(891, 95)
    Me.LabelBigPricespan.Name = "LabelBigPricespan"
    Me.LabelBigPricespan.Size = New System.Drawing.Size(313, 49)
    Me.LabelBigPricespan.TabIndex = 757
    Me.LabelBigPricespan.Text = "min Price Range"
    Me.LabelBigPricespan.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'NumericUpDown_pricespan
    '
    Me.NumericUpDown_pricespan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_pricespan.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NumericUpDown_pricespan.Location = New System.Drawing.Point(1006, 250)
    Me.NumericUpDown_pricespan.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
    Me.NumericUpDown_pricespan.Name = "NumericUpDown_pricespan"
    Me.NumericUpDown_pricespan.Size = New System.Drawing.Size(96, 52)
    Me.NumericUpDown_pricespan.TabIndex = 756
    Me.NumericUpDown_pricespan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_pricespan.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'ButtonSAVE
    '
    Me.ButtonSAVE.BackColor = System.Drawing.Color.MediumSeaGreen
    Me.ButtonSAVE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.ButtonSAVE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ButtonSAVE.ForeColor = System.Drawing.Color.White
    Me.ButtonSAVE.Location = New System.Drawing.Point(0, 425)
    Me.ButtonSAVE.Name = "ButtonSAVE"
    Me.ButtonSAVE.Size = New System.Drawing.Size(1210, 100)
    Me.ButtonSAVE.TabIndex = 755
    Me.ButtonSAVE.Text = "Close price configuration"
    Me.ButtonSAVE.UseVisualStyleBackColor = False
    '
    'Button_BATTdown
    '
    Me.Button_BATTdown.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_BATTdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_BATTdown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_BATTdown.ForeColor = System.Drawing.Color.White
    Me.Button_BATTdown.Image = CType(resources.GetObject("Button_BATTdown.Image"), System.Drawing.Image)
    Me.Button_BATTdown.Location = New System.Drawing.Point(126, 307)
    Me.Button_BATTdown.Name = "Button_BATTdown"
    Me.Button_BATTdown.Size = New System.Drawing.Size(96, 96)
    Me.Button_BATTdown.TabIndex = 754
    Me.Button_BATTdown.UseVisualStyleBackColor = False
    '
    'Button_BATTup
    '
    Me.Button_BATTup.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_BATTup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_BATTup.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_BATTup.ForeColor = System.Drawing.Color.White
    Me.Button_BATTup.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_oben
    Me.Button_BATTup.Location = New System.Drawing.Point(126, 147)
    Me.Button_BATTup.Name = "Button_BATTup"
    Me.Button_BATTup.Size = New System.Drawing.Size(96, 96)
    Me.Button_BATTup.TabIndex = 753
    Me.Button_BATTup.UseVisualStyleBackColor = False
    '
    'Button_Rankingdown
    '
    Me.Button_Rankingdown.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_Rankingdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_Rankingdown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_Rankingdown.ForeColor = System.Drawing.Color.White
    Me.Button_Rankingdown.Image = CType(resources.GetObject("Button_Rankingdown.Image"), System.Drawing.Image)
    Me.Button_Rankingdown.Location = New System.Drawing.Point(715, 307)
    Me.Button_Rankingdown.Name = "Button_Rankingdown"
    Me.Button_Rankingdown.Size = New System.Drawing.Size(96, 96)
    Me.Button_Rankingdown.TabIndex = 752
    Me.Button_Rankingdown.UseVisualStyleBackColor = False
    '
    'Button_Rankingup
    '
    Me.Button_Rankingup.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_Rankingup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_Rankingup.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_Rankingup.ForeColor = System.Drawing.Color.White
    Me.Button_Rankingup.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_oben
    Me.Button_Rankingup.Location = New System.Drawing.Point(715, 147)
    Me.Button_Rankingup.Name = "Button_Rankingup"
    Me.Button_Rankingup.Size = New System.Drawing.Size(96, 96)
    Me.Button_Rankingup.TabIndex = 751
    Me.Button_Rankingup.UseVisualStyleBackColor = False
    '
    'Button_PRICEdown
    '
    Me.Button_PRICEdown.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_PRICEdown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_PRICEdown.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_PRICEdown.ForeColor = System.Drawing.Color.White
    Me.Button_PRICEdown.Image = CType(resources.GetObject("Button_PRICEdown.Image"), System.Drawing.Image)
    Me.Button_PRICEdown.Location = New System.Drawing.Point(413, 307)
    Me.Button_PRICEdown.Name = "Button_PRICEdown"
    Me.Button_PRICEdown.Size = New System.Drawing.Size(96, 96)
    Me.Button_PRICEdown.TabIndex = 750
    Me.Button_PRICEdown.UseVisualStyleBackColor = False
    '
    'Button_PRICEup
    '
    Me.Button_PRICEup.BackColor = System.Drawing.Color.DarkSlateGray
    Me.Button_PRICEup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.Button_PRICEup.Font = New System.Drawing.Font("Microsoft YaHei UI", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button_PRICEup.ForeColor = System.Drawing.Color.White
    Me.Button_PRICEup.Image = Global.GARBENIX.uno.My.Resources.Resources.Pfeil_oben
    Me.Button_PRICEup.Location = New System.Drawing.Point(413, 147)
    Me.Button_PRICEup.Name = "Button_PRICEup"
    Me.Button_PRICEup.Size = New System.Drawing.Size(96, 96)
    Me.Button_PRICEup.TabIndex = 749
    Me.Button_PRICEup.UseVisualStyleBackColor = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.White
    Me.Label2.Location = New System.Drawing.Point(817, 247)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(101, 46)
    Me.Label2.TabIndex = 748
    Me.Label2.Text = "(2-8)"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.White
    Me.Label3.Location = New System.Drawing.Point(515, 247)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(98, 46)
    Me.Label3.TabIndex = 747
    Me.Label3.Text = "Cent"
    '
    'Label_bigpriceunder
    '
    Me.Label_bigpriceunder.BackColor = System.Drawing.Color.Transparent
    Me.Label_bigpriceunder.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_bigpriceunder.ForeColor = System.Drawing.Color.White
    Me.Label_bigpriceunder.Location = New System.Drawing.Point(343, 95)
    Me.Label_bigpriceunder.Name = "Label_bigpriceunder"
    Me.Label_bigpriceunder.Size = New System.Drawing.Size(247, 49)
    Me.Label_bigpriceunder.TabIndex = 746
    Me.Label_bigpriceunder.Text = "Price under"
    Me.Label_bigpriceunder.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'NumericUpDown_pricebig
    '
    Me.NumericUpDown_pricebig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_pricebig.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NumericUpDown_pricebig.Location = New System.Drawing.Point(413, 249)
    Me.NumericUpDown_pricebig.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
    Me.NumericUpDown_pricebig.Name = "NumericUpDown_pricebig"
    Me.NumericUpDown_pricebig.Size = New System.Drawing.Size(96, 52)
    Me.NumericUpDown_pricebig.TabIndex = 745
    Me.NumericUpDown_pricebig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_pricebig.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.Color.White
    Me.Label5.Location = New System.Drawing.Point(228, 244)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(51, 46)
    Me.Label5.TabIndex = 744
    Me.Label5.Text = "%"
    '
    'Label_bigchargeto
    '
    Me.Label_bigchargeto.BackColor = System.Drawing.Color.Transparent
    Me.Label_bigchargeto.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_bigchargeto.ForeColor = System.Drawing.Color.White
    Me.Label_bigchargeto.Location = New System.Drawing.Point(-5, 95)
    Me.Label_bigchargeto.Name = "Label_bigchargeto"
    Me.Label_bigchargeto.Size = New System.Drawing.Size(354, 49)
    Me.Label_bigchargeto.TabIndex = 743
    Me.Label_bigchargeto.Text = "Charge Battery to:"
    Me.Label_bigchargeto.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label_bigrankingunder
    '
    Me.Label_bigrankingunder.BackColor = System.Drawing.Color.Transparent
    Me.Label_bigrankingunder.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_bigrankingunder.ForeColor = System.Drawing.Color.White
    Me.Label_bigrankingunder.Location = New System.Drawing.Point(618, 95)
    Me.Label_bigrankingunder.Name = "Label_bigrankingunder"
    Me.Label_bigrankingunder.Size = New System.Drawing.Size(294, 49)
    Me.Label_bigrankingunder.TabIndex = 742
    Me.Label_bigrankingunder.Text = "Ranking under"
    Me.Label_bigrankingunder.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'NumericUpDown_battbig
    '
    Me.NumericUpDown_battbig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_battbig.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NumericUpDown_battbig.Location = New System.Drawing.Point(126, 249)
    Me.NumericUpDown_battbig.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.NumericUpDown_battbig.Name = "NumericUpDown_battbig"
    Me.NumericUpDown_battbig.Size = New System.Drawing.Size(96, 52)
    Me.NumericUpDown_battbig.TabIndex = 741
    Me.NumericUpDown_battbig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_battbig.Value = New Decimal(New Integer() {100, 0, 0, 0})
    '
    'NumericUpDown_rankingbig
    '
    Me.NumericUpDown_rankingbig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.NumericUpDown_rankingbig.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.NumericUpDown_rankingbig.Location = New System.Drawing.Point(715, 250)
    Me.NumericUpDown_rankingbig.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
    Me.NumericUpDown_rankingbig.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
    Me.NumericUpDown_rankingbig.Name = "NumericUpDown_rankingbig"
    Me.NumericUpDown_rankingbig.Size = New System.Drawing.Size(96, 52)
    Me.NumericUpDown_rankingbig.TabIndex = 740
    Me.NumericUpDown_rankingbig.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.NumericUpDown_rankingbig.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = Global.GARBENIX.uno.My.Resources.Resources.akku50
    Me.PictureBox1.Location = New System.Drawing.Point(245, 27)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(68, 38)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 739
    Me.PictureBox1.TabStop = False
    '
    'CheckBox_touactivebig
    '
    Me.CheckBox_touactivebig.AutoSize = True
    Me.CheckBox_touactivebig.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckBox_touactivebig.ForeColor = System.Drawing.Color.White
    Me.CheckBox_touactivebig.Location = New System.Drawing.Point(339, 19)
    Me.CheckBox_touactivebig.Name = "CheckBox_touactivebig"
    Me.CheckBox_touactivebig.Size = New System.Drawing.Size(573, 50)
    Me.CheckBox_touactivebig.TabIndex = 738
    Me.CheckBox_touactivebig.Text = "Switch to Battery Mode 'TOU' if:"
    Me.CheckBox_touactivebig.UseVisualStyleBackColor = True
    '
    'FRM_Awattar
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Black
    Me.ClientSize = New System.Drawing.Size(1280, 720)
    Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
    Me.Controls.Add(Me.Panel_TOU)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Label_Cent)
    Me.Controls.Add(Me.Label_PriceUnder)
    Me.Controls.Add(Me.NumericUpDown_Price)
    Me.Controls.Add(Me.Label_Provider)
    Me.Controls.Add(Me.Label_Percent)
    Me.Controls.Add(Me.Label_ChargeMaximum)
    Me.Controls.Add(Me.Label_Ranking)
    Me.Controls.Add(Me.NumericUpDown_MaxSOC)
    Me.Controls.Add(Me.NumericUpDownRanking)
    Me.Controls.Add(Me.Button_RecoveryLuna)
    Me.Controls.Add(Me.ButtonRechts)
    Me.Controls.Add(Me.ButtonLinks)
    Me.Controls.Add(Me.ButtonToday)
    Me.Controls.Add(Me.PictureBox_Battery)
    Me.Controls.Add(Me.Label_Werte)
    Me.Controls.Add(Me.Label_Marken)
    Me.Controls.Add(Me.CheckBox_AkkuLaden)
    Me.Controls.Add(Me.Panel_SpotGrafik)
    Me.Controls.Add(Me.ComboBoxEpexSource)
    Me.Controls.Add(Me.Label_Datasource)
    Me.Controls.Add(Me.PictureBox_UnoLogo)
    Me.Controls.Add(Me.Button_EPEXAbrufen)
    Me.Controls.Add(Me.Panel_Back)
    Me.ForeColor = System.Drawing.Color.White
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FRM_Awattar"
    Me.Text = "GARBENIX.uno EPEX Spot AT"
    CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel_Back.ResumeLayout(False)
    Me.Panel_Back.PerformLayout()
    CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel_SpotGrafik.ResumeLayout(False)
    Me.Panel_SpotGrafik.PerformLayout()
    CType(Me.PictureBox_Battery, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownRanking, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDown_MaxSOC, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
    CType(Me.NumericUpDown_Price, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel_TOU.ResumeLayout(False)
    Me.Panel_TOU.PerformLayout()
    CType(Me.NumericUpDown_pricespan, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDown_pricebig, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDown_battbig, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDown_rankingbig, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PictureBox_UnoLogo As PictureBox
  Friend WithEvents Button_EPEXAbrufen As Button
  Friend WithEvents Panel_Back As Panel
  Friend WithEvents PictureBox_Back As PictureBox
  Friend WithEvents Label_Titel As Label
  Friend WithEvents ComboBoxEpexSource As ComboBox
  Friend WithEvents Label_Datasource As Label
  Friend WithEvents Panel_SpotGrafik As Panel
  Friend WithEvents CheckBox_AkkuLaden As CheckBox
  Friend WithEvents Label_Werte As Label
  Friend WithEvents PictureBox_Battery As PictureBox
  Friend WithEvents ButtonRechts As Button
  Friend WithEvents ButtonLinks As Button
  Friend WithEvents ButtonToday As Button
  Friend WithEvents Button_RecoveryLuna As Button
  Friend WithEvents NumericUpDownRanking As NumericUpDown
  Friend WithEvents NumericUpDown_MaxSOC As NumericUpDown
  Friend WithEvents Label_Ranking As Label
  Friend WithEvents Label_ChargeMaximum As Label
  Friend WithEvents Label_Percent As Label
  Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
  Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
  Friend WithEvents Label_TibberDemo As Label
  Friend WithEvents Label_Marken As Label
  Friend WithEvents Label_Provider As Label
  Friend WithEvents Label_PriceUnder As Label
  Friend WithEvents NumericUpDown_Price As NumericUpDown
  Friend WithEvents Label_Cent As Label
  Friend WithEvents Label1 As Label
  Friend WithEvents Panel_TOU As Panel
  Friend WithEvents ButtonSAVE As Button
  Friend WithEvents Button_BATTdown As Button
  Friend WithEvents Button_BATTup As Button
  Friend WithEvents Button_Rankingdown As Button
  Friend WithEvents Button_Rankingup As Button
  Friend WithEvents Button_PRICEdown As Button
  Friend WithEvents Button_PRICEup As Button
  Friend WithEvents Label2 As Label
  Friend WithEvents Label3 As Label
  Friend WithEvents Label_bigpriceunder As Label
  Friend WithEvents NumericUpDown_pricebig As NumericUpDown
  Friend WithEvents Label5 As Label
  Friend WithEvents Label_bigchargeto As Label
  Friend WithEvents Label_bigrankingunder As Label
  Friend WithEvents NumericUpDown_battbig As NumericUpDown
  Friend WithEvents NumericUpDown_rankingbig As NumericUpDown
  Friend WithEvents PictureBox1 As PictureBox
  Friend WithEvents CheckBox_touactivebig As CheckBox
  Friend WithEvents Label4 As Label
  Friend WithEvents Button_Spandown As Button
  Friend WithEvents Button_Spanup As Button
  Friend WithEvents LabelBigPricespan As Label
  Friend WithEvents NumericUpDown_pricespan As NumericUpDown
  Friend WithEvents Label6 As Label
End Class
