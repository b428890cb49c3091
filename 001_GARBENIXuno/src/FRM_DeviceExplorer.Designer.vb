<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_DeviceExplorer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_DeviceExplorer))
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.CheckBox_deepSearch = New System.Windows.Forms.CheckBox()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.Button_StarteSuche = New System.Windows.Forms.Button()
        Me.PanelProgressInner = New System.Windows.Forms.Panel()
        Me.PanelProgressOuter = New System.Windows.Forms.Panel()
        Me.Label_Count = New System.Windows.Forms.Label()
        Me.ListView_Devices = New System.Windows.Forms.ListView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel_point = New System.Windows.Forms.Panel()
        Me.Panel_punkt = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgressOuter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.CheckBox_deepSearch)
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(3, 5)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(823, 97)
        Me.Panel_Back.TabIndex = 168
        '
        'CheckBox_deepSearch
        '
        Me.CheckBox_deepSearch.AutoSize = True
        Me.CheckBox_deepSearch.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!)
        Me.CheckBox_deepSearch.ForeColor = System.Drawing.Color.White
        Me.CheckBox_deepSearch.Location = New System.Drawing.Point(521, 29)
        Me.CheckBox_deepSearch.Name = "CheckBox_deepSearch"
        Me.CheckBox_deepSearch.Size = New System.Drawing.Size(273, 35)
        Me.CheckBox_deepSearch.TabIndex = 714
        Me.CheckBox_deepSearch.Text = "more detailed search"
        Me.CheckBox_deepSearch.UseVisualStyleBackColor = True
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
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(77, 24)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(246, 39)
        Me.Label_Titel.TabIndex = 142
        Me.Label_Titel.Text = "Device Explorer"
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = Global.GARBENIX.uno.My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(36, 664)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 703
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'Button_StarteSuche
        '
        Me.Button_StarteSuche.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button_StarteSuche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_StarteSuche.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold)
        Me.Button_StarteSuche.ForeColor = System.Drawing.Color.White
        Me.Button_StarteSuche.Location = New System.Drawing.Point(832, 12)
        Me.Button_StarteSuche.Name = "Button_StarteSuche"
        Me.Button_StarteSuche.Size = New System.Drawing.Size(436, 100)
        Me.Button_StarteSuche.TabIndex = 710
        Me.Button_StarteSuche.Text = "Search all devices"
        Me.Button_StarteSuche.UseVisualStyleBackColor = False
        '
        'PanelProgressInner
        '
        Me.PanelProgressInner.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.PanelProgressInner.Location = New System.Drawing.Point(1, 1)
        Me.PanelProgressInner.Name = "PanelProgressInner"
        Me.PanelProgressInner.Size = New System.Drawing.Size(27, 20)
        Me.PanelProgressInner.TabIndex = 711
        '
        'PanelProgressOuter
        '
        Me.PanelProgressOuter.BackColor = System.Drawing.Color.Black
        Me.PanelProgressOuter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProgressOuter.Controls.Add(Me.PanelProgressInner)
        Me.PanelProgressOuter.Location = New System.Drawing.Point(244, 118)
        Me.PanelProgressOuter.Name = "PanelProgressOuter"
        Me.PanelProgressOuter.Size = New System.Drawing.Size(1024, 24)
        Me.PanelProgressOuter.TabIndex = 712
        '
        'Label_Count
        '
        Me.Label_Count.AutoSize = True
        Me.Label_Count.BackColor = System.Drawing.Color.Transparent
        Me.Label_Count.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Count.ForeColor = System.Drawing.Color.White
        Me.Label_Count.Location = New System.Drawing.Point(18, 114)
        Me.Label_Count.Name = "Label_Count"
        Me.Label_Count.Size = New System.Drawing.Size(197, 31)
        Me.Label_Count.TabIndex = 713
        Me.Label_Count.Text = "searching 0/254"
        '
        'ListView_Devices
        '
        Me.ListView_Devices.BackColor = System.Drawing.Color.Black
        Me.ListView_Devices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView_Devices.Font = New System.Drawing.Font("Microsoft YaHei UI", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Devices.ForeColor = System.Drawing.Color.White
        Me.ListView_Devices.FullRowSelect = True
        Me.ListView_Devices.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Devices.HideSelection = False
        Me.ListView_Devices.LabelEdit = True
        Me.ListView_Devices.Location = New System.Drawing.Point(26, 159)
        Me.ListView_Devices.Name = "ListView_Devices"
        Me.ListView_Devices.ShowItemToolTips = True
        Me.ListView_Devices.Size = New System.Drawing.Size(1242, 424)
        Me.ListView_Devices.TabIndex = 714
        Me.ListView_Devices.TabStop = False
        Me.ListView_Devices.UseCompatibleStateImageBehavior = False
        Me.ListView_Devices.View = System.Windows.Forms.View.Details
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(368, 589)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(900, 113)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 715
        Me.PictureBox1.TabStop = False
        '
        'Panel_point
        '
        Me.Panel_point.BackColor = System.Drawing.Color.Lime
        Me.Panel_point.Location = New System.Drawing.Point(701, 645)
        Me.Panel_point.Name = "Panel_point"
        Me.Panel_point.Size = New System.Drawing.Size(22, 4)
        Me.Panel_point.TabIndex = 716
        '
        'Panel_punkt
        '
        Me.Panel_punkt.BackColor = System.Drawing.Color.Lime
        Me.Panel_punkt.Location = New System.Drawing.Point(1088, 609)
        Me.Panel_punkt.Name = "Panel_punkt"
        Me.Panel_punkt.Size = New System.Drawing.Size(6, 6)
        Me.Panel_punkt.TabIndex = 717
        '
        'FRM_DeviceExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.Panel_punkt)
        Me.Controls.Add(Me.Panel_point)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ListView_Devices)
        Me.Controls.Add(Me.PanelProgressOuter)
        Me.Controls.Add(Me.Button_StarteSuche)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Panel_Back)
        Me.Controls.Add(Me.Label_Count)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_DeviceExplorer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_DeviceExplorer"
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgressOuter.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel_Back As Panel
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents Label_Titel As Label
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents Button_StarteSuche As Button
    Friend WithEvents PanelProgressInner As Panel
    Friend WithEvents PanelProgressOuter As Panel
    Friend WithEvents Label_Count As Label
    Friend WithEvents CheckBox_deepSearch As CheckBox
    Friend WithEvents ListView_Devices As ListView
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel_point As Panel
    Friend WithEvents Panel_punkt As Panel
End Class
