<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Update))
        Me.Label_Dateigroesse = New System.Windows.Forms.Label()
        Me.Panel_Progressbar = New System.Windows.Forms.Panel()
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Label_Text = New System.Windows.Forms.Label()
        Me.PictureBox_UnoLogo = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Dateigroesse
        '
        Me.Label_Dateigroesse.AutoSize = True
        Me.Label_Dateigroesse.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label_Dateigroesse.ForeColor = System.Drawing.Color.Silver
        Me.Label_Dateigroesse.Location = New System.Drawing.Point(34, 75)
        Me.Label_Dateigroesse.Name = "Label_Dateigroesse"
        Me.Label_Dateigroesse.Size = New System.Drawing.Size(71, 19)
        Me.Label_Dateigroesse.TabIndex = 315
        Me.Label_Dateigroesse.Text = "12.556 kb"
        '
        'Panel_Progressbar
        '
        Me.Panel_Progressbar.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Progressbar.ForeColor = System.Drawing.Color.Silver
        Me.Panel_Progressbar.Location = New System.Drawing.Point(563, 27)
        Me.Panel_Progressbar.Name = "Panel_Progressbar"
        Me.Panel_Progressbar.Size = New System.Drawing.Size(180, 180)
        Me.Panel_Progressbar.TabIndex = 314
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.BackColor = System.Drawing.Color.Transparent
        Me.Label_Titel.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel.ForeColor = System.Drawing.Color.Orange
        Me.Label_Titel.Location = New System.Drawing.Point(33, 31)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(474, 28)
        Me.Label_Titel.TabIndex = 313
        Me.Label_Titel.Text = "Downloading GARBENIX.uno application update"
        '
        'Label_Text
        '
        Me.Label_Text.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label_Text.ForeColor = System.Drawing.Color.Silver
        Me.Label_Text.Location = New System.Drawing.Point(34, 106)
        Me.Label_Text.Name = "Label_Text"
        Me.Label_Text.Size = New System.Drawing.Size(528, 80)
        Me.Label_Text.TabIndex = 312
        Me.Label_Text.Text = "Please wait until the update data has been downloaded." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The installation then st" &
    "arts automatically." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If Windows security messages appear, please confirm them positively."
        '
        'PictureBox_UnoLogo
        '
        Me.PictureBox_UnoLogo.Image = Global.GARBENIX.uno.My.Resources.Resources.logo
        Me.PictureBox_UnoLogo.Location = New System.Drawing.Point(38, 175)
        Me.PictureBox_UnoLogo.Name = "PictureBox_UnoLogo"
        Me.PictureBox_UnoLogo.Size = New System.Drawing.Size(180, 38)
        Me.PictureBox_UnoLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_UnoLogo.TabIndex = 702
        Me.PictureBox_UnoLogo.TabStop = False
        '
        'FRM_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(768, 226)
        Me.Controls.Add(Me.PictureBox_UnoLogo)
        Me.Controls.Add(Me.Label_Dateigroesse)
        Me.Controls.Add(Me.Panel_Progressbar)
        Me.Controls.Add(Me.Label_Titel)
        Me.Controls.Add(Me.Label_Text)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FRM_Update"
        CType(Me.PictureBox_UnoLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Dateigroesse As Label
    Friend WithEvents Panel_Progressbar As Panel
    Friend WithEvents Label_Titel As Label
    Friend WithEvents Label_Text As Label
    Friend WithEvents PictureBox_UnoLogo As PictureBox
End Class
