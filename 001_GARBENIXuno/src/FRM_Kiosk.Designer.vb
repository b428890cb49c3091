<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Kiosk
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Kiosk))
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdsfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsdfToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.YellowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowBatterySymbolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHouseLoadAsCircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowHouseLoadAsBarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetMaxDCPowerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label_Status = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_Daten = New System.Windows.Forms.Panel()
        Me.Panel_BatteriePaint1 = New System.Windows.Forms.Panel()
        Me.Panel_NW_Battery_Outside = New System.Windows.Forms.Panel()
        Me.Panel_NW_Battery_Insisde = New System.Windows.Forms.Panel()
        Me.Label_BatteriestandWert = New System.Windows.Forms.Label()
        Me.Label_Batteriestand = New System.Windows.Forms.Label()
        Me.Label_GespartesCO2Wert = New System.Windows.Forms.Label()
        Me.Label_GespartesCO2 = New System.Windows.Forms.Label()
        Me.Label_GesamtertragWert = New System.Windows.Forms.Label()
        Me.Label_Gesamtertrag = New System.Windows.Forms.Label()
        Me.Label_ErtragMonatWert = New System.Windows.Forms.Label()
        Me.Label_ErtragMonat = New System.Windows.Forms.Label()
        Me.Label_ErtragHeuteWert = New System.Windows.Forms.Label()
        Me.Label_Ertragheute = New System.Windows.Forms.Label()
        Me.Label_Hausverbrauch = New System.Windows.Forms.Label()
        Me.Label_PVErtrag = New System.Windows.Forms.Label()
        Me.Panel_PVErtrag = New System.Windows.Forms.Panel()
        Me.Panel_Top = New System.Windows.Forms.Panel()
        Me.Label_PlantTitel = New System.Windows.Forms.Label()
        Me.Panel_Hausverbrauch = New System.Windows.Forms.Panel()
        Me.Panel_Grafik = New System.Windows.Forms.Panel()
        Me.Panel_V35 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_V1 = New System.Windows.Forms.Panel()
        Me.Label_kw = New System.Windows.Forms.Label()
        Me.Panel_V05 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel_V4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel_V45 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel_V5 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel_V55 = New System.Windows.Forms.Panel()
        Me.Panel_HB = New System.Windows.Forms.Panel()
        Me.Panel_V3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel_V25 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel_V15 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel_V2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel_Daten.SuspendLayout()
        Me.Panel_BatteriePaint1.SuspendLayout()
        Me.Panel_NW_Battery_Outside.SuspendLayout()
        Me.Panel_Top.SuspendLayout()
        Me.Panel_Grafik.SuspendLayout()
        Me.Panel_V35.SuspendLayout()
        Me.Panel_V1.SuspendLayout()
        Me.Panel_V05.SuspendLayout()
        Me.Panel_V4.SuspendLayout()
        Me.Panel_V45.SuspendLayout()
        Me.Panel_V5.SuspendLayout()
        Me.Panel_V55.SuspendLayout()
        Me.Panel_HB.SuspendLayout()
        Me.Panel_V3.SuspendLayout()
        Me.Panel_V25.SuspendLayout()
        Me.Panel_V15.SuspendLayout()
        Me.Panel_V2.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrangeToolStripMenuItem, Me.OrangeToolStripMenuItem1, Me.GreenToolStripMenuItem, Me.AdfToolStripMenuItem, Me.AdsfToolStripMenuItem, Me.AsdfToolStripMenuItem1, Me.YellowToolStripMenuItem, Me.PinkToolStripMenuItem, Me.AsdfToolStripMenuItem, Me.GrayToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(236, 24)
        Me.ToolStripMenuItem1.Text = "Color sheme"
        '
        'OrangeToolStripMenuItem
        '
        Me.OrangeToolStripMenuItem.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.OrangeToolStripMenuItem.Name = "OrangeToolStripMenuItem"
        Me.OrangeToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.OrangeToolStripMenuItem.Text = "Blue"
        '
        'OrangeToolStripMenuItem1
        '
        Me.OrangeToolStripMenuItem1.BackColor = System.Drawing.Color.Orange
        Me.OrangeToolStripMenuItem1.Name = "OrangeToolStripMenuItem1"
        Me.OrangeToolStripMenuItem1.Size = New System.Drawing.Size(152, 24)
        Me.OrangeToolStripMenuItem1.Text = "Orange"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.BackColor = System.Drawing.Color.GreenYellow
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.GreenToolStripMenuItem.Text = "Green"
        '
        'AdfToolStripMenuItem
        '
        Me.AdfToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AdfToolStripMenuItem.Name = "AdfToolStripMenuItem"
        Me.AdfToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.AdfToolStripMenuItem.Text = "White"
        '
        'AdsfToolStripMenuItem
        '
        Me.AdsfToolStripMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.AdsfToolStripMenuItem.Name = "AdsfToolStripMenuItem"
        Me.AdsfToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.AdsfToolStripMenuItem.Text = "Dark Green"
        '
        'AsdfToolStripMenuItem1
        '
        Me.AsdfToolStripMenuItem1.BackColor = System.Drawing.Color.Violet
        Me.AsdfToolStripMenuItem1.Name = "AsdfToolStripMenuItem1"
        Me.AsdfToolStripMenuItem1.Size = New System.Drawing.Size(152, 24)
        Me.AsdfToolStripMenuItem1.Text = "Violet"
        '
        'YellowToolStripMenuItem
        '
        Me.YellowToolStripMenuItem.BackColor = System.Drawing.Color.Yellow
        Me.YellowToolStripMenuItem.Name = "YellowToolStripMenuItem"
        Me.YellowToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.YellowToolStripMenuItem.Text = "Yellow"
        '
        'PinkToolStripMenuItem
        '
        Me.PinkToolStripMenuItem.BackColor = System.Drawing.Color.Pink
        Me.PinkToolStripMenuItem.Name = "PinkToolStripMenuItem"
        Me.PinkToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.PinkToolStripMenuItem.Text = "Pink"
        '
        'AsdfToolStripMenuItem
        '
        Me.AsdfToolStripMenuItem.BackColor = System.Drawing.Color.Aquamarine
        Me.AsdfToolStripMenuItem.Name = "AsdfToolStripMenuItem"
        Me.AsdfToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.AsdfToolStripMenuItem.Text = "Aquamarine"
        '
        'GrayToolStripMenuItem
        '
        Me.GrayToolStripMenuItem.BackColor = System.Drawing.Color.LightGray
        Me.GrayToolStripMenuItem.Name = "GrayToolStripMenuItem"
        Me.GrayToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.GrayToolStripMenuItem.Text = "Gray"
        '
        'ShowBatterySymbolToolStripMenuItem
        '
        Me.ShowBatterySymbolToolStripMenuItem.Name = "ShowBatterySymbolToolStripMenuItem"
        Me.ShowBatterySymbolToolStripMenuItem.Size = New System.Drawing.Size(236, 24)
        Me.ShowBatterySymbolToolStripMenuItem.Text = "Show battery symbol"
        '
        'ShowHouseLoadAsCircleToolStripMenuItem
        '
        Me.ShowHouseLoadAsCircleToolStripMenuItem.Name = "ShowHouseLoadAsCircleToolStripMenuItem"
        Me.ShowHouseLoadAsCircleToolStripMenuItem.Size = New System.Drawing.Size(236, 24)
        Me.ShowHouseLoadAsCircleToolStripMenuItem.Text = "Show house load as circle"
        '
        'ShowHouseLoadAsBarsToolStripMenuItem
        '
        Me.ShowHouseLoadAsBarsToolStripMenuItem.Name = "ShowHouseLoadAsBarsToolStripMenuItem"
        Me.ShowHouseLoadAsBarsToolStripMenuItem.Size = New System.Drawing.Size(236, 24)
        Me.ShowHouseLoadAsBarsToolStripMenuItem.Text = "Show house load as bars"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(236, 24)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem, Me.ShowHouseLoadAsBarsToolStripMenuItem, Me.ShowHouseLoadAsCircleToolStripMenuItem, Me.ShowBatterySymbolToolStripMenuItem, Me.SetMaxDCPowerToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(237, 148)
        '
        'SetMaxDCPowerToolStripMenuItem
        '
        Me.SetMaxDCPowerToolStripMenuItem.Name = "SetMaxDCPowerToolStripMenuItem"
        Me.SetMaxDCPowerToolStripMenuItem.Size = New System.Drawing.Size(236, 24)
        Me.SetMaxDCPowerToolStripMenuItem.Text = "Set Max DC power"
        '
        'Label_Status
        '
        Me.Label_Status.BackColor = System.Drawing.Color.Transparent
        Me.Label_Status.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_Status.Location = New System.Drawing.Point(1, 1023)
        Me.Label_Status.Name = "Label_Status"
        Me.Label_Status.Size = New System.Drawing.Size(1896, 24)
        Me.Label_Status.TabIndex = 659
        Me.Label_Status.Text = " www.pv-display.example"
        Me.Label_Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(3, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 16)
        Me.Label6.TabIndex = 355
        Me.Label6.Text = "3,5 kW"
        '
        'Panel_Daten
        '
        Me.Panel_Daten.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_Daten.Controls.Add(Me.Panel_BatteriePaint1)
        Me.Panel_Daten.Controls.Add(Me.Label_BatteriestandWert)
        Me.Panel_Daten.Controls.Add(Me.Label_Batteriestand)
        Me.Panel_Daten.Controls.Add(Me.Label_GespartesCO2Wert)
        Me.Panel_Daten.Controls.Add(Me.Label_GespartesCO2)
        Me.Panel_Daten.Controls.Add(Me.Label_GesamtertragWert)
        Me.Panel_Daten.Controls.Add(Me.Label_Gesamtertrag)
        Me.Panel_Daten.Controls.Add(Me.Label_ErtragMonatWert)
        Me.Panel_Daten.Controls.Add(Me.Label_ErtragMonat)
        Me.Panel_Daten.Controls.Add(Me.Label_ErtragHeuteWert)
        Me.Panel_Daten.Controls.Add(Me.Label_Ertragheute)
        Me.Panel_Daten.Location = New System.Drawing.Point(1002, 204)
        Me.Panel_Daten.Name = "Panel_Daten"
        Me.Panel_Daten.Size = New System.Drawing.Size(800, 800)
        Me.Panel_Daten.TabIndex = 658
        '
        'Panel_BatteriePaint1
        '
        Me.Panel_BatteriePaint1.BackColor = System.Drawing.Color.Transparent
        Me.Panel_BatteriePaint1.BackgroundImage = My.Resources.Resources.akku0
        Me.Panel_BatteriePaint1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_BatteriePaint1.Controls.Add(Me.Panel_NW_Battery_Outside)
        Me.Panel_BatteriePaint1.Location = New System.Drawing.Point(271, 713)
        Me.Panel_BatteriePaint1.Name = "Panel_BatteriePaint1"
        Me.Panel_BatteriePaint1.Size = New System.Drawing.Size(164, 50)
        Me.Panel_BatteriePaint1.TabIndex = 675
        '
        'Panel_NW_Battery_Outside
        '
        Me.Panel_NW_Battery_Outside.BackColor = System.Drawing.Color.Transparent
        Me.Panel_NW_Battery_Outside.Controls.Add(Me.Panel_NW_Battery_Insisde)
        Me.Panel_NW_Battery_Outside.Location = New System.Drawing.Point(13, 5)
        Me.Panel_NW_Battery_Outside.Name = "Panel_NW_Battery_Outside"
        Me.Panel_NW_Battery_Outside.Size = New System.Drawing.Size(129, 39)
        Me.Panel_NW_Battery_Outside.TabIndex = 70
        '
        'Panel_NW_Battery_Insisde
        '
        Me.Panel_NW_Battery_Insisde.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_NW_Battery_Insisde.Location = New System.Drawing.Point(1, 3)
        Me.Panel_NW_Battery_Insisde.Name = "Panel_NW_Battery_Insisde"
        Me.Panel_NW_Battery_Insisde.Size = New System.Drawing.Size(126, 34)
        Me.Panel_NW_Battery_Insisde.TabIndex = 62
        '
        'Label_BatteriestandWert
        '
        Me.Label_BatteriestandWert.AutoSize = True
        Me.Label_BatteriestandWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_BatteriestandWert.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BatteriestandWert.ForeColor = System.Drawing.Color.White
        Me.Label_BatteriestandWert.Location = New System.Drawing.Point(35, 693)
        Me.Label_BatteriestandWert.Name = "Label_BatteriestandWert"
        Me.Label_BatteriestandWert.Size = New System.Drawing.Size(65, 86)
        Me.Label_BatteriestandWert.TabIndex = 576
        Me.Label_BatteriestandWert.Text = "-"
        '
        'Label_Batteriestand
        '
        Me.Label_Batteriestand.AutoSize = True
        Me.Label_Batteriestand.BackColor = System.Drawing.Color.Transparent
        Me.Label_Batteriestand.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Batteriestand.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_Batteriestand.Location = New System.Drawing.Point(41, 643)
        Me.Label_Batteriestand.Name = "Label_Batteriestand"
        Me.Label_Batteriestand.Size = New System.Drawing.Size(255, 50)
        Me.Label_Batteriestand.TabIndex = 575
        Me.Label_Batteriestand.Text = "Battery level"
        '
        'Label_GespartesCO2Wert
        '
        Me.Label_GespartesCO2Wert.AutoSize = True
        Me.Label_GespartesCO2Wert.BackColor = System.Drawing.Color.Transparent
        Me.Label_GespartesCO2Wert.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GespartesCO2Wert.ForeColor = System.Drawing.Color.White
        Me.Label_GespartesCO2Wert.Location = New System.Drawing.Point(35, 536)
        Me.Label_GespartesCO2Wert.Name = "Label_GespartesCO2Wert"
        Me.Label_GespartesCO2Wert.Size = New System.Drawing.Size(65, 86)
        Me.Label_GespartesCO2Wert.TabIndex = 574
        Me.Label_GespartesCO2Wert.Text = "-"
        '
        'Label_GespartesCO2
        '
        Me.Label_GespartesCO2.AutoSize = True
        Me.Label_GespartesCO2.BackColor = System.Drawing.Color.Transparent
        Me.Label_GespartesCO2.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GespartesCO2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_GespartesCO2.Location = New System.Drawing.Point(41, 486)
        Me.Label_GespartesCO2.Name = "Label_GespartesCO2"
        Me.Label_GespartesCO2.Size = New System.Drawing.Size(300, 50)
        Me.Label_GespartesCO2.TabIndex = 573
        Me.Label_GespartesCO2.Text = "CO² equivalent"
        '
        'Label_GesamtertragWert
        '
        Me.Label_GesamtertragWert.AutoSize = True
        Me.Label_GesamtertragWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_GesamtertragWert.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GesamtertragWert.ForeColor = System.Drawing.Color.White
        Me.Label_GesamtertragWert.Location = New System.Drawing.Point(35, 377)
        Me.Label_GesamtertragWert.Name = "Label_GesamtertragWert"
        Me.Label_GesamtertragWert.Size = New System.Drawing.Size(65, 86)
        Me.Label_GesamtertragWert.TabIndex = 572
        Me.Label_GesamtertragWert.Text = "-"
        '
        'Label_Gesamtertrag
        '
        Me.Label_Gesamtertrag.AutoSize = True
        Me.Label_Gesamtertrag.BackColor = System.Drawing.Color.Transparent
        Me.Label_Gesamtertrag.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Gesamtertrag.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_Gesamtertrag.Location = New System.Drawing.Point(41, 327)
        Me.Label_Gesamtertrag.Name = "Label_Gesamtertrag"
        Me.Label_Gesamtertrag.Size = New System.Drawing.Size(217, 50)
        Me.Label_Gesamtertrag.TabIndex = 571
        Me.Label_Gesamtertrag.Text = "Total yield"
        '
        'Label_ErtragMonatWert
        '
        Me.Label_ErtragMonatWert.AutoSize = True
        Me.Label_ErtragMonatWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_ErtragMonatWert.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ErtragMonatWert.ForeColor = System.Drawing.Color.White
        Me.Label_ErtragMonatWert.Location = New System.Drawing.Point(35, 221)
        Me.Label_ErtragMonatWert.Name = "Label_ErtragMonatWert"
        Me.Label_ErtragMonatWert.Size = New System.Drawing.Size(65, 86)
        Me.Label_ErtragMonatWert.TabIndex = 570
        Me.Label_ErtragMonatWert.Text = "-"
        '
        'Label_ErtragMonat
        '
        Me.Label_ErtragMonat.AutoSize = True
        Me.Label_ErtragMonat.BackColor = System.Drawing.Color.Transparent
        Me.Label_ErtragMonat.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ErtragMonat.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_ErtragMonat.Location = New System.Drawing.Point(41, 171)
        Me.Label_ErtragMonat.Name = "Label_ErtragMonat"
        Me.Label_ErtragMonat.Size = New System.Drawing.Size(201, 50)
        Me.Label_ErtragMonat.TabIndex = 569
        Me.Label_ErtragMonat.Text = "PV Power"
        '
        'Label_ErtragHeuteWert
        '
        Me.Label_ErtragHeuteWert.AutoSize = True
        Me.Label_ErtragHeuteWert.BackColor = System.Drawing.Color.Transparent
        Me.Label_ErtragHeuteWert.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ErtragHeuteWert.ForeColor = System.Drawing.Color.White
        Me.Label_ErtragHeuteWert.Location = New System.Drawing.Point(35, 66)
        Me.Label_ErtragHeuteWert.Name = "Label_ErtragHeuteWert"
        Me.Label_ErtragHeuteWert.Size = New System.Drawing.Size(65, 86)
        Me.Label_ErtragHeuteWert.TabIndex = 568
        Me.Label_ErtragHeuteWert.Text = "-"
        '
        'Label_Ertragheute
        '
        Me.Label_Ertragheute.AutoSize = True
        Me.Label_Ertragheute.BackColor = System.Drawing.Color.Transparent
        Me.Label_Ertragheute.Font = New System.Drawing.Font("Microsoft YaHei UI", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ertragheute.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_Ertragheute.Location = New System.Drawing.Point(41, 16)
        Me.Label_Ertragheute.Name = "Label_Ertragheute"
        Me.Label_Ertragheute.Size = New System.Drawing.Size(240, 50)
        Me.Label_Ertragheute.TabIndex = 567
        Me.Label_Ertragheute.Text = "Yield Today"
        '
        'Label_Hausverbrauch
        '
        Me.Label_Hausverbrauch.AutoSize = True
        Me.Label_Hausverbrauch.BackColor = System.Drawing.Color.Transparent
        Me.Label_Hausverbrauch.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hausverbrauch.ForeColor = System.Drawing.Color.Orange
        Me.Label_Hausverbrauch.Location = New System.Drawing.Point(25, 739)
        Me.Label_Hausverbrauch.Name = "Label_Hausverbrauch"
        Me.Label_Hausverbrauch.Size = New System.Drawing.Size(126, 28)
        Me.Label_Hausverbrauch.TabIndex = 573
        Me.Label_Hausverbrauch.Text = "House load"
        Me.Label_Hausverbrauch.Visible = False
        '
        'Label_PVErtrag
        '
        Me.Label_PVErtrag.AutoSize = True
        Me.Label_PVErtrag.BackColor = System.Drawing.Color.Transparent
        Me.Label_PVErtrag.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PVErtrag.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_PVErtrag.Location = New System.Drawing.Point(25, 768)
        Me.Label_PVErtrag.Name = "Label_PVErtrag"
        Me.Label_PVErtrag.Size = New System.Drawing.Size(108, 28)
        Me.Label_PVErtrag.TabIndex = 572
        Me.Label_PVErtrag.Text = "PV Power"
        Me.Label_PVErtrag.Visible = False
        '
        'Panel_PVErtrag
        '
        Me.Panel_PVErtrag.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_PVErtrag.Location = New System.Drawing.Point(0, 770)
        Me.Panel_PVErtrag.Name = "Panel_PVErtrag"
        Me.Panel_PVErtrag.Size = New System.Drawing.Size(20, 20)
        Me.Panel_PVErtrag.TabIndex = 575
        Me.Panel_PVErtrag.Visible = False
        '
        'Panel_Top
        '
        Me.Panel_Top.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_Top.Controls.Add(Me.Label_PlantTitel)
        Me.Panel_Top.Location = New System.Drawing.Point(-11, -6)
        Me.Panel_Top.Name = "Panel_Top"
        Me.Panel_Top.Size = New System.Drawing.Size(1926, 147)
        Me.Panel_Top.TabIndex = 656
        '
        'Label_PlantTitel
        '
        Me.Label_PlantTitel.AutoSize = True
        Me.Label_PlantTitel.BackColor = System.Drawing.Color.Transparent
        Me.Label_PlantTitel.Font = New System.Drawing.Font("Microsoft YaHei UI", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PlantTitel.ForeColor = System.Drawing.Color.Black
        Me.Label_PlantTitel.Location = New System.Drawing.Point(54, 25)
        Me.Label_PlantTitel.Name = "Label_PlantTitel"
        Me.Label_PlantTitel.Size = New System.Drawing.Size(561, 86)
        Me.Label_PlantTitel.TabIndex = 519
        Me.Label_PlantTitel.Text = "Plant name here"
        '
        'Panel_Hausverbrauch
        '
        Me.Panel_Hausverbrauch.BackColor = System.Drawing.Color.Orange
        Me.Panel_Hausverbrauch.Location = New System.Drawing.Point(0, 743)
        Me.Panel_Hausverbrauch.Name = "Panel_Hausverbrauch"
        Me.Panel_Hausverbrauch.Size = New System.Drawing.Size(20, 20)
        Me.Panel_Hausverbrauch.TabIndex = 574
        Me.Panel_Hausverbrauch.Visible = False
        '
        'Panel_Grafik
        '
        Me.Panel_Grafik.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_Grafik.Controls.Add(Me.Panel_PVErtrag)
        Me.Panel_Grafik.Controls.Add(Me.Panel_Hausverbrauch)
        Me.Panel_Grafik.Controls.Add(Me.Label_Hausverbrauch)
        Me.Panel_Grafik.Controls.Add(Me.Label_PVErtrag)
        Me.Panel_Grafik.Font = New System.Drawing.Font("Microsoft YaHei UI", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Grafik.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_Grafik.Location = New System.Drawing.Point(108, 204)
        Me.Panel_Grafik.Name = "Panel_Grafik"
        Me.Panel_Grafik.Size = New System.Drawing.Size(800, 800)
        Me.Panel_Grafik.TabIndex = 657
        '
        'Panel_V35
        '
        Me.Panel_V35.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel_V35.Controls.Add(Me.Label6)
        Me.Panel_V35.Location = New System.Drawing.Point(20, 327)
        Me.Panel_V35.Name = "Panel_V35"
        Me.Panel_V35.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V35.TabIndex = 580
        Me.Panel_V35.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(3, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 355
        Me.Label1.Text = "1,0 kW"
        '
        'Panel_V1
        '
        Me.Panel_V1.BackColor = System.Drawing.Color.Orange
        Me.Panel_V1.Controls.Add(Me.Label1)
        Me.Panel_V1.Location = New System.Drawing.Point(20, 662)
        Me.Panel_V1.Name = "Panel_V1"
        Me.Panel_V1.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V1.TabIndex = 581
        Me.Panel_V1.Visible = False
        '
        'Label_kw
        '
        Me.Label_kw.AutoSize = True
        Me.Label_kw.BackColor = System.Drawing.Color.Transparent
        Me.Label_kw.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_kw.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_kw.Location = New System.Drawing.Point(3, 39)
        Me.Label_kw.Name = "Label_kw"
        Me.Label_kw.Size = New System.Drawing.Size(43, 16)
        Me.Label_kw.TabIndex = 354
        Me.Label_kw.Text = "0,5 kW"
        '
        'Panel_V05
        '
        Me.Panel_V05.BackColor = System.Drawing.Color.Orange
        Me.Panel_V05.Controls.Add(Me.Label_kw)
        Me.Panel_V05.Location = New System.Drawing.Point(20, 729)
        Me.Panel_V05.Name = "Panel_V05"
        Me.Panel_V05.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V05.TabIndex = 582
        Me.Panel_V05.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(3, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 355
        Me.Label7.Text = "4,0 kW"
        '
        'Panel_V4
        '
        Me.Panel_V4.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel_V4.Controls.Add(Me.Label7)
        Me.Panel_V4.Location = New System.Drawing.Point(20, 260)
        Me.Panel_V4.Name = "Panel_V4"
        Me.Panel_V4.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V4.TabIndex = 583
        Me.Panel_V4.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 16)
        Me.Label8.TabIndex = 355
        Me.Label8.Text = "4,5 kW"
        '
        'Panel_V45
        '
        Me.Panel_V45.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel_V45.Controls.Add(Me.Label8)
        Me.Panel_V45.Location = New System.Drawing.Point(20, 193)
        Me.Panel_V45.Name = "Panel_V45"
        Me.Panel_V45.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V45.TabIndex = 584
        Me.Panel_V45.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(3, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 16)
        Me.Label9.TabIndex = 355
        Me.Label9.Text = "5,0 kW"
        '
        'Panel_V5
        '
        Me.Panel_V5.BackColor = System.Drawing.Color.Red
        Me.Panel_V5.Controls.Add(Me.Label9)
        Me.Panel_V5.Location = New System.Drawing.Point(20, 126)
        Me.Panel_V5.Name = "Panel_V5"
        Me.Panel_V5.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V5.TabIndex = 585
        Me.Panel_V5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 16)
        Me.Label10.TabIndex = 355
        Me.Label10.Text = "5,5 kW"
        '
        'Panel_V55
        '
        Me.Panel_V55.BackColor = System.Drawing.Color.Red
        Me.Panel_V55.Controls.Add(Me.Label10)
        Me.Panel_V55.Location = New System.Drawing.Point(20, 59)
        Me.Panel_V55.Name = "Panel_V55"
        Me.Panel_V55.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V55.TabIndex = 586
        Me.Panel_V55.Visible = False
        '
        'Panel_HB
        '
        Me.Panel_HB.Controls.Add(Me.Panel_V55)
        Me.Panel_HB.Controls.Add(Me.Panel_V5)
        Me.Panel_HB.Controls.Add(Me.Panel_V45)
        Me.Panel_HB.Controls.Add(Me.Panel_V4)
        Me.Panel_HB.Controls.Add(Me.Panel_V05)
        Me.Panel_HB.Controls.Add(Me.Panel_V1)
        Me.Panel_HB.Controls.Add(Me.Panel_V35)
        Me.Panel_HB.Controls.Add(Me.Panel_V3)
        Me.Panel_HB.Controls.Add(Me.Panel_V25)
        Me.Panel_HB.Controls.Add(Me.Panel_V15)
        Me.Panel_HB.Controls.Add(Me.Panel_V2)
        Me.Panel_HB.Location = New System.Drawing.Point(914, 204)
        Me.Panel_HB.Name = "Panel_HB"
        Me.Panel_HB.Size = New System.Drawing.Size(82, 800)
        Me.Panel_HB.TabIndex = 660
        Me.Panel_HB.Visible = False
        '
        'Panel_V3
        '
        Me.Panel_V3.BackColor = System.Drawing.Color.OrangeRed
        Me.Panel_V3.Controls.Add(Me.Label5)
        Me.Panel_V3.Location = New System.Drawing.Point(20, 394)
        Me.Panel_V3.Name = "Panel_V3"
        Me.Panel_V3.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V3.TabIndex = 579
        Me.Panel_V3.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(3, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 16)
        Me.Label5.TabIndex = 355
        Me.Label5.Text = "3,0 kW"
        '
        'Panel_V25
        '
        Me.Panel_V25.BackColor = System.Drawing.Color.Orange
        Me.Panel_V25.Controls.Add(Me.Label4)
        Me.Panel_V25.Location = New System.Drawing.Point(20, 461)
        Me.Panel_V25.Name = "Panel_V25"
        Me.Panel_V25.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V25.TabIndex = 578
        Me.Panel_V25.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 355
        Me.Label4.Text = "2,5 kW"
        '
        'Panel_V15
        '
        Me.Panel_V15.BackColor = System.Drawing.Color.Orange
        Me.Panel_V15.Controls.Add(Me.Label2)
        Me.Panel_V15.Location = New System.Drawing.Point(20, 595)
        Me.Panel_V15.Name = "Panel_V15"
        Me.Panel_V15.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V15.TabIndex = 576
        Me.Panel_V15.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 16)
        Me.Label2.TabIndex = 355
        Me.Label2.Text = "1,5 kW"
        '
        'Panel_V2
        '
        Me.Panel_V2.BackColor = System.Drawing.Color.Orange
        Me.Panel_V2.Controls.Add(Me.Label3)
        Me.Panel_V2.Location = New System.Drawing.Point(20, 528)
        Me.Panel_V2.Name = "Panel_V2"
        Me.Panel_V2.Size = New System.Drawing.Size(45, 61)
        Me.Panel_V2.TabIndex = 577
        Me.Panel_V2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(3, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 16)
        Me.Label3.TabIndex = 355
        Me.Label3.Text = "2,0 kW"
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(1564, 1009)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'FRM_Kiosk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1904, 1041)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Label_Status)
        Me.Controls.Add(Me.Panel_Daten)
        Me.Controls.Add(Me.Panel_Top)
        Me.Controls.Add(Me.Panel_Grafik)
        Me.Controls.Add(Me.Panel_HB)
        Me.ForeColor = System.Drawing.Color.Silver
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Kiosk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel_Daten.ResumeLayout(False)
        Me.Panel_Daten.PerformLayout()
        Me.Panel_BatteriePaint1.ResumeLayout(False)
        Me.Panel_NW_Battery_Outside.ResumeLayout(False)
        Me.Panel_Top.ResumeLayout(False)
        Me.Panel_Top.PerformLayout()
        Me.Panel_Grafik.ResumeLayout(False)
        Me.Panel_Grafik.PerformLayout()
        Me.Panel_V35.ResumeLayout(False)
        Me.Panel_V35.PerformLayout()
        Me.Panel_V1.ResumeLayout(False)
        Me.Panel_V1.PerformLayout()
        Me.Panel_V05.ResumeLayout(False)
        Me.Panel_V05.PerformLayout()
        Me.Panel_V4.ResumeLayout(False)
        Me.Panel_V4.PerformLayout()
        Me.Panel_V45.ResumeLayout(False)
        Me.Panel_V45.PerformLayout()
        Me.Panel_V5.ResumeLayout(False)
        Me.Panel_V5.PerformLayout()
        Me.Panel_V55.ResumeLayout(False)
        Me.Panel_V55.PerformLayout()
        Me.Panel_HB.ResumeLayout(False)
        Me.Panel_V3.ResumeLayout(False)
        Me.Panel_V3.PerformLayout()
        Me.Panel_V25.ResumeLayout(False)
        Me.Panel_V25.PerformLayout()
        Me.Panel_V15.ResumeLayout(False)
        Me.Panel_V15.PerformLayout()
        Me.Panel_V2.ResumeLayout(False)
        Me.Panel_V2.PerformLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdsfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsdfToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YellowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowBatterySymbolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHouseLoadAsCircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowHouseLoadAsBarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label_Status As System.Windows.Forms.Label
    Friend WithEvents Panel_NW_Battery_Insisde As System.Windows.Forms.Panel
    Friend WithEvents Panel_NW_Battery_Outside As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel_Daten As System.Windows.Forms.Panel
    Friend WithEvents Panel_BatteriePaint1 As System.Windows.Forms.Panel
    Friend WithEvents Label_BatteriestandWert As System.Windows.Forms.Label
    Friend WithEvents Label_Batteriestand As System.Windows.Forms.Label
    Friend WithEvents Label_GespartesCO2Wert As System.Windows.Forms.Label
    Friend WithEvents Label_GespartesCO2 As System.Windows.Forms.Label
    Friend WithEvents Label_GesamtertragWert As System.Windows.Forms.Label
    Friend WithEvents Label_Gesamtertrag As System.Windows.Forms.Label
    Friend WithEvents Label_ErtragMonatWert As System.Windows.Forms.Label
    Friend WithEvents Label_ErtragMonat As System.Windows.Forms.Label
    Friend WithEvents Label_ErtragHeuteWert As System.Windows.Forms.Label
    Friend WithEvents Label_Ertragheute As System.Windows.Forms.Label
    Friend WithEvents Label_Hausverbrauch As System.Windows.Forms.Label
    Friend WithEvents Label_PVErtrag As System.Windows.Forms.Label
    Friend WithEvents Panel_PVErtrag As System.Windows.Forms.Panel
    Friend WithEvents Panel_Top As System.Windows.Forms.Panel
    Friend WithEvents Label_PlantTitel As System.Windows.Forms.Label
    Friend WithEvents Panel_Hausverbrauch As System.Windows.Forms.Panel
    Friend WithEvents Panel_Grafik As System.Windows.Forms.Panel
    Friend WithEvents Panel_V35 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel_V1 As System.Windows.Forms.Panel
    Friend WithEvents Label_kw As System.Windows.Forms.Label
    Friend WithEvents Panel_V05 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel_V4 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel_V45 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel_V5 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel_V55 As System.Windows.Forms.Panel
    Friend WithEvents Panel_HB As System.Windows.Forms.Panel
    Friend WithEvents Panel_V3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel_V25 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_V15 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel_V2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SetMaxDCPowerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As System.Windows.Forms.PictureBox
End Class
