<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Status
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Status))
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.ButtonSettings = New System.Windows.Forms.Button()
        Me.ButtonAPPEXIT = New System.Windows.Forms.Button()
        Me.LabelCommErrors = New System.Windows.Forms.Label()
        Me.LabelSMAvailable = New System.Windows.Forms.Label()
        Me.LabelConnectedPeripherals = New System.Windows.Forms.Label()
        Me.LabelSM = New System.Windows.Forms.Label()
        Me.LabelBATTCAP = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label_Webserver = New System.Windows.Forms.Label()
        Me.LabelWebserver = New System.Windows.Forms.Label()
        Me.ButtonSTANDBY = New System.Windows.Forms.Button()
        Me.LabelModbusStatistik = New System.Windows.Forms.Label()
        Me.Label_ModbusSynctime = New System.Windows.Forms.Label()
        Me.LabelEverage = New System.Windows.Forms.Label()
        Me.LabelCalls = New System.Windows.Forms.Label()
        Me.Label_Modbusdurchgaenge = New System.Windows.Forms.Label()
        Me.Timer_StatusSeite = New System.Windows.Forms.Timer(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label_MBCOMM_Errors = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_BalconyErrors = New System.Windows.Forms.Label()
        Me.Button_Fernwartung = New System.Windows.Forms.Button()
        Me.Label_LizenzcodeKlickbar = New System.Windows.Forms.Label()
        Me.Label_License = New System.Windows.Forms.Label()
        Me.LabelLicenseStatus = New System.Windows.Forms.Label()
        Me.LabelActiveServices = New System.Windows.Forms.Label()
        Me.Label_BGW = New System.Windows.Forms.Label()
        Me.LabelActiveBackgroundServices = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_FroniusErrors = New System.Windows.Forms.Label()
        Me.LabelBATT = New System.Windows.Forms.Label()
        Me.LabelBattAvailable = New System.Windows.Forms.Label()
        Me.Panel_Backhelper = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_Hardware = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonLOGFILE = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_GoeErrors = New System.Windows.Forms.Label()
        Me.Label_Batteriestand = New System.Windows.Forms.Label()
        Me.PictureBox_Batteriestand = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.LabelFactoryReset = New System.Windows.Forms.Label()
        Me.LabelProcessor = New System.Windows.Forms.Label()
        Me.ButtonDeviceExplorer = New System.Windows.Forms.Button()
        Me.Panel_Backhelper.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Batteriestand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(76, 22)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(307, 39)
        Me.Label_Titel.TabIndex = 62
        Me.Label_Titel.Text = "System Information"
        '
        'ButtonSettings
        '
        Me.ButtonSettings.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSettings.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSettings.ForeColor = System.Drawing.Color.White
        Me.ButtonSettings.Location = New System.Drawing.Point(668, 546)
        Me.ButtonSettings.Name = "ButtonSettings"
        Me.ButtonSettings.Size = New System.Drawing.Size(205, 110)
        Me.ButtonSettings.TabIndex = 79
        Me.ButtonSettings.Text = "Settings"
        Me.ButtonSettings.UseVisualStyleBackColor = False
        '
        'ButtonAPPEXIT
        '
        Me.ButtonAPPEXIT.BackColor = System.Drawing.Color.Orange
        Me.ButtonAPPEXIT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAPPEXIT.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAPPEXIT.ForeColor = System.Drawing.Color.White
        Me.ButtonAPPEXIT.Location = New System.Drawing.Point(1095, 546)
        Me.ButtonAPPEXIT.Name = "ButtonAPPEXIT"
        Me.ButtonAPPEXIT.Size = New System.Drawing.Size(165, 110)
        Me.ButtonAPPEXIT.TabIndex = 82
        Me.ButtonAPPEXIT.Text = "Exit"
        Me.ButtonAPPEXIT.UseVisualStyleBackColor = False
        '
        'LabelCommErrors
        '
        Me.LabelCommErrors.AutoSize = True
        Me.LabelCommErrors.BackColor = System.Drawing.Color.Transparent
        Me.LabelCommErrors.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCommErrors.ForeColor = System.Drawing.Color.Orange
        Me.LabelCommErrors.Location = New System.Drawing.Point(692, 231)
        Me.LabelCommErrors.Name = "LabelCommErrors"
        Me.LabelCommErrors.Size = New System.Drawing.Size(299, 31)
        Me.LabelCommErrors.TabIndex = 91
        Me.LabelCommErrors.Text = "Communications Errors"
        '
        'LabelSMAvailable
        '
        Me.LabelSMAvailable.AutoSize = True
        Me.LabelSMAvailable.BackColor = System.Drawing.Color.Transparent
        Me.LabelSMAvailable.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSMAvailable.ForeColor = System.Drawing.Color.White
        Me.LabelSMAvailable.Location = New System.Drawing.Point(894, 135)
        Me.LabelSMAvailable.Name = "LabelSMAvailable"
        Me.LabelSMAvailable.Size = New System.Drawing.Size(113, 31)
        Me.LabelSMAvailable.TabIndex = 96
        Me.LabelSMAvailable.Text = "available"
        '
        'LabelConnectedPeripherals
        '
        Me.LabelConnectedPeripherals.AutoSize = True
        Me.LabelConnectedPeripherals.BackColor = System.Drawing.Color.Transparent
        Me.LabelConnectedPeripherals.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelConnectedPeripherals.ForeColor = System.Drawing.Color.Orange
        Me.LabelConnectedPeripherals.Location = New System.Drawing.Point(692, 104)
        Me.LabelConnectedPeripherals.Name = "LabelConnectedPeripherals"
        Me.LabelConnectedPeripherals.Size = New System.Drawing.Size(287, 31)
        Me.LabelConnectedPeripherals.TabIndex = 95
        Me.LabelConnectedPeripherals.Text = "Connected Peripherals"
        '
        'LabelSM
        '
        Me.LabelSM.AutoSize = True
        Me.LabelSM.BackColor = System.Drawing.Color.Transparent
        Me.LabelSM.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSM.ForeColor = System.Drawing.Color.Silver
        Me.LabelSM.Location = New System.Drawing.Point(692, 135)
        Me.LabelSM.Name = "LabelSM"
        Me.LabelSM.Size = New System.Drawing.Size(149, 31)
        Me.LabelSM.TabIndex = 97
        Me.LabelSM.Text = "Smartmeter"
        '
        'LabelBATTCAP
        '
        Me.LabelBATTCAP.AutoSize = True
        Me.LabelBATTCAP.BackColor = System.Drawing.Color.Transparent
        Me.LabelBATTCAP.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBATTCAP.ForeColor = System.Drawing.Color.Silver
        Me.LabelBATTCAP.Location = New System.Drawing.Point(1020, 135)
        Me.LabelBATTCAP.Name = "LabelBATTCAP"
        Me.LabelBATTCAP.Size = New System.Drawing.Size(201, 62)
        Me.LabelBATTCAP.TabIndex = 98
        Me.LabelBATTCAP.Text = vbCrLf & "capacity 30 kWh"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Silver
        Me.Label18.Location = New System.Drawing.Point(81, 248)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(111, 62)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "Status" & vbCrLf & "Json API"
        '
        'Label_Webserver
        '
        Me.Label_Webserver.AutoSize = True
        Me.Label_Webserver.BackColor = System.Drawing.Color.Transparent
        Me.Label_Webserver.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Webserver.ForeColor = System.Drawing.Color.White
        Me.Label_Webserver.Location = New System.Drawing.Point(283, 248)
        Me.Label_Webserver.Name = "Label_Webserver"
        Me.Label_Webserver.Size = New System.Drawing.Size(281, 62)
        Me.Label_Webserver.TabIndex = 103
        Me.Label_Webserver.Text = "active" & vbCrLf & "http://192.168.0.242/all"
        '
        'LabelWebserver
        '
        Me.LabelWebserver.AutoSize = True
        Me.LabelWebserver.BackColor = System.Drawing.Color.Transparent
        Me.LabelWebserver.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWebserver.ForeColor = System.Drawing.Color.Orange
        Me.LabelWebserver.Location = New System.Drawing.Point(81, 217)
        Me.LabelWebserver.Name = "LabelWebserver"
        Me.LabelWebserver.Size = New System.Drawing.Size(144, 31)
        Me.LabelWebserver.TabIndex = 102
        Me.LabelWebserver.Text = "Webserver"
        '
        'ButtonSTANDBY
        '
        Me.ButtonSTANDBY.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonSTANDBY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSTANDBY.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSTANDBY.ForeColor = System.Drawing.Color.White
        Me.ButtonSTANDBY.Location = New System.Drawing.Point(458, 546)
        Me.ButtonSTANDBY.Name = "ButtonSTANDBY"
        Me.ButtonSTANDBY.Size = New System.Drawing.Size(205, 110)
        Me.ButtonSTANDBY.TabIndex = 105
        Me.ButtonSTANDBY.Text = "Standby"
        Me.ButtonSTANDBY.UseVisualStyleBackColor = False
        '
        'LabelModbusStatistik
        '
        Me.LabelModbusStatistik.AutoSize = True
        Me.LabelModbusStatistik.BackColor = System.Drawing.Color.Transparent
        Me.LabelModbusStatistik.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModbusStatistik.ForeColor = System.Drawing.Color.Orange
        Me.LabelModbusStatistik.Location = New System.Drawing.Point(81, 104)
        Me.LabelModbusStatistik.Name = "LabelModbusStatistik"
        Me.LabelModbusStatistik.Size = New System.Drawing.Size(230, 31)
        Me.LabelModbusStatistik.TabIndex = 106
        Me.LabelModbusStatistik.Text = "Modbus Statistics"
        '
        'Label_ModbusSynctime
        '
        Me.Label_ModbusSynctime.AutoSize = True
        Me.Label_ModbusSynctime.BackColor = System.Drawing.Color.Transparent
        Me.Label_ModbusSynctime.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ModbusSynctime.ForeColor = System.Drawing.Color.White
        Me.Label_ModbusSynctime.Location = New System.Drawing.Point(459, 135)
        Me.Label_ModbusSynctime.Name = "Label_ModbusSynctime"
        Me.Label_ModbusSynctime.Size = New System.Drawing.Size(52, 31)
        Me.Label_ModbusSynctime.TabIndex = 107
        Me.Label_ModbusSynctime.Text = "n/a"
        '
        'LabelEverage
        '
        Me.LabelEverage.AutoSize = True
        Me.LabelEverage.BackColor = System.Drawing.Color.Transparent
        Me.LabelEverage.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEverage.ForeColor = System.Drawing.Color.Silver
        Me.LabelEverage.Location = New System.Drawing.Point(81, 135)
        Me.LabelEverage.Name = "LabelEverage"
        Me.LabelEverage.Size = New System.Drawing.Size(323, 31)
        Me.LabelEverage.TabIndex = 109
        Me.LabelEverage.Text = "everage Modbus sync time"
        '
        'LabelCalls
        '
        Me.LabelCalls.AutoSize = True
        Me.LabelCalls.BackColor = System.Drawing.Color.Transparent
        Me.LabelCalls.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalls.ForeColor = System.Drawing.Color.Silver
        Me.LabelCalls.Location = New System.Drawing.Point(81, 166)
        Me.LabelCalls.Name = "LabelCalls"
        Me.LabelCalls.Size = New System.Drawing.Size(286, 31)
        Me.LabelCalls.TabIndex = 111
        Me.LabelCalls.Text = "Modbus calls since start"
        '
        'Label_Modbusdurchgaenge
        '
        Me.Label_Modbusdurchgaenge.AutoSize = True
        Me.Label_Modbusdurchgaenge.BackColor = System.Drawing.Color.Transparent
        Me.Label_Modbusdurchgaenge.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Modbusdurchgaenge.ForeColor = System.Drawing.Color.White
        Me.Label_Modbusdurchgaenge.Location = New System.Drawing.Point(459, 166)
        Me.Label_Modbusdurchgaenge.Name = "Label_Modbusdurchgaenge"
        Me.Label_Modbusdurchgaenge.Size = New System.Drawing.Size(28, 31)
        Me.Label_Modbusdurchgaenge.TabIndex = 110
        Me.Label_Modbusdurchgaenge.Text = "0"
        '
        'Timer_StatusSeite
        '
        Me.Timer_StatusSeite.Enabled = True
        Me.Timer_StatusSeite.Interval = 1000
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.LightGray
        Me.Label21.Location = New System.Drawing.Point(692, 262)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(160, 31)
        Me.Label21.TabIndex = 113
        Me.Label21.Text = "Modbus TCP"
        '
        'Label_MBCOMM_Errors
        '
        Me.Label_MBCOMM_Errors.AutoSize = True
        Me.Label_MBCOMM_Errors.BackColor = System.Drawing.Color.Transparent
        Me.Label_MBCOMM_Errors.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MBCOMM_Errors.ForeColor = System.Drawing.Color.White
        Me.Label_MBCOMM_Errors.Location = New System.Drawing.Point(898, 262)
        Me.Label_MBCOMM_Errors.Name = "Label_MBCOMM_Errors"
        Me.Label_MBCOMM_Errors.Size = New System.Drawing.Size(28, 31)
        Me.Label_MBCOMM_Errors.TabIndex = 112
        Me.Label_MBCOMM_Errors.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(692, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 31)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "Balcony API"
        '
        'Label_BalconyErrors
        '
        Me.Label_BalconyErrors.AutoSize = True
        Me.Label_BalconyErrors.BackColor = System.Drawing.Color.Transparent
        Me.Label_BalconyErrors.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BalconyErrors.ForeColor = System.Drawing.Color.White
        Me.Label_BalconyErrors.Location = New System.Drawing.Point(898, 324)
        Me.Label_BalconyErrors.Name = "Label_BalconyErrors"
        Me.Label_BalconyErrors.Size = New System.Drawing.Size(28, 31)
        Me.Label_BalconyErrors.TabIndex = 114
        Me.Label_BalconyErrors.Text = "0"
        '
        'Button_Fernwartung
        '
        Me.Button_Fernwartung.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_Fernwartung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Fernwartung.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Fernwartung.ForeColor = System.Drawing.Color.White
        Me.Button_Fernwartung.Location = New System.Drawing.Point(36, 546)
        Me.Button_Fernwartung.Name = "Button_Fernwartung"
        Me.Button_Fernwartung.Size = New System.Drawing.Size(205, 110)
        Me.Button_Fernwartung.TabIndex = 116
        Me.Button_Fernwartung.Text = "Support"
        Me.Button_Fernwartung.UseVisualStyleBackColor = False
        '
        'Label_LizenzcodeKlickbar
        '
        Me.Label_LizenzcodeKlickbar.AutoSize = True
        Me.Label_LizenzcodeKlickbar.BackColor = System.Drawing.Color.Transparent
        Me.Label_LizenzcodeKlickbar.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_LizenzcodeKlickbar.ForeColor = System.Drawing.Color.Silver
        Me.Label_LizenzcodeKlickbar.Location = New System.Drawing.Point(692, 456)
        Me.Label_LizenzcodeKlickbar.Name = "Label_LizenzcodeKlickbar"
        Me.Label_LizenzcodeKlickbar.Size = New System.Drawing.Size(98, 31)
        Me.Label_LizenzcodeKlickbar.TabIndex = 119
        Me.Label_LizenzcodeKlickbar.Text = "License"
        '
        'Label_License
        '
        Me.Label_License.AutoSize = True
        Me.Label_License.BackColor = System.Drawing.Color.Transparent
        Me.Label_License.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_License.ForeColor = System.Drawing.Color.White
        Me.Label_License.Location = New System.Drawing.Point(868, 456)
        Me.Label_License.Name = "Label_License"
        Me.Label_License.Size = New System.Drawing.Size(94, 31)
        Me.Label_License.TabIndex = 118
        Me.Label_License.Text = "BETA 1"
        '
        'LabelLicenseStatus
        '
        Me.LabelLicenseStatus.AutoSize = True
        Me.LabelLicenseStatus.BackColor = System.Drawing.Color.Transparent
        Me.LabelLicenseStatus.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLicenseStatus.ForeColor = System.Drawing.Color.Orange
        Me.LabelLicenseStatus.Location = New System.Drawing.Point(692, 425)
        Me.LabelLicenseStatus.Name = "LabelLicenseStatus"
        Me.LabelLicenseStatus.Size = New System.Drawing.Size(185, 31)
        Me.LabelLicenseStatus.TabIndex = 117
        Me.LabelLicenseStatus.Text = "License Status"
        '
        'LabelActiveServices
        '
        Me.LabelActiveServices.AutoSize = True
        Me.LabelActiveServices.BackColor = System.Drawing.Color.Transparent
        Me.LabelActiveServices.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelActiveServices.ForeColor = System.Drawing.Color.Silver
        Me.LabelActiveServices.Location = New System.Drawing.Point(81, 362)
        Me.LabelActiveServices.Name = "LabelActiveServices"
        Me.LabelActiveServices.Size = New System.Drawing.Size(253, 155)
        Me.LabelActiveServices.TabIndex = 124
        Me.LabelActiveServices.Text = "Huawei Modbus TCP" & vbCrLf & "Fronius V1 API" & vbCrLf & "Balcony API" & vbCrLf & "GARBENIX.app" & vbCrLf & "Data Logg" &
    "ing"
        '
        'Label_BGW
        '
        Me.Label_BGW.AutoSize = True
        Me.Label_BGW.BackColor = System.Drawing.Color.Transparent
        Me.Label_BGW.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BGW.ForeColor = System.Drawing.Color.White
        Me.Label_BGW.Location = New System.Drawing.Point(459, 362)
        Me.Label_BGW.Name = "Label_BGW"
        Me.Label_BGW.Size = New System.Drawing.Size(52, 155)
        Me.Label_BGW.TabIndex = 123
        Me.Label_BGW.Text = "n/a" & vbCrLf & "n/a" & vbCrLf & "n/a" & vbCrLf & "n/a" & vbCrLf & "n/a"
        '
        'LabelActiveBackgroundServices
        '
        Me.LabelActiveBackgroundServices.AutoSize = True
        Me.LabelActiveBackgroundServices.BackColor = System.Drawing.Color.Transparent
        Me.LabelActiveBackgroundServices.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelActiveBackgroundServices.ForeColor = System.Drawing.Color.Orange
        Me.LabelActiveBackgroundServices.Location = New System.Drawing.Point(81, 331)
        Me.LabelActiveBackgroundServices.Name = "LabelActiveBackgroundServices"
        Me.LabelActiveBackgroundServices.Size = New System.Drawing.Size(346, 31)
        Me.LabelActiveBackgroundServices.TabIndex = 122
        Me.LabelActiveBackgroundServices.Text = "Active Background Services"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightGray
        Me.Label6.Location = New System.Drawing.Point(692, 293)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 31)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "Fronius API V1"
        '
        'Label_FroniusErrors
        '
        Me.Label_FroniusErrors.AutoSize = True
        Me.Label_FroniusErrors.BackColor = System.Drawing.Color.Transparent
        Me.Label_FroniusErrors.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FroniusErrors.ForeColor = System.Drawing.Color.White
        Me.Label_FroniusErrors.Location = New System.Drawing.Point(898, 293)
        Me.Label_FroniusErrors.Name = "Label_FroniusErrors"
        Me.Label_FroniusErrors.Size = New System.Drawing.Size(28, 31)
        Me.Label_FroniusErrors.TabIndex = 125
        Me.Label_FroniusErrors.Text = "0"
        '
        'LabelBATT
        '
        Me.LabelBATT.AutoSize = True
        Me.LabelBATT.BackColor = System.Drawing.Color.Transparent
        Me.LabelBATT.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBATT.ForeColor = System.Drawing.Color.Silver
        Me.LabelBATT.Location = New System.Drawing.Point(692, 166)
        Me.LabelBATT.Name = "LabelBATT"
        Me.LabelBATT.Size = New System.Drawing.Size(96, 31)
        Me.LabelBATT.TabIndex = 128
        Me.LabelBATT.Text = "Battery"
        '
        'LabelBattAvailable
        '
        Me.LabelBattAvailable.AutoSize = True
        Me.LabelBattAvailable.BackColor = System.Drawing.Color.Transparent
        Me.LabelBattAvailable.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBattAvailable.ForeColor = System.Drawing.Color.White
        Me.LabelBattAvailable.Location = New System.Drawing.Point(894, 166)
        Me.LabelBattAvailable.Name = "LabelBattAvailable"
        Me.LabelBattAvailable.Size = New System.Drawing.Size(113, 31)
        Me.LabelBattAvailable.TabIndex = 127
        Me.LabelBattAvailable.Text = "available"
        '
        'Panel_Backhelper
        '
        Me.Panel_Backhelper.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Backhelper.Controls.Add(Me.Label_Titel)
        Me.Panel_Backhelper.Location = New System.Drawing.Point(4, 7)
        Me.Panel_Backhelper.Name = "Panel_Backhelper"
        Me.Panel_Backhelper.Size = New System.Drawing.Size(570, 97)
        Me.Panel_Backhelper.TabIndex = 129
        '
        'PictureBox_Back
        '
        Me.PictureBox_Back.Image = My.Resources.Resources.Pfeil_links
        Me.PictureBox_Back.Location = New System.Drawing.Point(22, 23)
        Me.PictureBox_Back.Name = "PictureBox_Back"
        Me.PictureBox_Back.Size = New System.Drawing.Size(41, 38)
        Me.PictureBox_Back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Back.TabIndex = 63
        Me.PictureBox_Back.TabStop = False
        '
        'Label_Hardware
        '
        Me.Label_Hardware.AutoSize = True
        Me.Label_Hardware.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hardware.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hardware.ForeColor = System.Drawing.Color.White
        Me.Label_Hardware.Location = New System.Drawing.Point(868, 487)
        Me.Label_Hardware.Name = "Label_Hardware"
        Me.Label_Hardware.Size = New System.Drawing.Size(194, 31)
        Me.Label_Hardware.TabIndex = 130
        Me.Label_Hardware.Text = "hardwareidhere"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(692, 487)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 31)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Hardware ID"
        '
        'ButtonLOGFILE
        '
        Me.ButtonLOGFILE.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonLOGFILE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonLOGFILE.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLOGFILE.ForeColor = System.Drawing.Color.White
        Me.ButtonLOGFILE.Location = New System.Drawing.Point(247, 546)
        Me.ButtonLOGFILE.Name = "ButtonLOGFILE"
        Me.ButtonLOGFILE.Size = New System.Drawing.Size(205, 110)
        Me.ButtonLOGFILE.TabIndex = 132
        Me.ButtonLOGFILE.Text = "Logfile"
        Me.ButtonLOGFILE.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(692, 355)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 31)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "go-e"
        '
        'Label_GoeErrors
        '
        Me.Label_GoeErrors.AutoSize = True
        Me.Label_GoeErrors.BackColor = System.Drawing.Color.Transparent
        Me.Label_GoeErrors.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GoeErrors.ForeColor = System.Drawing.Color.White
        Me.Label_GoeErrors.Location = New System.Drawing.Point(898, 355)
        Me.Label_GoeErrors.Name = "Label_GoeErrors"
        Me.Label_GoeErrors.Size = New System.Drawing.Size(28, 31)
        Me.Label_GoeErrors.TabIndex = 133
        Me.Label_GoeErrors.Text = "0"
        '
        'Label_Batteriestand
        '
        Me.Label_Batteriestand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Batteriestand.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Batteriestand.ForeColor = System.Drawing.Color.White
        Me.Label_Batteriestand.Location = New System.Drawing.Point(1200, 35)
        Me.Label_Batteriestand.Name = "Label_Batteriestand"
        Me.Label_Batteriestand.Size = New System.Drawing.Size(38, 15)
        Me.Label_Batteriestand.TabIndex = 701
        Me.Label_Batteriestand.Text = "100%"
        Me.Label_Batteriestand.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox_Batteriestand
        '
        Me.PictureBox_Batteriestand.Image = My.Resources.Resources.akku0
        Me.PictureBox_Batteriestand.Location = New System.Drawing.Point(1193, 29)
        Me.PictureBox_Batteriestand.Name = "PictureBox_Batteriestand"
        Me.PictureBox_Batteriestand.Size = New System.Drawing.Size(54, 27)
        Me.PictureBox_Batteriestand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Batteriestand.TabIndex = 700
        Me.PictureBox_Batteriestand.TabStop = False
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
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'LabelFactoryReset
        '
        Me.LabelFactoryReset.BackColor = System.Drawing.Color.OrangeRed
        Me.LabelFactoryReset.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactoryReset.ForeColor = System.Drawing.Color.White
        Me.LabelFactoryReset.Location = New System.Drawing.Point(1051, 262)
        Me.LabelFactoryReset.Name = "LabelFactoryReset"
        Me.LabelFactoryReset.Size = New System.Drawing.Size(196, 133)
        Me.LabelFactoryReset.TabIndex = 703
        Me.LabelFactoryReset.Text = "To perform a factory reset, right click here."
        Me.LabelFactoryReset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelFactoryReset.Visible = False
        '
        'LabelProcessor
        '
        Me.LabelProcessor.AutoSize = True
        Me.LabelProcessor.BackColor = System.Drawing.Color.Transparent
        Me.LabelProcessor.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProcessor.ForeColor = System.Drawing.Color.Silver
        Me.LabelProcessor.Location = New System.Drawing.Point(694, 49)
        Me.LabelProcessor.Name = "LabelProcessor"
        Me.LabelProcessor.Size = New System.Drawing.Size(192, 19)
        Me.LabelProcessor.TabIndex = 704
        Me.LabelProcessor.Text = "Prozessor und Auflösung Info"
        '
        'ButtonDeviceExplorer
        '
        Me.ButtonDeviceExplorer.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonDeviceExplorer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeviceExplorer.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeviceExplorer.ForeColor = System.Drawing.Color.White
        Me.ButtonDeviceExplorer.Location = New System.Drawing.Point(878, 546)
        Me.ButtonDeviceExplorer.Name = "ButtonDeviceExplorer"
        Me.ButtonDeviceExplorer.Size = New System.Drawing.Size(213, 110)
        Me.ButtonDeviceExplorer.TabIndex = 705
        Me.ButtonDeviceExplorer.Text = "Device- explorer"
        Me.ButtonDeviceExplorer.UseVisualStyleBackColor = False
        '
        'FRM_Status
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.ButtonDeviceExplorer)
        Me.Controls.Add(Me.LabelProcessor)
        Me.Controls.Add(Me.LabelFactoryReset)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Label_Batteriestand)
        Me.Controls.Add(Me.PictureBox_Batteriestand)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label_GoeErrors)
        Me.Controls.Add(Me.ButtonLOGFILE)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label_Hardware)
        Me.Controls.Add(Me.Panel_Backhelper)
        Me.Controls.Add(Me.LabelBATT)
        Me.Controls.Add(Me.LabelBattAvailable)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label_FroniusErrors)
        Me.Controls.Add(Me.LabelActiveServices)
        Me.Controls.Add(Me.Label_BGW)
        Me.Controls.Add(Me.LabelActiveBackgroundServices)
        Me.Controls.Add(Me.Label_LizenzcodeKlickbar)
        Me.Controls.Add(Me.Label_License)
        Me.Controls.Add(Me.LabelLicenseStatus)
        Me.Controls.Add(Me.Button_Fernwartung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_BalconyErrors)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label_MBCOMM_Errors)
        Me.Controls.Add(Me.LabelCalls)
        Me.Controls.Add(Me.Label_Modbusdurchgaenge)
        Me.Controls.Add(Me.LabelEverage)
        Me.Controls.Add(Me.Label_ModbusSynctime)
        Me.Controls.Add(Me.LabelModbusStatistik)
        Me.Controls.Add(Me.ButtonSTANDBY)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label_Webserver)
        Me.Controls.Add(Me.LabelWebserver)
        Me.Controls.Add(Me.LabelBATTCAP)
        Me.Controls.Add(Me.LabelSM)
        Me.Controls.Add(Me.LabelSMAvailable)
        Me.Controls.Add(Me.LabelConnectedPeripherals)
        Me.Controls.Add(Me.LabelCommErrors)
        Me.Controls.Add(Me.ButtonAPPEXIT)
        Me.Controls.Add(Me.ButtonSettings)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Status"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Status"
        Me.Panel_Backhelper.ResumeLayout(False)
        Me.Panel_Backhelper.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Batteriestand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents Label_Titel As Label
    Friend WithEvents ButtonSettings As Button
    Friend WithEvents ButtonAPPEXIT As Button
    Friend WithEvents LabelCommErrors As Label
    Friend WithEvents LabelSMAvailable As Label
    Friend WithEvents LabelConnectedPeripherals As Label
    Friend WithEvents LabelSM As Label
    Friend WithEvents LabelBATTCAP As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label_Webserver As Label
    Friend WithEvents LabelWebserver As Label
    Friend WithEvents ButtonSTANDBY As Button
    Friend WithEvents LabelModbusStatistik As Label
    Friend WithEvents Label_ModbusSynctime As Label
    Friend WithEvents LabelEverage As Label
    Friend WithEvents LabelCalls As Label
    Friend WithEvents Label_Modbusdurchgaenge As Label
    Friend WithEvents Timer_StatusSeite As Timer
    Friend WithEvents Label21 As Label
    Friend WithEvents Label_MBCOMM_Errors As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_BalconyErrors As Label
    Friend WithEvents Button_Fernwartung As Button
    Friend WithEvents Label_LizenzcodeKlickbar As Label
    Friend WithEvents Label_License As Label
    Friend WithEvents LabelLicenseStatus As Label
    Friend WithEvents LabelActiveServices As Label
    Friend WithEvents Label_BGW As Label
    Friend WithEvents LabelActiveBackgroundServices As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label_FroniusErrors As Label
    Friend WithEvents LabelBATT As Label
    Friend WithEvents LabelBattAvailable As Label
    Friend WithEvents Panel_Backhelper As Panel
    Friend WithEvents Label_Hardware As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ButtonLOGFILE As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label_GoeErrors As Label
    Friend WithEvents PictureBox_Batteriestand As PictureBox
    Friend WithEvents Label_Batteriestand As Label
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents LabelFactoryReset As Label
    Friend WithEvents LabelProcessor As Label
    Friend WithEvents ButtonDeviceExplorer As Button
End Class
