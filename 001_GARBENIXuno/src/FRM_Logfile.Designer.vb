<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_Logfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Logfile))
        Me.Panel_Back = New System.Windows.Forms.Panel()
        Me.PictureBox_Back = New System.Windows.Forms.PictureBox()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Panel_Div = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip_Screenshots = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendScreenshotToXxxyourmailcomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        Me.ButtonSaveLog = New System.Windows.Forms.Button()
        Me.Panel_Back.SuspendLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Screenshots.SuspendLayout()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Back
        '
        Me.Panel_Back.Controls.Add(Me.PictureBox_Back)
        Me.Panel_Back.Controls.Add(Me.Label_Titel)
        Me.Panel_Back.Location = New System.Drawing.Point(5, 5)
        Me.Panel_Back.Name = "Panel_Back"
        Me.Panel_Back.Size = New System.Drawing.Size(476, 78)
        Me.Panel_Back.TabIndex = 140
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
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.White
        Me.Label_Titel.Location = New System.Drawing.Point(75, 24)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(118, 39)
        Me.Label_Titel.TabIndex = 60
        Me.Label_Titel.Text = "Logfile"
        '
        'Panel_Div
        '
        Me.Panel_Div.BackColor = System.Drawing.Color.Silver
        Me.Panel_Div.Location = New System.Drawing.Point(277, 89)
        Me.Panel_Div.Name = "Panel_Div"
        Me.Panel_Div.Size = New System.Drawing.Size(1, 598)
        Me.Panel_Div.TabIndex = 700
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Black
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.White
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 28
        Me.ListBox1.Location = New System.Drawing.Point(26, 89)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(246, 588)
        Me.ListBox1.TabIndex = 698
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.Black
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.White
        Me.RichTextBox1.Location = New System.Drawing.Point(284, 89)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(970, 597)
        Me.RichTextBox1.TabIndex = 699
        Me.RichTextBox1.Text = ""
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
        'ButtonSaveLog
        '
        Me.ButtonSaveLog.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ButtonSaveLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSaveLog.Font = New System.Drawing.Font("Microsoft YaHei UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaveLog.ForeColor = System.Drawing.Color.White
        Me.ButtonSaveLog.Location = New System.Drawing.Point(925, 567)
        Me.ButtonSaveLog.Name = "ButtonSaveLog"
        Me.ButtonSaveLog.Size = New System.Drawing.Size(300, 110)
        Me.ButtonSaveLog.TabIndex = 703
        Me.ButtonSaveLog.Text = "Save Logfile"
        Me.ButtonSaveLog.UseVisualStyleBackColor = False
        '
        'FRM_Logfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.ContextMenuStrip = Me.ContextMenuStrip_Screenshots
        Me.Controls.Add(Me.ButtonSaveLog)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Panel_Div)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel_Back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Logfile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FRM_Logfile"
        Me.Panel_Back.ResumeLayout(False)
        Me.Panel_Back.PerformLayout()
        CType(Me.PictureBox_Back, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Screenshots.ResumeLayout(False)
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Back As Panel
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents Label_Titel As Label
    Friend WithEvents Panel_Div As Panel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents ButtonSaveLog As Button
End Class
