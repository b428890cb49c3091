<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Comport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Comport))
        Me.ListBox_Comports = New System.Windows.Forms.ComboBox()
        Me.Label_language = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_ZeichenFuerComm = New System.Windows.Forms.Label()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_Transfer = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox_Comports
        '
        Me.ListBox_Comports.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.ListBox_Comports.FormattingEnabled = True
        Me.ListBox_Comports.Location = New System.Drawing.Point(253, 64)
        Me.ListBox_Comports.Name = "ListBox_Comports"
        Me.ListBox_Comports.Size = New System.Drawing.Size(102, 27)
        Me.ListBox_Comports.TabIndex = 792
        Me.ListBox_Comports.Tag = ""
        '
        'Label_language
        '
        Me.Label_language.AutoSize = True
        Me.Label_language.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_language.ForeColor = System.Drawing.Color.Silver
        Me.Label_language.Location = New System.Drawing.Point(13, 67)
        Me.Label_language.Name = "Label_language"
        Me.Label_language.Size = New System.Drawing.Size(140, 19)
        Me.Label_language.TabIndex = 791
        Me.Label_language.Text = "1. Choose COM port:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label1.Location = New System.Drawing.Point(11, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 28)
        Me.Label1.TabIndex = 793
        Me.Label1.Text = "GARBENIX.mini - transfer config.txt"
        '
        'Label_ZeichenFuerComm
        '
        Me.Label_ZeichenFuerComm.AutoSize = True
        Me.Label_ZeichenFuerComm.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ZeichenFuerComm.ForeColor = System.Drawing.Color.Silver
        Me.Label_ZeichenFuerComm.Location = New System.Drawing.Point(174, 292)
        Me.Label_ZeichenFuerComm.Name = "Label_ZeichenFuerComm"
        Me.Label_ZeichenFuerComm.Size = New System.Drawing.Size(212, 19)
        Me.Label_ZeichenFuerComm.TabIndex = 810
        Me.Label_ZeichenFuerComm.Text = "Bytes to transfer to GARBENIX.mini: 0"
        Me.Label_ZeichenFuerComm.Visible = False
        '
        'Panel_Progress
        '
        Me.Panel_Progress.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Panel_Progress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Progress.ForeColor = System.Drawing.Color.White
        Me.Panel_Progress.Location = New System.Drawing.Point(17, 276)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(518, 10)
        Me.Panel_Progress.TabIndex = 809
        Me.Panel_Progress.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(13, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 38)
        Me.Label2.TabIndex = 813
        Me.Label2.Text = "2. Remove the SD-card from your GARBENIX.mini with firmware" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1.19 or " &
    "above and shortly press the reset-button"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(12, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(502, 38)
        Me.Label3.TabIndex = 814
        Me.Label3.Text = "3. As soon as ""NO CARD"" and ""WAITING"" appear on the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "GARBENIX.mini display, click on the ""transfer " &
    "config file to GARBENIX.mini"" button below."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(13, 328)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(516, 57)
        Me.Label4.TabIndex = 815
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = My.Resources.Resources.comport
        Me.PictureBox2.Location = New System.Drawing.Point(565, 166)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(385, 219)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 816
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = My.Resources.Resources.GARBENIX_Mini
        Me.PictureBox1.Location = New System.Drawing.Point(394, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(140, 116)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 812
        Me.PictureBox1.TabStop = False
        '
        'Button_Transfer
        '
        Me.Button_Transfer.BackColor = System.Drawing.Color.White
        Me.Button_Transfer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Transfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Transfer.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Transfer.ForeColor = System.Drawing.Color.Black
        Me.Button_Transfer.Image = My.Resources.Resources.sendenempfangen
        Me.Button_Transfer.Location = New System.Drawing.Point(17, 237)
        Me.Button_Transfer.Name = "Button_Transfer"
        Me.Button_Transfer.Size = New System.Drawing.Size(518, 30)
        Me.Button_Transfer.TabIndex = 811
        Me.Button_Transfer.Text = " transfer config file to GARBENIX.mini"
        Me.Button_Transfer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Transfer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Transfer.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(561, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(374, 19)
        Me.Label5.TabIndex = 817
        Me.Label5.Text = "How to find the  COM port number of your GARBENIX.mini:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(561, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(389, 118)
        Me.Label6.TabIndex = 818
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(14, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(546, 16)
        Me.Label7.TabIndex = 819
        Me.Label7.Text = "If the GARBENIX.mini reboot DURING the transfer, please wait 1 minute, reset your BOP" &
    "V.mini and try again."
        '
        'FRM_Comport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(963, 398)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button_Transfer)
        Me.Controls.Add(Me.Label_ZeichenFuerComm)
        Me.Controls.Add(Me.Panel_Progress)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBox_Comports)
        Me.Controls.Add(Me.Label_language)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRM_Comport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GARBENIX.mini - choose COM-port"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ListBox_Comports As ComboBox
    Friend WithEvents Label_language As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_ZeichenFuerComm As Label
    Friend WithEvents Panel_Progress As Panel
    Friend WithEvents Button_Transfer As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
End Class
