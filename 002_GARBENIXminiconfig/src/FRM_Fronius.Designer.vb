<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRM_Fronius
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt die Dispose-Methode, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_Fronius))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_SocWert1 = New System.Windows.Forms.Label()
        Me.Label_Day1 = New System.Windows.Forms.Label()
        Me.Label_Total1 = New System.Windows.Forms.Label()
        Me.Label_PV1 = New System.Windows.Forms.Label()
        Me.Label_Load1 = New System.Windows.Forms.Label()
        Me.Button_Save1 = New System.Windows.Forms.Button()
        Me.TrackBar_EDAY1 = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TrackBar_ETOTAL1 = New System.Windows.Forms.TrackBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TrackBar_PPV1 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TrackBar_PLOAD1 = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label_Grid1 = New System.Windows.Forms.Label()
        Me.TrackBar_PGRID1 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar_SOC1 = New System.Windows.Forms.TrackBar()
        Me.Label_PlantCredentials = New System.Windows.Forms.Label()
        Me.Label_SOC1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_SocWert2 = New System.Windows.Forms.Label()
        Me.Label_Day2 = New System.Windows.Forms.Label()
        Me.Label_Total2 = New System.Windows.Forms.Label()
        Me.Label_PV2 = New System.Windows.Forms.Label()
        Me.Label_Load2 = New System.Windows.Forms.Label()
        Me.Button_Save2 = New System.Windows.Forms.Button()
        Me.TrackBar_EDAY2 = New System.Windows.Forms.TrackBar()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TrackBar_ETOTAL2 = New System.Windows.Forms.TrackBar()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TrackBar_PPV2 = New System.Windows.Forms.TrackBar()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TrackBar_PLOAD2 = New System.Windows.Forms.TrackBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_Grid2 = New System.Windows.Forms.Label()
        Me.TrackBar_PGRID2 = New System.Windows.Forms.TrackBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TrackBar_SOC2 = New System.Windows.Forms.TrackBar()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label_SocWert3 = New System.Windows.Forms.Label()
        Me.Label_Day3 = New System.Windows.Forms.Label()
        Me.Label_Total3 = New System.Windows.Forms.Label()
        Me.Label_PV3 = New System.Windows.Forms.Label()
        Me.Label_Load3 = New System.Windows.Forms.Label()
        Me.Button_Save3 = New System.Windows.Forms.Button()
        Me.TrackBar_EDAY3 = New System.Windows.Forms.TrackBar()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TrackBar_ETOTAL3 = New System.Windows.Forms.TrackBar()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TrackBar_PPV3 = New System.Windows.Forms.TrackBar()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TrackBar_PLOAD3 = New System.Windows.Forms.TrackBar()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label_Grid3 = New System.Windows.Forms.Label()
        Me.TrackBar_PGRID3 = New System.Windows.Forms.TrackBar()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TrackBar_SOC3 = New System.Windows.Forms.TrackBar()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar_EDAY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_ETOTAL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PPV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PLOAD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PGRID1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_SOC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.TrackBar_EDAY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_ETOTAL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PPV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PLOAD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PGRID2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_SOC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.TrackBar_EDAY3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_ETOTAL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PPV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PLOAD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_PGRID3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_SOC3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = My.Resources.Resources.Fronius_Logo
        Me.PictureBox2.Location = New System.Drawing.Point(323, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(305, 110)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 777
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label_SocWert1)
        Me.Panel1.Controls.Add(Me.Label_Day1)
        Me.Panel1.Controls.Add(Me.Label_Total1)
        Me.Panel1.Controls.Add(Me.Label_PV1)
        Me.Panel1.Controls.Add(Me.Label_Load1)
        Me.Panel1.Controls.Add(Me.Button_Save1)
        Me.Panel1.Controls.Add(Me.TrackBar_EDAY1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TrackBar_ETOTAL1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TrackBar_PPV1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TrackBar_PLOAD1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label_Grid1)
        Me.Panel1.Controls.Add(Me.TrackBar_PGRID1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TrackBar_SOC1)
        Me.Panel1.Controls.Add(Me.Label_PlantCredentials)
        Me.Panel1.Controls.Add(Me.Label_SOC1)
        Me.Panel1.Location = New System.Drawing.Point(12, 117)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 434)
        Me.Panel1.TabIndex = 794
        '
        'Label_SocWert1
        '
        Me.Label_SocWert1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SocWert1.ForeColor = System.Drawing.Color.Silver
        Me.Label_SocWert1.Location = New System.Drawing.Point(119, 97)
        Me.Label_SocWert1.Name = "Label_SocWert1"
        Me.Label_SocWert1.Size = New System.Drawing.Size(149, 19)
        Me.Label_SocWert1.TabIndex = 817
        Me.Label_SocWert1.Text = "100 %"
        Me.Label_SocWert1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Day1
        '
        Me.Label_Day1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Day1.ForeColor = System.Drawing.Color.Silver
        Me.Label_Day1.Location = New System.Drawing.Point(119, 350)
        Me.Label_Day1.Name = "Label_Day1"
        Me.Label_Day1.Size = New System.Drawing.Size(149, 19)
        Me.Label_Day1.TabIndex = 816
        Me.Label_Day1.Text = "- 15635 kW"
        Me.Label_Day1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Total1
        '
        Me.Label_Total1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total1.ForeColor = System.Drawing.Color.Silver
        Me.Label_Total1.Location = New System.Drawing.Point(119, 299)
        Me.Label_Total1.Name = "Label_Total1"
        Me.Label_Total1.Size = New System.Drawing.Size(149, 19)
        Me.Label_Total1.TabIndex = 815
        Me.Label_Total1.Text = "- 15635 kW"
        Me.Label_Total1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_PV1
        '
        Me.Label_PV1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PV1.ForeColor = System.Drawing.Color.Silver
        Me.Label_PV1.Location = New System.Drawing.Point(119, 248)
        Me.Label_PV1.Name = "Label_PV1"
        Me.Label_PV1.Size = New System.Drawing.Size(149, 19)
        Me.Label_PV1.TabIndex = 814
        Me.Label_PV1.Text = "- 15635 kW"
        Me.Label_PV1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Load1
        '
        Me.Label_Load1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Load1.ForeColor = System.Drawing.Color.Silver
        Me.Label_Load1.Location = New System.Drawing.Point(119, 197)
        Me.Label_Load1.Name = "Label_Load1"
        Me.Label_Load1.Size = New System.Drawing.Size(149, 19)
        Me.Label_Load1.TabIndex = 813
        Me.Label_Load1.Text = "- 15635 kW"
        Me.Label_Load1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_Save1
        '
        Me.Button_Save1.BackColor = System.Drawing.Color.White
        Me.Button_Save1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Save1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Save1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save1.ForeColor = System.Drawing.Color.Black
        Me.Button_Save1.Image = My.Resources.Resources.floppyicon16
        Me.Button_Save1.Location = New System.Drawing.Point(8, 383)
        Me.Button_Save1.Name = "Button_Save1"
        Me.Button_Save1.Size = New System.Drawing.Size(273, 30)
        Me.Button_Save1.TabIndex = 812
        Me.Button_Save1.Text = " GEN24 speichern"
        Me.Button_Save1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Save1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Save1.UseVisualStyleBackColor = False
        '
        'TrackBar_EDAY1
        '
        Me.TrackBar_EDAY1.LargeChange = 50
        Me.TrackBar_EDAY1.Location = New System.Drawing.Point(111, 325)
        Me.TrackBar_EDAY1.Maximum = 100000
        Me.TrackBar_EDAY1.Name = "TrackBar_EDAY1"
        Me.TrackBar_EDAY1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_EDAY1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_EDAY1.TabIndex = 810
        Me.TrackBar_EDAY1.TickFrequency = 50
        Me.TrackBar_EDAY1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_EDAY1.Value = 100
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(4, 325)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 19)
        Me.Label10.TabIndex = 809
        Me.Label10.Text = "E_Day:"
        '
        'TrackBar_ETOTAL1
        '
        Me.TrackBar_ETOTAL1.LargeChange = 10000
        Me.TrackBar_ETOTAL1.Location = New System.Drawing.Point(111, 274)
        Me.TrackBar_ETOTAL1.Maximum = 2000000
        Me.TrackBar_ETOTAL1.Name = "TrackBar_ETOTAL1"
        Me.TrackBar_ETOTAL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_ETOTAL1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_ETOTAL1.TabIndex = 807
        Me.TrackBar_ETOTAL1.TickFrequency = 50
        Me.TrackBar_ETOTAL1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_ETOTAL1.Value = 100
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(4, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 19)
        Me.Label8.TabIndex = 806
        Me.Label8.Text = "E_Total:"
        '
        'TrackBar_PPV1
        '
        Me.TrackBar_PPV1.LargeChange = 5000
        Me.TrackBar_PPV1.Location = New System.Drawing.Point(111, 223)
        Me.TrackBar_PPV1.Maximum = 12000
        Me.TrackBar_PPV1.Name = "TrackBar_PPV1"
        Me.TrackBar_PPV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PPV1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PPV1.TabIndex = 804
        Me.TrackBar_PPV1.TickFrequency = 50
        Me.TrackBar_PPV1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_PPV1.Value = 100
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(4, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 38)
        Me.Label6.TabIndex = 803
        Me.Label6.Text = "P_PV:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DC Ertrag"
        '
        'TrackBar_PLOAD1
        '
        Me.TrackBar_PLOAD1.LargeChange = 5000
        Me.TrackBar_PLOAD1.Location = New System.Drawing.Point(111, 172)
        Me.TrackBar_PLOAD1.Maximum = 16000
        Me.TrackBar_PLOAD1.Name = "TrackBar_PLOAD1"
        Me.TrackBar_PLOAD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PLOAD1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PLOAD1.TabIndex = 801
        Me.TrackBar_PLOAD1.TickFrequency = 50
        Me.TrackBar_PLOAD1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(4, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 38)
        Me.Label4.TabIndex = 800
        Me.Label4.Text = "P_Load:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hauslast"
        '
        'Label_Grid1
        '
        Me.Label_Grid1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grid1.ForeColor = System.Drawing.Color.Silver
        Me.Label_Grid1.Location = New System.Drawing.Point(119, 146)
        Me.Label_Grid1.Name = "Label_Grid1"
        Me.Label_Grid1.Size = New System.Drawing.Size(149, 19)
        Me.Label_Grid1.TabIndex = 799
        Me.Label_Grid1.Text = "- 15635 kW"
        Me.Label_Grid1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TrackBar_PGRID1
        '
        Me.TrackBar_PGRID1.LargeChange = 5000
        Me.TrackBar_PGRID1.Location = New System.Drawing.Point(111, 121)
        Me.TrackBar_PGRID1.Maximum = 10000
        Me.TrackBar_PGRID1.Minimum = -10000
        Me.TrackBar_PGRID1.Name = "TrackBar_PGRID1"
        Me.TrackBar_PGRID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PGRID1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PGRID1.TabIndex = 798
        Me.TrackBar_PGRID1.TickFrequency = 50
        Me.TrackBar_PGRID1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(4, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 38)
        Me.Label2.TabIndex = 797
        Me.Label2.Text = "P_Grid:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- = ins Netz"
        '
        'TrackBar_SOC1
        '
        Me.TrackBar_SOC1.LargeChange = 50
        Me.TrackBar_SOC1.Location = New System.Drawing.Point(111, 73)
        Me.TrackBar_SOC1.Maximum = 100
        Me.TrackBar_SOC1.Name = "TrackBar_SOC1"
        Me.TrackBar_SOC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_SOC1.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_SOC1.TabIndex = 795
        Me.TrackBar_SOC1.TickFrequency = 50
        Me.TrackBar_SOC1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_SOC1.Value = 100
        '
        'Label_PlantCredentials
        '
        Me.Label_PlantCredentials.AutoSize = True
        Me.Label_PlantCredentials.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PlantCredentials.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label_PlantCredentials.Location = New System.Drawing.Point(3, 18)
        Me.Label_PlantCredentials.Name = "Label_PlantCredentials"
        Me.Label_PlantCredentials.Size = New System.Drawing.Size(188, 28)
        Me.Label_PlantCredentials.TabIndex = 780
        Me.Label_PlantCredentials.Text = "FRONIUS GEN24"
        '
        'Label_SOC1
        '
        Me.Label_SOC1.AutoSize = True
        Me.Label_SOC1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SOC1.ForeColor = System.Drawing.Color.Silver
        Me.Label_SOC1.Location = New System.Drawing.Point(4, 73)
        Me.Label_SOC1.Name = "Label_SOC1"
        Me.Label_SOC1.Size = New System.Drawing.Size(88, 19)
        Me.Label_SOC1.TabIndex = 779
        Me.Label_SOC1.Text = "Battery SOC:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label_SocWert2)
        Me.Panel2.Controls.Add(Me.Label_Day2)
        Me.Panel2.Controls.Add(Me.Label_Total2)
        Me.Panel2.Controls.Add(Me.Label_PV2)
        Me.Panel2.Controls.Add(Me.Label_Load2)
        Me.Panel2.Controls.Add(Me.Button_Save2)
        Me.Panel2.Controls.Add(Me.TrackBar_EDAY2)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TrackBar_ETOTAL2)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TrackBar_PPV2)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.TrackBar_PLOAD2)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label_Grid2)
        Me.Panel2.Controls.Add(Me.TrackBar_PGRID2)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.TrackBar_SOC2)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Location = New System.Drawing.Point(323, 117)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 434)
        Me.Panel2.TabIndex = 795
        '
        'Label_SocWert2
        '
        Me.Label_SocWert2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SocWert2.ForeColor = System.Drawing.Color.Silver
        Me.Label_SocWert2.Location = New System.Drawing.Point(119, 97)
        Me.Label_SocWert2.Name = "Label_SocWert2"
        Me.Label_SocWert2.Size = New System.Drawing.Size(149, 19)
        Me.Label_SocWert2.TabIndex = 817
        Me.Label_SocWert2.Text = "100 %"
        Me.Label_SocWert2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Day2
        '
        Me.Label_Day2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Day2.ForeColor = System.Drawing.Color.Silver
        Me.Label_Day2.Location = New System.Drawing.Point(119, 350)
        Me.Label_Day2.Name = "Label_Day2"
        Me.Label_Day2.Size = New System.Drawing.Size(149, 19)
        Me.Label_Day2.TabIndex = 816
        Me.Label_Day2.Text = "- 15635 kW"
        Me.Label_Day2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Total2
        '
        Me.Label_Total2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total2.ForeColor = System.Drawing.Color.Silver
        Me.Label_Total2.Location = New System.Drawing.Point(119, 299)
        Me.Label_Total2.Name = "Label_Total2"
        Me.Label_Total2.Size = New System.Drawing.Size(149, 19)
        Me.Label_Total2.TabIndex = 815
        Me.Label_Total2.Text = "- 15635 kW"
        Me.Label_Total2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_PV2
        '
        Me.Label_PV2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PV2.ForeColor = System.Drawing.Color.Silver
        Me.Label_PV2.Location = New System.Drawing.Point(119, 248)
        Me.Label_PV2.Name = "Label_PV2"
        Me.Label_PV2.Size = New System.Drawing.Size(149, 19)
        Me.Label_PV2.TabIndex = 814
        Me.Label_PV2.Text = "- 15635 kW"
        Me.Label_PV2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Load2
        '
        Me.Label_Load2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Load2.ForeColor = System.Drawing.Color.Silver
        Me.Label_Load2.Location = New System.Drawing.Point(119, 197)
        Me.Label_Load2.Name = "Label_Load2"
        Me.Label_Load2.Size = New System.Drawing.Size(149, 19)
        Me.Label_Load2.TabIndex = 813
        Me.Label_Load2.Text = "- 15635 kW"
        Me.Label_Load2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_Save2
        '
        Me.Button_Save2.BackColor = System.Drawing.Color.White
        Me.Button_Save2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Save2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Save2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save2.ForeColor = System.Drawing.Color.Black
        Me.Button_Save2.Image = My.Resources.Resources.floppyicon16
        Me.Button_Save2.Location = New System.Drawing.Point(8, 383)
        Me.Button_Save2.Name = "Button_Save2"
        Me.Button_Save2.Size = New System.Drawing.Size(273, 30)
        Me.Button_Save2.TabIndex = 812
        Me.Button_Save2.Text = " SYMIO7 speichern"
        Me.Button_Save2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Save2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Save2.UseVisualStyleBackColor = False
        '
        'TrackBar_EDAY2
        '
        Me.TrackBar_EDAY2.LargeChange = 50
        Me.TrackBar_EDAY2.Location = New System.Drawing.Point(111, 325)
        Me.TrackBar_EDAY2.Maximum = 100000
        Me.TrackBar_EDAY2.Name = "TrackBar_EDAY2"
        Me.TrackBar_EDAY2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_EDAY2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_EDAY2.TabIndex = 810
        Me.TrackBar_EDAY2.TickFrequency = 50
        Me.TrackBar_EDAY2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_EDAY2.Value = 100
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(4, 325)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 19)
        Me.Label17.TabIndex = 809
        Me.Label17.Text = "E_Day:"
        '
        'TrackBar_ETOTAL2
        '
        Me.TrackBar_ETOTAL2.LargeChange = 10000
        Me.TrackBar_ETOTAL2.Location = New System.Drawing.Point(111, 274)
        Me.TrackBar_ETOTAL2.Maximum = 2000000
        Me.TrackBar_ETOTAL2.Name = "TrackBar_ETOTAL2"
        Me.TrackBar_ETOTAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_ETOTAL2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_ETOTAL2.TabIndex = 807
        Me.TrackBar_ETOTAL2.TickFrequency = 50
        Me.TrackBar_ETOTAL2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_ETOTAL2.Value = 100
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Silver
        Me.Label18.Location = New System.Drawing.Point(4, 274)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 19)
        Me.Label18.TabIndex = 806
        Me.Label18.Text = "E_Total:"
        '
        'TrackBar_PPV2
        '
        Me.TrackBar_PPV2.LargeChange = 5000
        Me.TrackBar_PPV2.Location = New System.Drawing.Point(111, 223)
        Me.TrackBar_PPV2.Maximum = 12000
        Me.TrackBar_PPV2.Name = "TrackBar_PPV2"
        Me.TrackBar_PPV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PPV2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PPV2.TabIndex = 804
        Me.TrackBar_PPV2.TickFrequency = 50
        Me.TrackBar_PPV2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_PPV2.Value = 100
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(4, 223)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 19)
        Me.Label19.TabIndex = 803
        Me.Label19.Text = "P_PV:"
        '
        'TrackBar_PLOAD2
        '
        Me.TrackBar_PLOAD2.Enabled = False
        Me.TrackBar_PLOAD2.LargeChange = 5000
        Me.TrackBar_PLOAD2.Location = New System.Drawing.Point(111, 172)
        Me.TrackBar_PLOAD2.Maximum = 16000
        Me.TrackBar_PLOAD2.Name = "TrackBar_PLOAD2"
        Me.TrackBar_PLOAD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PLOAD2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PLOAD2.TabIndex = 801
        Me.TrackBar_PLOAD2.TickFrequency = 50
        Me.TrackBar_PLOAD2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(4, 172)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 19)
        Me.Label20.TabIndex = 800
        Me.Label20.Text = "P_Load:"
        '
        'Label_Grid2
        '
        Me.Label_Grid2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grid2.ForeColor = System.Drawing.Color.Silver
        Me.Label_Grid2.Location = New System.Drawing.Point(119, 146)
        Me.Label_Grid2.Name = "Label_Grid2"
        Me.Label_Grid2.Size = New System.Drawing.Size(149, 19)
        Me.Label_Grid2.TabIndex = 799
        Me.Label_Grid2.Text = "- 15635 kW"
        Me.Label_Grid2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TrackBar_PGRID2
        '
        Me.TrackBar_PGRID2.Enabled = False
        Me.TrackBar_PGRID2.LargeChange = 5000
        Me.TrackBar_PGRID2.Location = New System.Drawing.Point(111, 121)
        Me.TrackBar_PGRID2.Maximum = 10000
        Me.TrackBar_PGRID2.Minimum = -10000
        Me.TrackBar_PGRID2.Name = "TrackBar_PGRID2"
        Me.TrackBar_PGRID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PGRID2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PGRID2.TabIndex = 798
        Me.TrackBar_PGRID2.TickFrequency = 50
        Me.TrackBar_PGRID2.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(4, 121)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 19)
        Me.Label22.TabIndex = 797
        Me.Label22.Text = "P_Grid:"
        '
        'TrackBar_SOC2
        '
        Me.TrackBar_SOC2.Enabled = False
        Me.TrackBar_SOC2.LargeChange = 50
        Me.TrackBar_SOC2.Location = New System.Drawing.Point(111, 73)
        Me.TrackBar_SOC2.Maximum = 100
        Me.TrackBar_SOC2.Name = "TrackBar_SOC2"
        Me.TrackBar_SOC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_SOC2.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_SOC2.TabIndex = 795
        Me.TrackBar_SOC2.TickFrequency = 50
        Me.TrackBar_SOC2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_SOC2.Value = 100
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label23.Location = New System.Drawing.Point(3, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(202, 28)
        Me.Label23.TabIndex = 780
        Me.Label23.Text = "FRONIUS SYMIO7"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(4, 73)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 19)
        Me.Label24.TabIndex = 779
        Me.Label24.Text = "Battery SOC:"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label_SocWert3)
        Me.Panel3.Controls.Add(Me.Label_Day3)
        Me.Panel3.Controls.Add(Me.Label_Total3)
        Me.Panel3.Controls.Add(Me.Label_PV3)
        Me.Panel3.Controls.Add(Me.Label_Load3)
        Me.Panel3.Controls.Add(Me.Button_Save3)
        Me.Panel3.Controls.Add(Me.TrackBar_EDAY3)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.TrackBar_ETOTAL3)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.TrackBar_PPV3)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.TrackBar_PLOAD3)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label_Grid3)
        Me.Panel3.Controls.Add(Me.TrackBar_PGRID3)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.TrackBar_SOC3)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Location = New System.Drawing.Point(634, 117)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(305, 434)
        Me.Panel3.TabIndex = 796
        '
        'Label_SocWert3
        '
        Me.Label_SocWert3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SocWert3.ForeColor = System.Drawing.Color.Silver
        Me.Label_SocWert3.Location = New System.Drawing.Point(119, 97)
        Me.Label_SocWert3.Name = "Label_SocWert3"
        Me.Label_SocWert3.Size = New System.Drawing.Size(149, 19)
        Me.Label_SocWert3.TabIndex = 817
        Me.Label_SocWert3.Text = "100 %"
        Me.Label_SocWert3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Day3
        '
        Me.Label_Day3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Day3.ForeColor = System.Drawing.Color.Silver
        Me.Label_Day3.Location = New System.Drawing.Point(119, 350)
        Me.Label_Day3.Name = "Label_Day3"
        Me.Label_Day3.Size = New System.Drawing.Size(149, 19)
        Me.Label_Day3.TabIndex = 816
        Me.Label_Day3.Text = "- 15635 kW"
        Me.Label_Day3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Total3
        '
        Me.Label_Total3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total3.ForeColor = System.Drawing.Color.Silver
        Me.Label_Total3.Location = New System.Drawing.Point(119, 299)
        Me.Label_Total3.Name = "Label_Total3"
        Me.Label_Total3.Size = New System.Drawing.Size(149, 19)
        Me.Label_Total3.TabIndex = 815
        Me.Label_Total3.Text = "- 15635 kW"
        Me.Label_Total3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_PV3
        '
        Me.Label_PV3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PV3.ForeColor = System.Drawing.Color.Silver
        Me.Label_PV3.Location = New System.Drawing.Point(119, 248)
        Me.Label_PV3.Name = "Label_PV3"
        Me.Label_PV3.Size = New System.Drawing.Size(149, 19)
        Me.Label_PV3.TabIndex = 814
        Me.Label_PV3.Text = "- 15635 kW"
        Me.Label_PV3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Load3
        '
        Me.Label_Load3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Load3.ForeColor = System.Drawing.Color.Silver
        Me.Label_Load3.Location = New System.Drawing.Point(119, 197)
        Me.Label_Load3.Name = "Label_Load3"
        Me.Label_Load3.Size = New System.Drawing.Size(149, 19)
        Me.Label_Load3.TabIndex = 813
        Me.Label_Load3.Text = "- 15635 kW"
        Me.Label_Load3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_Save3
        '
        Me.Button_Save3.BackColor = System.Drawing.Color.White
        Me.Button_Save3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Save3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Save3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save3.ForeColor = System.Drawing.Color.Black
        Me.Button_Save3.Image = My.Resources.Resources.floppyicon16
        Me.Button_Save3.Location = New System.Drawing.Point(8, 383)
        Me.Button_Save3.Name = "Button_Save3"
        Me.Button_Save3.Size = New System.Drawing.Size(273, 30)
        Me.Button_Save3.TabIndex = 812
        Me.Button_Save3.Text = " SYMIO8 speichern"
        Me.Button_Save3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Save3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Save3.UseVisualStyleBackColor = False
        '
        'TrackBar_EDAY3
        '
        Me.TrackBar_EDAY3.LargeChange = 50
        Me.TrackBar_EDAY3.Location = New System.Drawing.Point(111, 325)
        Me.TrackBar_EDAY3.Maximum = 100000
        Me.TrackBar_EDAY3.Name = "TrackBar_EDAY3"
        Me.TrackBar_EDAY3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_EDAY3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_EDAY3.TabIndex = 810
        Me.TrackBar_EDAY3.TickFrequency = 50
        Me.TrackBar_EDAY3.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_EDAY3.Value = 100
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Silver
        Me.Label30.Location = New System.Drawing.Point(4, 325)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 19)
        Me.Label30.TabIndex = 809
        Me.Label30.Text = "E_Day:"
        '
        'TrackBar_ETOTAL3
        '
        Me.TrackBar_ETOTAL3.LargeChange = 10000
        Me.TrackBar_ETOTAL3.Location = New System.Drawing.Point(111, 274)
        Me.TrackBar_ETOTAL3.Maximum = 2000000
        Me.TrackBar_ETOTAL3.Name = "TrackBar_ETOTAL3"
        Me.TrackBar_ETOTAL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_ETOTAL3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_ETOTAL3.TabIndex = 807
        Me.TrackBar_ETOTAL3.TickFrequency = 50
        Me.TrackBar_ETOTAL3.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_ETOTAL3.Value = 100
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Silver
        Me.Label31.Location = New System.Drawing.Point(4, 274)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(55, 19)
        Me.Label31.TabIndex = 806
        Me.Label31.Text = "E_Total:"
        '
        'TrackBar_PPV3
        '
        Me.TrackBar_PPV3.LargeChange = 5000
        Me.TrackBar_PPV3.Location = New System.Drawing.Point(111, 223)
        Me.TrackBar_PPV3.Maximum = 12000
        Me.TrackBar_PPV3.Name = "TrackBar_PPV3"
        Me.TrackBar_PPV3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PPV3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PPV3.TabIndex = 804
        Me.TrackBar_PPV3.TickFrequency = 50
        Me.TrackBar_PPV3.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_PPV3.Value = 100
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Silver
        Me.Label32.Location = New System.Drawing.Point(4, 223)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 19)
        Me.Label32.TabIndex = 803
        Me.Label32.Text = "P_PV:"
        '
        'TrackBar_PLOAD3
        '
        Me.TrackBar_PLOAD3.Enabled = False
        Me.TrackBar_PLOAD3.LargeChange = 5000
        Me.TrackBar_PLOAD3.Location = New System.Drawing.Point(111, 172)
        Me.TrackBar_PLOAD3.Maximum = 16000
        Me.TrackBar_PLOAD3.Name = "TrackBar_PLOAD3"
        Me.TrackBar_PLOAD3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PLOAD3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PLOAD3.TabIndex = 801
        Me.TrackBar_PLOAD3.TickFrequency = 50
        Me.TrackBar_PLOAD3.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Silver
        Me.Label33.Location = New System.Drawing.Point(4, 172)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(56, 19)
        Me.Label33.TabIndex = 800
        Me.Label33.Text = "P_Load:"
        '
        'Label_Grid3
        '
        Me.Label_Grid3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grid3.ForeColor = System.Drawing.Color.Silver
        Me.Label_Grid3.Location = New System.Drawing.Point(119, 146)
        Me.Label_Grid3.Name = "Label_Grid3"
        Me.Label_Grid3.Size = New System.Drawing.Size(149, 19)
        Me.Label_Grid3.TabIndex = 799
        Me.Label_Grid3.Text = "- 15635 kW"
        Me.Label_Grid3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TrackBar_PGRID3
        '
        Me.TrackBar_PGRID3.Enabled = False
        Me.TrackBar_PGRID3.LargeChange = 5000
        Me.TrackBar_PGRID3.Location = New System.Drawing.Point(111, 121)
        Me.TrackBar_PGRID3.Maximum = 10000
        Me.TrackBar_PGRID3.Minimum = -10000
        Me.TrackBar_PGRID3.Name = "TrackBar_PGRID3"
        Me.TrackBar_PGRID3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_PGRID3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_PGRID3.TabIndex = 798
        Me.TrackBar_PGRID3.TickFrequency = 50
        Me.TrackBar_PGRID3.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Silver
        Me.Label35.Location = New System.Drawing.Point(4, 121)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 19)
        Me.Label35.TabIndex = 797
        Me.Label35.Text = "P_Grid:"
        '
        'TrackBar_SOC3
        '
        Me.TrackBar_SOC3.Enabled = False
        Me.TrackBar_SOC3.LargeChange = 50
        Me.TrackBar_SOC3.Location = New System.Drawing.Point(111, 73)
        Me.TrackBar_SOC3.Maximum = 100
        Me.TrackBar_SOC3.Name = "TrackBar_SOC3"
        Me.TrackBar_SOC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrackBar_SOC3.Size = New System.Drawing.Size(170, 45)
        Me.TrackBar_SOC3.TabIndex = 795
        Me.TrackBar_SOC3.TickFrequency = 50
        Me.TrackBar_SOC3.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar_SOC3.Value = 100
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft YaHei UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label36.Location = New System.Drawing.Point(3, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(202, 28)
        Me.Label36.TabIndex = 780
        Me.Label36.Text = "FRONIUS SYMIO8"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(4, 73)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 19)
        Me.Label37.TabIndex = 779
        Me.Label37.Text = "Battery SOC:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label38.Location = New System.Drawing.Point(653, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(263, 64)
        Me.Label38.TabIndex = 797
        Me.Label38.Text = "Simulator"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft YaHei UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label39.Location = New System.Drawing.Point(21, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(286, 64)
        Me.Label39.TabIndex = 798
        Me.Label39.Text = "GARBENIX.mini"
        '
        'FRM_Fronius
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(955, 564)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox2)
        Me.ForeColor = System.Drawing.Color.Silver
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_Fronius"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fronius Simulator"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TrackBar_EDAY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_ETOTAL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PPV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PLOAD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PGRID1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_SOC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.TrackBar_EDAY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_ETOTAL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PPV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PLOAD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PGRID2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_SOC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.TrackBar_EDAY3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_ETOTAL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PPV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PLOAD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_PGRID3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_SOC3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TrackBar_SOC1 As TrackBar
    Friend WithEvents Label_PlantCredentials As Label
    Friend WithEvents Label_SOC1 As Label
    Friend WithEvents TrackBar_EDAY1 As TrackBar
    Friend WithEvents Label10 As Label
    Friend WithEvents TrackBar_ETOTAL1 As TrackBar
    Friend WithEvents Label8 As Label
    Friend WithEvents TrackBar_PPV1 As TrackBar
    Friend WithEvents Label6 As Label
    Friend WithEvents TrackBar_PLOAD1 As TrackBar
    Friend WithEvents Label4 As Label
    Friend WithEvents Label_Grid1 As Label
    Friend WithEvents TrackBar_PGRID1 As TrackBar
    Friend WithEvents Label2 As Label
    Friend WithEvents Label_SocWert1 As Label
    Friend WithEvents Label_Day1 As Label
    Friend WithEvents Label_Total1 As Label
    Friend WithEvents Label_PV1 As Label
    Friend WithEvents Label_Load1 As Label
    Friend WithEvents Button_Save1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label_SocWert2 As Label
    Friend WithEvents Label_Day2 As Label
    Friend WithEvents Label_Total2 As Label
    Friend WithEvents Label_PV2 As Label
    Friend WithEvents Label_Load2 As Label
    Friend WithEvents Button_Save2 As Button
    Friend WithEvents TrackBar_EDAY2 As TrackBar
    Friend WithEvents Label17 As Label
    Friend WithEvents TrackBar_ETOTAL2 As TrackBar
    Friend WithEvents Label18 As Label
    Friend WithEvents TrackBar_PPV2 As TrackBar
    Friend WithEvents Label19 As Label
    Friend WithEvents TrackBar_PLOAD2 As TrackBar
    Friend WithEvents Label20 As Label
    Friend WithEvents Label_Grid2 As Label
    Friend WithEvents TrackBar_PGRID2 As TrackBar
    Friend WithEvents Label22 As Label
    Friend WithEvents TrackBar_SOC2 As TrackBar
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label_SocWert3 As Label
    Friend WithEvents Label_Day3 As Label
    Friend WithEvents Label_Total3 As Label
    Friend WithEvents Label_PV3 As Label
    Friend WithEvents Label_Load3 As Label
    Friend WithEvents Button_Save3 As Button
    Friend WithEvents TrackBar_EDAY3 As TrackBar
    Friend WithEvents Label30 As Label
    Friend WithEvents TrackBar_ETOTAL3 As TrackBar
    Friend WithEvents Label31 As Label
    Friend WithEvents TrackBar_PPV3 As TrackBar
    Friend WithEvents Label32 As Label
    Friend WithEvents TrackBar_PLOAD3 As TrackBar
    Friend WithEvents Label33 As Label
    Friend WithEvents Label_Grid3 As Label
    Friend WithEvents TrackBar_PGRID3 As TrackBar
    Friend WithEvents Label35 As Label
    Friend WithEvents TrackBar_SOC3 As TrackBar
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
End Class
